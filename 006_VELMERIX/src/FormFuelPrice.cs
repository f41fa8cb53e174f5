/*
 * Lets a user view and change four fuel prices kept as config values. On load, GetFuelPrices reads
 * the UNLEADED, MIDGRADE, PREMIUM and DIESEL values through DBClass.getConfig and shows each with
 * three decimals in its price label. Clicking a price label opens a FormNumberPad dialog and puts
 * the amount it returns into both the matching decimal field and the label. The Close button saves
 * the label texts under the same keys, mails a summary built from the decimal fields, and then
 * closes the form. Because saving uses the labels and the mail uses the fields, every price change
 * must update both.
 */
namespace VELMERIX
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using GALNOTIA;

    public class FormFuelPrice : Form
    {
        private Button btnClose;
        private IContainer components = null;
        /// <summary>
        /// Passed to ClassUtility.SendMail as its second argument when prices are saved.
        /// </summary>
        private string empName = null;
        private Label labelInstruction;
        private Label lblDiesel;
        private Label lblMid;
        private Label lblPremium;
        private Label lblPriceDiesel;
        private Label lblPriceMid;
        private Label lblPricePremium;
        private Label lblPriceUnleaded;
        private Label lblTitle;
        private Label lblUnleaded;
        /// <summary>
        /// Each price field is paired with a price label that shows it in F3 format.
        /// </summary>
        private decimal priceDiesel = 0M;
        private decimal priceMidGrade = 0M;
        private decimal pricePremium = 0M;
        private decimal priceUndeaded = 0M;
        private Panel panelMain;

        /// <summary>
        /// Only stores empName and builds the controls; prices are read later, when the Load event
        /// fires as the form is shown.
        /// </summary>
        public FormFuelPrice(string empName)
        {
            this.empName = empName;
            this.InitializeComponent();
        }

        /// <summary>
        /// The form is disabled with a wait cursor while saving and mailing, so no price label can
        /// be clicked during the save.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Enabled = false;
            this.Cursor = Cursors.WaitCursor;
            string mainMessage = null;
            this.SaveFuelPrices();
            // Each price is formatted with three decimals and padded on the left to ten
            // characters, for example 3.5 becomes "3.500" with five leading spaces.
            mainMessage = "Fuel Price Changed...\n\nUnleaded: $" + this.priceUndeaded.ToString("F3").PadLeft(10) + "\nMidGrade: $" + this.priceMidGrade.ToString("F3").PadLeft(10) + "\nPremium:  $" + this.pricePremium.ToString("F3").PadLeft(10) + "\nDiesel:   $" + this.priceDiesel.ToString("F3").PadLeft(10) + "\n";
            ClassUtility.SendMail(mainMessage, this.empName, "Fuel Price");
            this.Enabled = true;
            this.Cursor = Cursors.Default;
            this.Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void FormFuelPrice_Load(object sender, EventArgs e)
        {
            this.GetFuelPrices();
        }

        /// <summary>
        /// Convert.ToDecimal parses with the current culture and throws on a value it can't parse,
        /// so a malformed config entry stops the load.
        /// </summary>
        private void GetFuelPrices()
        {
            this.priceUndeaded = Convert.ToDecimal(DBClass.getConfig("UNLEADED"));
            this.priceMidGrade = Convert.ToDecimal(DBClass.getConfig("MIDGRADE"));
            this.pricePremium = Convert.ToDecimal(DBClass.getConfig("PREMIUM"));
            this.priceDiesel = Convert.ToDecimal(DBClass.getConfig("DIESEL"));
            this.lblPriceUnleaded.Text = this.priceUndeaded.ToString("F3");
            this.lblPriceMid.Text = this.priceMidGrade.ToString("F3");
            this.lblPricePremium.Text = this.pricePremium.ToString("F3");
            this.lblPriceDiesel.Text = this.priceDiesel.ToString("F3");
        }

        /// <summary>
        /// The form has no border, so the Close button is the only control on the form that closes
        /// it.
        /// </summary>
        private void InitializeComponent()
        {
            panelMain = new System.Windows.Forms.Panel();
            labelInstruction = new System.Windows.Forms.Label();
            btnClose = new System.Windows.Forms.Button();
            lblPriceDiesel = new System.Windows.Forms.Label();
            lblPricePremium = new System.Windows.Forms.Label();
            lblPriceUnleaded = new System.Windows.Forms.Label();
            lblDiesel = new System.Windows.Forms.Label();
            lblPremium = new System.Windows.Forms.Label();
            lblUnleaded = new System.Windows.Forms.Label();
            lblTitle = new System.Windows.Forms.Label();
            lblPriceMid = new System.Windows.Forms.Label();
            lblMid = new System.Windows.Forms.Label();
            panelMain.SuspendLayout();
            base.SuspendLayout();
            
            panelMain.BackColor = System.Drawing.SystemColors.Control;
            panelMain.Controls.Add(lblPriceMid);
            panelMain.Controls.Add(lblMid);
            panelMain.Controls.Add(labelInstruction);
            panelMain.Controls.Add(btnClose);
            panelMain.Controls.Add(lblPriceDiesel);
            panelMain.Controls.Add(lblPricePremium);
            panelMain.Controls.Add(lblPriceUnleaded);
            panelMain.Controls.Add(lblDiesel);
            panelMain.Controls.Add(lblPremium);
            panelMain.Controls.Add(lblUnleaded);
            panelMain.Controls.Add(lblTitle);
            panelMain.Location = new System.Drawing.Point(12, 12);
            panelMain.Name = "panelMain";
            panelMain.Size = new System.Drawing.Size(637, 295);
            panelMain.TabIndex = 0;
            
            labelInstruction.AutoSize = true;
            labelInstruction.Location = new System.Drawing.Point(43, 262);
            labelInstruction.Name = "labelInstruction";
            labelInstruction.Size = new System.Drawing.Size(198, 13);
            labelInstruction.TabIndex = 14;
            labelInstruction.Text = "Click price to change. Close when finish.";
            
            btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            btnClose.Location = new System.Drawing.Point(46, 174);
            btnClose.Name = "btnClose";
            btnClose.Size = new System.Drawing.Size(540, 70);
            btnClose.TabIndex = 13;
            btnClose.Text = "Close";
            btnClose.UseVisualStyleBackColor = true;
            btnClose.Click += new System.EventHandler(btnClose_Click);
            
            lblPriceDiesel.AutoSize = true;
            
            lblPriceDiesel.Font = new System.Drawing.Font("Microsoft Sans Serif", 27.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            lblPriceDiesel.Location = new System.Drawing.Point(483, 65);
            lblPriceDiesel.Name = "lblPriceDiesel";
            lblPriceDiesel.Size = new System.Drawing.Size(103, 42);
            lblPriceDiesel.TabIndex = 6;
            lblPriceDiesel.Text = "Price";
            lblPriceDiesel.Click += new System.EventHandler(lblPriceDiesel_Click);
            
            lblPricePremium.AutoSize = true;
            
            lblPricePremium.Font = new System.Drawing.Font("Microsoft Sans Serif", 27.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            lblPricePremium.Location = new System.Drawing.Point(335, 65);
            lblPricePremium.Name = "lblPricePremium";
            lblPricePremium.Size = new System.Drawing.Size(103, 42);
            lblPricePremium.TabIndex = 5;
            lblPricePremium.Text = "Price";
            lblPricePremium.Click += new System.EventHandler(lblPricePremium_Click);
            
            lblPriceUnleaded.AutoSize = true;
            
            lblPriceUnleaded.Font = new System.Drawing.Font("Microsoft Sans Serif", 27.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            lblPriceUnleaded.Location = new System.Drawing.Point(39, 65);
            lblPriceUnleaded.Name = "lblPriceUnleaded";
            lblPriceUnleaded.Size = new System.Drawing.Size(103, 42);
            lblPriceUnleaded.TabIndex = 4;
            lblPriceUnleaded.Text = "Price";
            lblPriceUnleaded.Click += new System.EventHandler(lblPriceUnleaded_Click);
            
            lblDiesel.AutoSize = true;
            lblDiesel.BackColor = System.Drawing.Color.Lime;
           
            lblDiesel.Font = new System.Drawing.Font("Microsoft Sans Serif", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            lblDiesel.Location = new System.Drawing.Point(485, 122);
            lblDiesel.Name = "lblDiesel";
            lblDiesel.Size = new System.Drawing.Size(82, 29);
            lblDiesel.TabIndex = 3;
            lblDiesel.Text = "Diesel";
            
            lblPremium.AutoSize = true;
            lblPremium.BackColor = System.Drawing.Color.Red;
           
            lblPremium.Font = new System.Drawing.Font("Microsoft Sans Serif", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            lblPremium.Location = new System.Drawing.Point(337, 122);
            lblPremium.Name = "lblPremium";
            lblPremium.Size = new System.Drawing.Size(110, 29);
            lblPremium.TabIndex = 2;
            lblPremium.Text = "Premium";
            
            lblUnleaded.AutoSize = true;
            lblUnleaded.BackColor = System.Drawing.Color.White;
            
            lblUnleaded.Font = new System.Drawing.Font("Microsoft Sans Serif", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            lblUnleaded.Location = new System.Drawing.Point(41, 122);
            lblUnleaded.Name = "lblUnleaded";
            lblUnleaded.Size = new System.Drawing.Size(118, 29);
            lblUnleaded.TabIndex = 1;
            lblUnleaded.Text = "Unleaded";
            
            lblTitle.AutoSize = true;
           
            lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            lblTitle.Location = new System.Drawing.Point(175, 15);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new System.Drawing.Size(249, 31);
            lblTitle.TabIndex = 0;
            lblTitle.Text = "Fuel Price Manager";
            
            lblPriceMid.AutoSize = true;
            
            lblPriceMid.Font = new System.Drawing.Font("Microsoft Sans Serif", 27.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            lblPriceMid.Location = new System.Drawing.Point(187, 65);
            lblPriceMid.Name = "lblPriceMid";
            lblPriceMid.Size = new System.Drawing.Size(103, 42);
            lblPriceMid.TabIndex = 0x13;
            lblPriceMid.Text = "Price";
            lblPriceMid.Click += new System.EventHandler(lblPriceMid_Click);
            
            lblMid.AutoSize = true;
            lblMid.BackColor = System.Drawing.Color.Silver;
            
            lblMid.Font = new System.Drawing.Font("Microsoft Sans Serif", 18F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            lblMid.Location = new System.Drawing.Point(189, 122);
            lblMid.Name = "lblMid";
            lblMid.Size = new System.Drawing.Size(120, 29);
            lblMid.TabIndex = 0x12;
            lblMid.Text = "MidGrade";
            
            base.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            BackColor = System.Drawing.SystemColors.ControlDarkDark;
            ClientSize = new System.Drawing.Size(661, 319);
            Controls.Add(panelMain);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            Name = "FormFuelPrice";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "FormFuelPrice";
            Load += new System.EventHandler(FormFuelPrice_Load);
            panelMain.ResumeLayout(false);
            panelMain.PerformLayout();
            base.ResumeLayout(false);
        }

        /// <summary>
        /// ShowDialog blocks until the pad is dismissed. GetAmount is read after Close but before
        /// Dispose, and DialogResult isn't checked, so the amount is taken however the pad was
        /// dismissed.
        /// </summary>
        private void lblPriceDiesel_Click(object sender, EventArgs e)
        {
            FormNumberPad pad = new FormNumberPad(7);
            pad.ShowDialog();
            pad.Close();
            this.priceDiesel = pad.GetAmount();
            this.lblPriceDiesel.Text = this.priceDiesel.ToString("F3");
            pad.Dispose();
        }

        /// <summary>
        /// Same flow as the diesel handler, for the midgrade price.
        /// </summary>
        private void lblPriceMid_Click(object sender, EventArgs e)
        {
            FormNumberPad pad = new FormNumberPad(7);
            pad.ShowDialog();
            pad.Close();
            this.priceMidGrade = pad.GetAmount();
            this.lblPriceMid.Text = this.priceMidGrade.ToString("F3");
            pad.Dispose();
        }

        /// <summary>
        /// Same flow as the diesel handler, for the premium price.
        /// </summary>
        private void lblPricePremium_Click(object sender, EventArgs e)
        {
            FormNumberPad pad = new FormNumberPad(7);
            pad.ShowDialog();
            pad.Close();
            this.pricePremium = pad.GetAmount();
            this.lblPricePremium.Text = this.pricePremium.ToString("F3");
            pad.Dispose();
        }

        /// <summary>
        /// Same flow as the diesel handler, for the unleaded price.
        /// </summary>
        private void lblPriceUnleaded_Click(object sender, EventArgs e)
        {
            FormNumberPad pad = new FormNumberPad(7);
            pad.ShowDialog();
            pad.Close();
            this.priceUndeaded = pad.GetAmount();
            this.lblPriceUnleaded.Text = this.priceUndeaded.ToString("F3");
            pad.Dispose();
        }

        private void SaveFuelPrices()
        {
            // The saved values come from the label text, not the decimal fields, so each label
            // must be updated whenever its price changes. setConfig passes the F3 text as a
            // parameter.
            DBClass.setConfig("UNLEADED", this.lblPriceUnleaded.Text);
            // These keys match the ones read in GetFuelPrices, so the next load shows the saved
            // values.
            DBClass.setConfig("MIDGRADE", this.lblPriceMid.Text);
            DBClass.setConfig("PREMIUM", this.lblPricePremium.Text);
            DBClass.setConfig("DIESEL", this.lblPriceDiesel.Text);
        }
    }
}
