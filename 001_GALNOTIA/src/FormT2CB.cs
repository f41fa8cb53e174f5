/*
 * Shows a payment panel that slides in from the right of the primary screen, takes the amount for
 * one payment, and slides out again. A timer moves the form 40 pixels per tick toward a stop point
 * given to the constructor. With CLOSING set, the same timer moves it back and then closes it. The
 * caller sets the transaction and amount due with SetVariables, and after the form closes it reads
 * the paid and cash-back amounts through the getters. The user may lower the total or add cash
 * back, but not both. Acceptance writes a row to tblPAYMENT before closing, and a hidden text box
 * catches and refuses scanner input.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Threading;
using System.Windows.Forms;
using FormStart = GALNOTIA.FormSignOff;
using System.Data.OleDb;
using GALNOTIA;

namespace GALNOTIA
{
    public class FormT2CB : Form
    {
        private IContainer components;
        private Panel panelMain;
        private TextBox txtCashBack;
        private Label label1;
        private TextBox txtBarCodeTrap;
        private Label lblTitle;
        private Button btnCancel;
        private TextBox txtTotal;
        private Button btnAccepted;
        private Label labelRemainder;

        /// <summary>
        /// Values read by the caller after close; cancel sets both to 0.
        /// </summary>
        private decimal paidAmount;
        private decimal cashBackAmount;
        /// <summary>
        /// OTHER_AMOUNT is a total typed in place of the amount due, REMAINDER is the amount due
        /// from SetVariables, and TRANS_AMOUNT is the amount that will be recorded.
        /// </summary>
        private decimal OTHER_AMOUNT;
        private decimal REMAINDER;
        private decimal TRANS_AMOUNT;
        /// <summary>
        /// Horizontal positions of the slide: posXStart is the screen's right edge, posXEnd is the
        /// stop point, and posX is the current value.
        /// </summary>
        private int posX;
        private int posY;
        private int posXStart;
        private int posXEnd;
        private int XEND;
        private System.Windows.Forms.Timer DELAY_TIMER;
        /// <summary>
        /// Set when the panel should slide out; it reverses the timer tick and blocks a second
        /// acceptance.
        /// </summary>
        private bool CLOSING;
        private string myString;
        private string GTXTime;
        private int GID;
        private string BARCODE;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            panelMain = new Panel();
            txtCashBack = new TextBox();
            label1 = new Label();
            txtBarCodeTrap = new TextBox();
            lblTitle = new Label();
            btnCancel = new Button();
            txtTotal = new TextBox();
            btnAccepted = new Button();
            labelRemainder = new Label();
            panelMain.SuspendLayout();
            this.SuspendLayout();
            // panelMain
            panelMain.BackColor = SystemColors.Control;
            panelMain.BorderStyle = BorderStyle.FixedSingle;
            panelMain.Controls.Add(txtCashBack);
            panelMain.Controls.Add(label1);
            panelMain.Controls.Add(txtBarCodeTrap);
            panelMain.Controls.Add(lblTitle);
            panelMain.Controls.Add(btnCancel);
            panelMain.Controls.Add(txtTotal);
            panelMain.Controls.Add(btnAccepted);
            panelMain.Controls.Add(labelRemainder);
            panelMain.Location = new Point(12, 12);
            panelMain.Name = "panelMain";
            panelMain.Size = new Size(382, 390);
            panelMain.TabIndex = 4;
            // txtCashBack
            txtCashBack.Font = new Font("Microsoft Sans Serif", 30F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtCashBack.Location = new Point(123, 108);
            txtCashBack.MaxLength = 10;
            txtCashBack.Name = "txtCashBack";
            txtCashBack.ReadOnly = true;
            txtCashBack.Size = new Size(248, 53);
            txtCashBack.TabIndex = 55;
            txtCashBack.TabStop = false;
            txtCashBack.TextAlign = HorizontalAlignment.Right;
            txtCashBack.Click += new EventHandler(txtCashBack_Click);
            // label1
            label1.AutoSize = true;
            label1.Font = new Font("Microsoft Sans Serif", 14F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            label1.Location = new Point(13, 137);
            label1.Name = "label1";
            label1.Size = new Size(104, 24);
            label1.TabIndex = 54;
            label1.Text = "Cash Back:";
            // txtBarCodeTrap
            txtBarCodeTrap.BackColor = SystemColors.Control;
            txtBarCodeTrap.BorderStyle = BorderStyle.None;
            txtBarCodeTrap.ForeColor = SystemColors.Control;
            txtBarCodeTrap.Location = new Point(9, 11);
            txtBarCodeTrap.MaxLength = 20;
            txtBarCodeTrap.Multiline = true;
            txtBarCodeTrap.Name = "txtBarCodeTrap";
            txtBarCodeTrap.Size = new Size(0, 20);
            txtBarCodeTrap.TabIndex = 0;
            txtBarCodeTrap.TextChanged += new EventHandler(txtBarCodeTrap_TextChanged);
            // lblTitle
            lblTitle.AutoSize = true;
            lblTitle.Font = new Font("Microsoft Sans Serif", 14F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            lblTitle.ForeColor = Color.Green;
            lblTitle.Location = new Point(167, 3);
            lblTitle.Name = "lblTitle";
            lblTitle.Size = new Size(204, 24);
            lblTitle.TabIndex = 53;
            lblTitle.Text = "EBT CASH TERMINAL";
            // btnCancel
            btnCancel.Font = new Font("Microsoft Sans Serif", 14F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            btnCancel.Location = new Point(9, 290);
            btnCancel.Name = "btnCancel";
            btnCancel.Size = new Size(362, 85);
            btnCancel.TabIndex = 52;
            btnCancel.TabStop = false;
            btnCancel.Text = "Cancel";
            btnCancel.UseVisualStyleBackColor = true;
            btnCancel.Click += new EventHandler(btnCancel_Click);
            // txtTotal
            txtTotal.Font = new Font("Microsoft Sans Serif", 30F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            txtTotal.Location = new Point(123, 49);
            txtTotal.MaxLength = 10;
            txtTotal.Name = "txtTotal";
            txtTotal.ReadOnly = true;
            txtTotal.Size = new Size(248, 53);
            txtTotal.TabIndex = 50;
            txtTotal.TabStop = false;
            txtTotal.TextAlign = HorizontalAlignment.Right;
            txtTotal.Click += new EventHandler(txtTotal_Click);
            // btnAccepted
            btnAccepted.Font = new Font("Microsoft Sans Serif", 14F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            btnAccepted.Location = new Point(9, 199);
            btnAccepted.Name = "btnAccepted";
            btnAccepted.Size = new Size(362, 85);
            btnAccepted.TabIndex = 45;
            btnAccepted.TabStop = false;
            btnAccepted.Text = "Payment Accepted";
            btnAccepted.UseVisualStyleBackColor = true;
            btnAccepted.Click += new EventHandler(btnAccepted_Click);
            // labelRemainder
            labelRemainder.AutoSize = true;
            labelRemainder.Font = new Font("Microsoft Sans Serif", 14F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            labelRemainder.Location = new Point(61, 78);
            labelRemainder.Name = "labelRemainder";
            labelRemainder.Size = new Size(56, 24);
            labelRemainder.TabIndex = 42;
            labelRemainder.Text = "Total:";
            // FormT2CB
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.FromArgb(0, 192, 0);
            this.ClientSize = new Size(406, 414);
            this.Controls.Add(panelMain);
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "FormT2CB";
            this.Text = "FormT2CB";
            this.Load += new EventHandler(FormT2CB_Load);
            panelMain.ResumeLayout(false);
            panelMain.PerformLayout();
            this.ResumeLayout(false);
        }

        /// <summary>
        /// xEnd is the X coordinate the form's right edge stops at when slid in.
        /// </summary>
        public FormT2CB(int xEnd)
        {
            InitializeComponent();
            XEND = xEnd;
        }

        private void FormT2CB_Load(object sender, EventArgs e)
        {
            DELAY_TIMER = new System.Windows.Forms.Timer();
            DELAY_TIMER.Interval = 5;
            DELAY_TIMER.Tick += new EventHandler(DELAY_TIMER_Tick);
            // Example: on a 1920-pixel-wide screen with xEnd 1920 and this 406-pixel form, the
            // form starts at X 1920 and stops at 1514.
            posY = (Screen.PrimaryScreen.Bounds.Height - this.Height) / 2;
            posXStart = Screen.PrimaryScreen.Bounds.Width;
            posX = posXStart;
            posXEnd = XEND - this.Width;
            Location = new Point(posX, posY);
            DELAY_TIMER.Start();
        }
        /// <summary>
        /// Resets all amounts and flags for a new payment; the total shown starts at the full
        /// remainder.
        /// </summary>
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
            return this.paidAmount;
        }
        public decimal GetCashBackAmount()
        {
            return this.cashBackAmount;
        }
        public string GetBarcode()
        {
            return this.BARCODE;
        }
        private void DoClose()
        {
            CLOSING = true;
            DELAY_TIMER.Start();
        }
        private void DELAY_TIMER_Tick(object sender, EventArgs e)
        {
            if (CLOSING == true)
            {
                SetPositionOut();
                return;
            }
            SetPositionIn();
        }
        private void SetPositionIn()
        {
            // Each tick moves 40 pixels left and clamps at posXEnd. In the example, 1920 falls to
            // 1520 after ten ticks and clamps to 1514 on the eleventh, and the next tick stops the
            // timer.
            if (posX > posXEnd)
            {
                posX -= 40;
                if (posX < posXEnd)
                {
                    posX = posXEnd;
                }
                Location = new Point(posX, posY);
                return;
            }
            else
            {
                if (posX <= posXEnd)
                {
                    DELAY_TIMER.Stop();
                    // Focus returns to the hidden box so scanner input lands there.
                    txtBarCodeTrap.Focus();
                }
            }
        }
        private void SetPositionOut()
        {
            if (posX < posXStart)
            {
                posX += 40;
                if (posX > posXStart)
                {
                    posX = posXStart;
                }
                Location = new Point(posX, posY);
                return;
            }
            else
            {
                if (posX >= posXStart)
                {
                    DELAY_TIMER.Stop();
                    // Closes only after the form is fully back at posXStart.
                    Close();
                }
            }
        }

        private void txtTotal_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            // An other amount is refused once cash back is set.
            if (cashBackAmount == 0)
            {
                FormNumberPad nFormNumberPad = new FormNumberPad(5);
                nFormNumberPad.ShowDialog();
                // The pad's value stays in OTHER_AMOUNT even when rejected, and the cash-back
                // check reads it. If the pad returns 0, the total becomes 0 and acceptance then
                // reports an invalid amount.
                OTHER_AMOUNT = nFormNumberPad.GetAmount();
                if(OTHER_AMOUNT <= REMAINDER)
                {
                    TRANS_AMOUNT = OTHER_AMOUNT;
                    txtTotal.Text = TRANS_AMOUNT.ToString("N2");
                }
                else
                {
                    MessageBox.Show("Invalid amount.", "Other Amount", MessageBoxButtons.OK);
                }

                nFormNumberPad.Dispose();
            }
            else
            {
                MessageBox.Show("Other amount is not allowed with cashback.", "Other Amount", MessageBoxButtons.OK);
            }
            txtBarCodeTrap.Clear();
            txtBarCodeTrap.Focus();
        }

        private void txtCashBack_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            // Cash back is allowed only with no other amount, or one equal to the remainder. The
            // total is rebuilt from REMAINDER each time, so a new cash back replaces the old one:
            // remainder 20.00 with cash back 10.00 gives a total of 30.00.
            if (OTHER_AMOUNT == 0 || OTHER_AMOUNT == REMAINDER)
            {
                FormCashBack myForm = new FormCashBack();
                myForm.ShowDialog();
                cashBackAmount = myForm.GetCashBackAmount();
                myForm.Dispose();
                txtTotal.Text = (REMAINDER + cashBackAmount).ToString("F2");
                txtCashBack.Text = cashBackAmount.ToString("N2");
                TRANS_AMOUNT = REMAINDER + cashBackAmount;
            }
            else
            {
                MessageBox.Show("Cashback not allowed for other amount.", "Cash Back", MessageBoxButtons.OK);
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            DoCancel();
        }
        private void DoCancel()
        {
            ClassSound.PlayDefault();
            // Cancel zeroes the amounts the caller reads and slides out without writing a payment.
            paidAmount = 0;
            cashBackAmount = 0;
            CLOSING = true;
            DELAY_TIMER.Start();
        }

        private void btnAccepted_Click(object sender, EventArgs e)
        {
            // Keeps a second click from inserting another payment while the panel slides out.
            if (CLOSING == true)
            {
                return;
            }
            ClassSound.PlayDefault();
            // Cash back is part of TRANS_AMOUNT, so it is taken off: a total of 30.00 with cash
            // back 10.00 records a paid amount of 20.00.
            paidAmount = TRANS_AMOUNT - cashBackAmount;
            if (paidAmount > 0)
            {
                if (InsertPayment() == true)
                {
                    DoClose();
                }
            }
            else
            {
                MessageBox.Show("Invalid amount.", "T2CB Accept Payment", MessageBoxButtons.OK);
            }
        }
        private bool InsertPayment()
        {
            bool isOk = false;
            int cnt = 0;
            // The VALUES list has no column names, so its order must match tblPAYMENT's columns.
            // Text values double their single quotes, and amounts use an invariant two-decimal
            // format so the decimal separator is always a point.
            myString = "INSERT INTO tblPAYMENT VALUES ('" + (GTXTime ?? "").Replace("'", "''") + "', '" + Environment.MachineName.Replace("'", "''") +
                "', " + GID + ", 'T2CB', " + TRANS_AMOUNT.ToString("F2", System.Globalization.CultureInfo.InvariantCulture) + ", NULL, NULL, NULL, NULL, NULL, "
                + cashBackAmount.ToString("F2", System.Globalization.CultureInfo.InvariantCulture) + ", 0.00, 0.00)";

            // Makes up to ten insert attempts, showing a message after each failure. Returns false
            // if none succeeds, and the form then stays open.
            while (isOk == false && cnt < 10)
            {
                if (DBClass.InsertData(myString) == true)
                {
                    isOk = true;
                }
                else
                {
                    MessageBox.Show("Database is locked by other user, will try one more time.", "T2CB Insert Payment", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
                cnt += 1;
            }
            return isOk;
        }
        private void txtBarCodeTrap_TextChanged(object sender, EventArgs e)
        {
            // The Clear below raises this event again with empty text, which this check ignores.
            if (txtBarCodeTrap.Text.Length == 0)
            {
                return;
            }
            // Any text here means a scan reached this window; it is logged, refused with a message
            // and cleared.
            FormStart.WriteLogFile("------------------------------------");
            FormStart.WriteLogFile("Tried to scan on T2CB payment window. " + TRANS_AMOUNT.ToString("N"));
            FormStart.WriteLogFile("------------------------------------");
            MessageBox.Show("Previous T2CB payment not cleard. Item not inserted.", "T2CB Monitor", MessageBoxButtons.OK);
            txtBarCodeTrap.Clear();
            txtBarCodeTrap.Focus();
        }
    }
}
