/*
 * Shows a grade picker for fuel and hands the chosen price and grade letter back to the caller. On
 * load, SetGallonPrice reads four per-gallon prices from the config store and shows each with
 * three decimals. Each grade button plays a sound, records that grade's price and letter, then
 * closes the form. Cancel closes it after setting a zero price and a null letter. The caller reads
 * the result through GetFuelPrice and GetFuelLetter once the form has closed.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace GALNOTIA
{
    public class FormFuel : Form
    {
        /// <summary>
        /// These two fields are the dialog's result; only the grade buttons and Cancel set them.
        /// </summary>
        private decimal fuelPrice;
        private string fuelLetter;
        private decimal priceUnleaded;
        private decimal PriceMidGrade;
        private decimal pricePremium;
        private decimal priceDiesel;

        private IContainer components;
        private Panel panelMain;
        private Button btnCancel;
        private Label lblPriceD;
        private Label lblPriceP;
        private Label lblPriceU;
        private Label lblTitle;
        private Button btnDiesel;
        private Button btnPremium;
        private Button btnUnleaded;
        private Label lblPriceM;
        private Button btnMidGrade;

        public FormFuel()
        {
            InitializeComponent();
        }

        private void FormFuel_Load(object sender, EventArgs e)
        {
            SetGallonPrice();
        }

        /// <summary>
        /// Prices are read again on every load, so a changed config value appears the next time the
        /// form opens; a stored value that is not a number makes Convert.ToDecimal throw.
        /// </summary>
        private void SetGallonPrice()
        {
            priceUnleaded = Convert.ToDecimal(DBClass.getConfig("UNLEADED"));
            PriceMidGrade = Convert.ToDecimal(DBClass.getConfig("MIDGRADE"));
            pricePremium = Convert.ToDecimal(DBClass.getConfig("PREMIUM"));
            priceDiesel = Convert.ToDecimal(DBClass.getConfig("DIESEL"));

            // F3 always gives three decimals, so a price of 3.2 shows as 3.200.
            lblPriceU.Text = priceUnleaded.ToString("F3");
            lblPriceM.Text = PriceMidGrade.ToString("F3");
            lblPriceP.Text = pricePremium.ToString("F3");
            lblPriceD.Text = priceDiesel.ToString("F3");
        }

        /// <summary>
        /// Every grade handler follows the same order: sound, store the price and one-letter code,
        /// then close.
        /// </summary>
        private void btnUnleaded_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            fuelPrice = priceUnleaded;
            fuelLetter = "U";
            this.Close();
        }

        private void btnMidGrade_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            fuelPrice = PriceMidGrade;
            fuelLetter = "M";
            this.Close();
        }

        private void btnPremium_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            fuelPrice = pricePremium;
            fuelLetter = "P";
            this.Close();
        }

        private void btnDiesel_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            fuelPrice = priceDiesel;
            fuelLetter = "D";
            this.Close();
        }

        /// <summary>
        /// Before any button is pressed this returns 0, the decimal default, which is the same
        /// value Cancel sets.
        /// </summary>
        public decimal GetFuelPrice()
        {
            return fuelPrice;
        }


        public string GetFuelLetter()
        {
            return fuelLetter;
        }

        /// <summary>
        /// Cancel clears both results, so the caller can tell that no grade was chosen from a zero
        /// price or a null letter.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            fuelPrice = 0;
            fuelLetter = null;
            this.Close();


        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.panelMain = new Panel();
            this.btnCancel = new Button();
            this.lblPriceD = new Label();
            this.lblPriceP = new Label();
            this.lblPriceU = new Label();
            this.lblTitle = new Label();
            this.btnDiesel = new Button();
            this.btnPremium = new Button();
            this.btnUnleaded = new Button();
            this.btnMidGrade = new Button();
            this.lblPriceM = new Label();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = SystemColors.Control;
            this.panelMain.Controls.Add(this.lblPriceM);
            this.panelMain.Controls.Add(this.btnMidGrade);
            this.panelMain.Controls.Add(this.btnCancel);
            this.panelMain.Controls.Add(this.lblPriceD);
            this.panelMain.Controls.Add(this.lblPriceP);
            this.panelMain.Controls.Add(this.lblPriceU);
            this.panelMain.Controls.Add(this.lblTitle);
            this.panelMain.Controls.Add(this.btnDiesel);
            this.panelMain.Controls.Add(this.btnPremium);
            this.panelMain.Controls.Add(this.btnUnleaded);
            this.panelMain.Location = new Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new Size(690, 374);
            this.panelMain.TabIndex = 0;
            // 
            // btnCancel
            // 
            this.btnCancel.Font = new Font("Microsoft Sans Serif", 18F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new Point(32, 262);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new Size(624, 86);
            this.btnCancel.TabIndex = 7;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new EventHandler(this.btnCancel_Click);
            // 
            // lblPriceD
            // 
            this.lblPriceD.AutoSize = true;
            this.lblPriceD.Font = new Font("Microsoft Sans Serif", 12F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblPriceD.Location = new Point(521, 170);
            this.lblPriceD.Name = "lblPriceD";
            this.lblPriceD.Size = new Size(43, 20);
            this.lblPriceD.TabIndex = 6;
            this.lblPriceD.Text = "price";
            // 
            // lblPriceP
            // 
            this.lblPriceP.AutoSize = true;
            this.lblPriceP.Font = new Font("Microsoft Sans Serif", 12F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblPriceP.Location = new Point(348, 170);
            this.lblPriceP.Name = "lblPriceP";
            this.lblPriceP.Size = new Size(43, 20);
            this.lblPriceP.TabIndex = 5;
            this.lblPriceP.Text = "price";
            // 
            // lblPriceU
            // 
            this.lblPriceU.AutoSize = true;
            this.lblPriceU.Font = new Font("Microsoft Sans Serif", 12F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblPriceU.Location = new Point(28, 170);
            this.lblPriceU.Name = "lblPriceU";
            this.lblPriceU.Size = new Size(43, 20);
            this.lblPriceU.TabIndex = 4;
            this.lblPriceU.Text = "price";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new Font("Microsoft Sans Serif", 20F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new Point(215, 23);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new Size(261, 31);
            this.lblTitle.TabIndex = 3;
            this.lblTitle.Text = "Select grade please.";
            // 
            // btnDiesel
            // 
            this.btnDiesel.BackColor = Color.Lime;
            this.btnDiesel.Font = new Font("Microsoft Sans Serif", 20F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnDiesel.Location = new Point(512, 81);
            this.btnDiesel.Name = "btnDiesel";
            this.btnDiesel.Size = new Size(144, 86);
            this.btnDiesel.TabIndex = 2;
            this.btnDiesel.Text = "Diesel";
            this.btnDiesel.UseVisualStyleBackColor = false;
            this.btnDiesel.Click += new EventHandler(this.btnDiesel_Click);
            // 
            // btnPremium
            // 
            this.btnPremium.BackColor = Color.Red;
            this.btnPremium.Font = new Font("Microsoft Sans Serif", 20F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnPremium.Location = new Point(352, 81);
            this.btnPremium.Name = "btnPremium";
            this.btnPremium.Size = new Size(144, 86);
            this.btnPremium.TabIndex = 1;
            this.btnPremium.Text = "Premium";
            this.btnPremium.UseVisualStyleBackColor = false;
            this.btnPremium.Click += new EventHandler(this.btnPremium_Click);
            // 
            // btnUnleaded
            // 
            this.btnUnleaded.BackColor = Color.White;
            this.btnUnleaded.Font = new Font("Microsoft Sans Serif", 20F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnUnleaded.Location = new Point(32, 81);
            this.btnUnleaded.Name = "btnUnleaded";
            this.btnUnleaded.Size = new Size(144, 86);
            this.btnUnleaded.TabIndex = 0;
            this.btnUnleaded.Text = "Unleaded";
            this.btnUnleaded.UseVisualStyleBackColor = false;
            this.btnUnleaded.Click += new EventHandler(this.btnUnleaded_Click);
            // 
            // btnMidGrade
            // 
            this.btnMidGrade.BackColor = Color.Silver;
            this.btnMidGrade.Font = new Font("Microsoft Sans Serif", 20F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnMidGrade.Location = new Point(192, 81);
            this.btnMidGrade.Name = "btnMidGrade";
            this.btnMidGrade.Size = new Size(144, 86);
            this.btnMidGrade.TabIndex = 8;
            this.btnMidGrade.Text = "MidGrade";
            this.btnMidGrade.UseVisualStyleBackColor = false;
            this.btnMidGrade.Click += new EventHandler(this.btnMidGrade_Click);
            // 
            // lblPriceM
            // 
            this.lblPriceM.AutoSize = true;
            this.lblPriceM.Font = new Font("Microsoft Sans Serif", 12F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.lblPriceM.Location = new Point(188, 170);
            this.lblPriceM.Name = "lblPriceM";
            this.lblPriceM.Size = new Size(43, 20);
            this.lblPriceM.TabIndex = 9;
            this.lblPriceM.Text = "price";
            // 
            // FormFuel
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = SystemColors.ControlDarkDark;
            this.ClientSize = new Size(714, 398);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "FormFuel";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "FormFuel";
            this.Load += new EventHandler(this.FormFuel_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);
        }
    }
}
