/*
 * A borderless card-terminal payment panel slides in from off-screen right, lets the operator
 * change the charged amount or add cash back, and records the payment as a tblPAYMENT row. The
 * caller passes the right-edge position to the constructor and calls SetVariables for each
 * payment. After the form closes, the caller reads the results through the three getters. One
 * timer drives both slides, and CLOSING picks the direction. Accepting inserts the row before
 * sliding out, while cancelling zeroes the amounts and slides out without inserting. A zero-width
 * text box in the control colour catches scanner input, which is logged and rejected.
 */
using System.Windows.Forms;
using System.Drawing;
using FormStart = GALNOTIA.FormSignOff;

namespace GALNOTIA
{
    public class FormT1 : Form
    {
        #region Class Variables
        private decimal paidAmount;
        private decimal cashBackAmount;
        /// <summary>
        /// Amount typed on the number pad; 0 means none was entered, which is the case that still
        /// permits cash back.
        /// </summary>
        private decimal OTHER_AMOUNT;
        /// <summary>
        /// Balance passed to SetVariables and the upper limit for any other amount.
        /// </summary>
        private decimal REMAINDER;
        /// <summary>
        /// Amount written to the database; it includes any cash back.
        /// </summary>
        private decimal TRANS_AMOUNT;
        /// <summary>
        /// posXStart is both the off-screen starting point and the slide-out target; posXEnd is
        /// where the panel rests so its right edge sits at XEND.
        /// </summary>
        private int posX,
                    posY,
                    posXStart,
                    posXEnd,
                    XEND;

        private Timer DELAY_TIMER;
        /// <summary>
        /// Chooses the timer direction: false slides in, true slides out and then closes.
        /// </summary>
        private bool CLOSING;
        private string myString;
        private string GTXTime;
        private int GID;
        private string BARCODE;
        #endregion

        #region Designer
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Winform Designer
        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.TextBox txtTotal;
        private System.Windows.Forms.Button btnAccepted;
        private System.Windows.Forms.Label lblCashBack;
        private System.Windows.Forms.Label labelRemainder;
        private System.Windows.Forms.TextBox txtCashBack;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Label lblTitle;
        private System.Windows.Forms.TextBox txtBarCodeTrap;

        private void InitializeComponent()
        {
            this.panelMain = new System.Windows.Forms.Panel();
            this.txtBarCodeTrap = new System.Windows.Forms.TextBox();
            this.lblTitle = new System.Windows.Forms.Label();
            this.btnCancel = new System.Windows.Forms.Button();
            this.txtCashBack = new System.Windows.Forms.TextBox();
            this.txtTotal = new System.Windows.Forms.TextBox();
            this.btnAccepted = new System.Windows.Forms.Button();
            this.lblCashBack = new System.Windows.Forms.Label();
            this.labelRemainder = new System.Windows.Forms.Label();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.Control;
            this.panelMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.panelMain.Controls.Add(this.txtBarCodeTrap);
            this.panelMain.Controls.Add(this.lblTitle);
            this.panelMain.Controls.Add(this.btnCancel);
            this.panelMain.Controls.Add(this.txtCashBack);
            this.panelMain.Controls.Add(this.txtTotal);
            this.panelMain.Controls.Add(this.btnAccepted);
            this.panelMain.Controls.Add(this.lblCashBack);
            this.panelMain.Controls.Add(this.labelRemainder);
            this.panelMain.Location = new System.Drawing.Point(12, 13);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(382, 389);
            this.panelMain.TabIndex = 2;
            // 
            // txtBarCodeTrap
            // 
            this.txtBarCodeTrap.BackColor = System.Drawing.SystemColors.Control;
            this.txtBarCodeTrap.BorderStyle = System.Windows.Forms.BorderStyle.None;
            this.txtBarCodeTrap.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtBarCodeTrap.ForeColor = System.Drawing.SystemColors.Control;
            this.txtBarCodeTrap.Location = new System.Drawing.Point(123, 5);
            this.txtBarCodeTrap.MaxLength = 20;
            this.txtBarCodeTrap.Multiline = true;
            this.txtBarCodeTrap.Name = "txtBarCodeTrap";
            this.txtBarCodeTrap.Size = new System.Drawing.Size(0, 20);
            this.txtBarCodeTrap.TabIndex = 54;
            this.txtBarCodeTrap.TextChanged += new System.EventHandler(this.txtBarCodeTrap_TextChanged);
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;
            this.lblTitle.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.ForeColor = System.Drawing.SystemColors.Highlight;
            this.lblTitle.Location = new System.Drawing.Point(209, 5);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(162, 24);
            this.lblTitle.TabIndex = 53;
            this.lblTitle.Text = "CARD TERMINAL";
            // 
            // btnCancel
            // 
            this.btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(9, 289);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(362, 85);
            this.btnCancel.TabIndex = 52;
            this.btnCancel.TabStop = false;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // txtCashBack
            // 
            this.txtCashBack.Font = new System.Drawing.Font("Microsoft Sans Serif", 30F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCashBack.Location = new System.Drawing.Point(123, 108);
            this.txtCashBack.MaxLength = 10;
            this.txtCashBack.Name = "txtCashBack";
            this.txtCashBack.ReadOnly = true;
            this.txtCashBack.Size = new System.Drawing.Size(248, 53);
            this.txtCashBack.TabIndex = 51;
            this.txtCashBack.TabStop = false;
            this.txtCashBack.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtCashBack.Click += new System.EventHandler(this.txtCashBack_Click);
            // 
            // txtTotal
            // 
            this.txtTotal.Font = new System.Drawing.Font("Microsoft Sans Serif", 30F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtTotal.Location = new System.Drawing.Point(123, 49);
            this.txtTotal.MaxLength = 10;
            this.txtTotal.Name = "txtTotal";
            this.txtTotal.ReadOnly = true;
            this.txtTotal.Size = new System.Drawing.Size(248, 53);
            this.txtTotal.TabIndex = 50;
            this.txtTotal.TabStop = false;
            this.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.txtTotal.Click += new System.EventHandler(this.txtTotal_Click);
            // 
            // btnAccepted
            // 
            this.btnAccepted.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnAccepted.Location = new System.Drawing.Point(9, 198);
            this.btnAccepted.Name = "btnAccepted";
            this.btnAccepted.Size = new System.Drawing.Size(362, 85);
            this.btnAccepted.TabIndex = 45;
            this.btnAccepted.TabStop = false;
            this.btnAccepted.Text = "Payment Accepted";
            this.btnAccepted.UseVisualStyleBackColor = true;
            this.btnAccepted.Click += new System.EventHandler(this.btnAccepted_Click);
            // 
            // lblCashBack
            // 
            this.lblCashBack.AutoSize = true;
            this.lblCashBack.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblCashBack.Location = new System.Drawing.Point(13, 137);
            this.lblCashBack.Name = "lblCashBack";
            this.lblCashBack.Size = new System.Drawing.Size(104, 24);
            this.lblCashBack.TabIndex = 44;
            this.lblCashBack.Text = "Cash Back:";
            // 
            // labelRemainder
            // 
            this.labelRemainder.AutoSize = true;
            this.labelRemainder.Font = new System.Drawing.Font("Microsoft Sans Serif", 14F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelRemainder.Location = new System.Drawing.Point(61, 78);
            this.labelRemainder.Name = "labelRemainder";
            this.labelRemainder.Size = new System.Drawing.Size(56, 24);
            this.labelRemainder.TabIndex = 42;
            this.labelRemainder.Text = "Total:";
            // 
            // FormT1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ActiveCaption;
            this.ClientSize = new System.Drawing.Size(406, 414);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "FormT1";
            this.Text = "T1 Payment";
            this.Load += new System.EventHandler(this.FormT1_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);

        }
        #endregion

        #endregion

        #region Class Methods
        /// <summary>
        /// xEnd is the screen x coordinate the panel's right edge should stop at.
        /// </summary>
        public FormT1 (int xEnd)
        {
            InitializeComponent();
            XEND = xEnd;
        }

        private void FormT1_Load(object sender, System.EventArgs e)
        {
            DELAY_TIMER = new Timer();
            DELAY_TIMER.Interval = 5;
            DELAY_TIMER.Tick += new System.EventHandler(DELAY_TIMER_Tick);
            // Centres vertically; starting at the screen width puts the whole form just beyond the
            // right edge.
            posY = (Screen.PrimaryScreen.Bounds.Height - Height) / 2;
            posXStart = Screen.PrimaryScreen.Bounds.Width;
            posX = posXStart;
            posXEnd =  XEND - Width;
            // set form location
            Location = new Point(posX, posY);
            DELAY_TIMER.Start();
        }

        public void SetVariables(int gid, string time, decimal remainder)
        {
            CLOSING = false;
            OTHER_AMOUNT = 0;
            REMAINDER = remainder;
            TRANS_AMOUNT = REMAINDER;
            paidAmount = 0;
            cashBackAmount = 0;
            txtTotal.Text = TRANS_AMOUNT.ToString("N2");
            txtCashBack.Text = "0.00";
            GTXTime = time;
            GID = gid;
            BARCODE = null;
            txtBarCodeTrap.Clear();
            txtBarCodeTrap.Focus();
        }

        public decimal GetPaidAmount()
        {
            return paidAmount;
        }

        public decimal GetCashBackAmount()
        {
            return cashBackAmount;
        }

        public string GetBarcode()
        {
            return BARCODE;
        }

        private void DoClose()
        {
            CLOSING = true;
            DELAY_TIMER.Start();
        }

        private void DELAY_TIMER_Tick(object sender, System.EventArgs e)
        {
            if (CLOSING)
                SetPositionOut();
            else
                SetPositionIn();
        }

        private void SetPositionIn()
        {
            if (posX > posXEnd)
            {
                // Moves 40 px per 5 ms tick and clamps onto posXEnd; with screen width 1920, XEND
                // 1920 and Width 406, posXEnd is 1514, and the eleventh tick goes from 1520 to
                // 1480, which is clamped to 1514.
                posX -= 40;
                if (posX < posXEnd)
                    posX = posXEnd;
                Location = new Point(posX, posY);
            }
            else if (posX <= posXEnd)
            {
                // The next tick finds the panel in place, stops the timer and returns focus to the
                // scanner trap.
                DELAY_TIMER.Stop();
                txtBarCodeTrap.Focus();
            }
        }

        private void SetPositionOut()
        {
            if (posX < posXStart)
            {
                posX += 40;
                if (posX > posXStart)
                    posX = posXStart;
                Location = new Point(posX, posY);
            }
            else if (posX >= posXStart)
            {
                DELAY_TIMER.Stop();
                // Close runs only once the panel is fully back off-screen.
                Close();
            }
        }

        private void txtTotal_Click(object sender, System.EventArgs e)
        {
            ClassSound.PlayDefault();
            // An other amount and cash back exclude each other; each handler checks the other's
            // value.
            if (cashBackAmount == 0)
            {
                FormNumberPad f = new FormNumberPad(5);
                f.ShowDialog();
                OTHER_AMOUNT = f.GetAmount();
                // Any value up to REMAINDER, zero included, becomes the charge; a zero charge is
                // later refused by Accept because paidAmount is not positive.
                if (OTHER_AMOUNT <= REMAINDER)
                {
                    TRANS_AMOUNT = OTHER_AMOUNT;
                    txtTotal.Text = TRANS_AMOUNT.ToString("N2");
                }
                else
                    MessageBox.Show("Invalid amount.", "T1 Other Amount", MessageBoxButtons.OK);

                f.Dispose();
            }
            else
                MessageBox.Show("Other amount is not allowed with cashback.", "T1 Other Amount", MessageBoxButtons.OK);

            txtBarCodeTrap.Clear();
            txtBarCodeTrap.Focus();
        }

        private void txtCashBack_Click(object sender, System.EventArgs e)
        {
            ClassSound.PlayDefault();
            // Cash back is offered only when no other amount is set or it equals the full balance.
            if (OTHER_AMOUNT == 0 || OTHER_AMOUNT == REMAINDER)
            {
                FormCashBack f = new FormCashBack();
                f.ShowDialog();
                cashBackAmount = f.GetCashBackAmount();
                f.Dispose();
                // With REMAINDER 25.00 and cash back 20.00, the total shows 45.00, TRANS_AMOUNT
                // becomes 45.00 and Accept later records paidAmount 25.00.
                txtTotal.Text = (REMAINDER + cashBackAmount).ToString("F2");
                txtCashBack.Text = cashBackAmount.ToString("N2");
                TRANS_AMOUNT = REMAINDER + cashBackAmount;
            }
            else
                MessageBox.Show("Cashback not allowed for other amount.", "T1 Cash Back", MessageBoxButtons.OK);
        }

        private void btnCancel_Click(object sender, System.EventArgs e)
        {
            DoCancel();
        }

        /// <summary>
        /// Zeroing both amounts lets the caller tell a cancel from a payment after the form closes.
        /// </summary>
        private void DoCancel()
        {
            ClassSound.PlayDefault();
            paidAmount = 0;
            cashBackAmount = 0;
            CLOSING = true;
            DELAY_TIMER.Start();
        }

        private void btnAccepted_Click(object sender, System.EventArgs e)
        {
            // Blocks a second click while the panel is already sliding out, which would insert a
            // duplicate row.
            if (CLOSING)
                return;
            ClassSound.PlayDefault();
            paidAmount = TRANS_AMOUNT - cashBackAmount;
            if (paidAmount > 0)
            {
                if (InsertPayment())
                    DoClose();
            }
            else
                MessageBox.Show("Invalid amount.", "T1 Accept", MessageBoxButtons.OK);
        }

        /// <summary>
        /// Doubles single quotes so text values stay inside their SQL string literals.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        private bool InsertPayment()
        {
            bool isAdded = false;
            int loop = 0;
            // Values are positional; invariant culture keeps a point as the decimal separator
            // whatever the machine's locale.
            myString = "INSERT INTO tblPAYMENT VALUES ('" + SqlText(GTXTime) + "', '" + SqlText(System.Environment.MachineName) + "', " + GID + ", 'T1', " + TRANS_AMOUNT.ToString("F2", System.Globalization.CultureInfo.InvariantCulture) + ", NULL, NULL, NULL, NULL, NULL, " + cashBackAmount.ToString("F2", System.Globalization.CultureInfo.InvariantCulture) + ", 0.00, 0.00)";
            // Tries at most 10 times and shows a message after each failure; if every try fails,
            // Accept keeps the panel open.
            while (isAdded == false && loop < 10)
            {
                if (DBClass.InsertData(myString))
                    isAdded = true;
                else
                    MessageBox.Show("Database is locked by other user, will try one more time.", "T1 Insert Payment", MessageBoxButtons.OK, MessageBoxIcon.Information);
                loop++;
            }

            return isAdded;
        }
        #endregion

        #region Events 
        /// <summary>
        /// Any scanner input while this panel is open is logged with the pending amount and
        /// discarded rather than treated as an item.
        /// </summary>
        private void txtBarCodeTrap_TextChanged(object sender, System.EventArgs e)
        {
            FormStart.WriteLogFile("------------------------------------");
            FormStart.WriteLogFile("Tried to scan on T1 payment window. " + TRANS_AMOUNT.ToString("N"));
            FormStart.WriteLogFile("------------------------------------");
            MessageBox.Show("Previous T1 payment not cleard. Item not inserted.", "T1 Monitor", MessageBoxButtons.OK);
            txtBarCodeTrap.Clear();
            txtBarCodeTrap.Focus();
        }
        #endregion
    }
}
