using System;
using System.Globalization;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Touch number pad. The mode decides what is entered and what Enter does:
    /// 1 sign on, 2 time card (clock in or out), 3 open shift, 4 manager check (employee id);
    /// 5 money (2 decimals), 6 last four card digits, 7 amount with 3 decimals, 8 whole number,
    /// 11 case code, 12 inventory count. Enter closes the pad; Cancel closes it with no value.
    /// </summary>
    public partial class FormNumberPad : Form
    {
        private int mode;
        private int maxLength = 9;
        private int decimals = 0;
        private string inputValue = null;
        private bool isManager = false;

        public FormNumberPad(int mode)
        {
            InitializeComponent();
            this.mode = mode;

            switch (mode)
            {
                case 1: labelTitle.Text = "Sign On - Employee ID"; break;
                case 2: labelTitle.Text = "Time Card - Employee ID"; break;
                case 3: labelTitle.Text = "Open Shift - Employee ID"; break;
                case 4: labelTitle.Text = "Manager ID"; break;
                case 5: labelTitle.Text = "Amount"; decimals = 2; break;
                case 6: labelTitle.Text = "Last 4 Digits of Card"; maxLength = 4; break;
                case 7: labelTitle.Text = "Amount"; decimals = 3; break;
                case 11: labelTitle.Text = "Case Code"; maxLength = 20; break;
                case 12: labelTitle.Text = "Count"; break;
                default: labelTitle.Text = "Number"; break;
            }
            // Employee ids are hidden as they are typed.
            if (mode >= 1 && mode <= 4)
            {
                maxLength = 10;
                txtInput.PasswordChar = '*';
            }
            btnDot.Enabled = decimals > 0;
        }

        public bool GetIsManager()
        {
            return isManager;
        }

        /// <summary>
        /// The entered text, or null when the pad was cancelled or left empty.
        /// </summary>
        public string GetInputValue()
        {
            return inputValue;
        }

        public string GetValue()
        {
            return inputValue;
        }

        /// <summary>
        /// The entered amount, 0 when nothing was entered.
        /// </summary>
        public decimal GetAmount()
        {
            decimal amount;
            return decimal.TryParse(inputValue, NumberStyles.Number, CultureInfo.InvariantCulture, out amount) ? amount : 0;
        }

        /// <summary>
        /// The entered digits, "" when the pad was cancelled.
        /// </summary>
        public string GetLast4Digit()
        {
            return inputValue ?? "";
        }

        private void btnKey_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            string key = ((Button)sender).Text;
            string text = txtInput.Text;
            int dot = text.IndexOf('.');

            if (text.Length >= maxLength || (key == "." && dot >= 0) || (dot >= 0 && text.Length - dot > decimals))
            {
                return;
            }
            txtInput.Text = (key == "." && text.Length == 0) ? "0." : text + key;
        }

        private void btnBack_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            if (txtInput.Text.Length > 0)
            {
                txtInput.Text = txtInput.Text.Substring(0, txtInput.Text.Length - 1);
            }
        }

        private void btnClear_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            txtInput.Clear();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            inputValue = null;
            isManager = false;
            Close();
        }

        private void btnEnter_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            string message = EnterInput(txtInput.Text);
            if (message != null)
            {
                MessageBox.Show(this, message, labelTitle.Text, MessageBoxButtons.OK);
            }
            Close();
        }

        /// <summary>
        /// Takes the entered text and does the work of the mode. Returns the message to show, or
        /// null when there is none.
        /// </summary>
        internal string EnterInput(string text)
        {
            inputValue = text.Length > 0 ? text : null;

            switch (mode)
            {
                case 1:
                    return SignOn(inputValue);
                case 2:
                    return TimeCard(inputValue);
                case 3:
                    return OpenShift(inputValue);
                case 4:
                    isManager = inputValue != null && DBClass.IsManager(inputValue);
                    return null;
                default:
                    return null;
            }
        }

        // A working employee who is clocked in and holds the open shift of this station.
        private static string SignOn(string userId)
        {
            if (userId == null || !DBClass.CheckUserId(userId))
            {
                return "Invalid employee ID.";
            }
            if (!DBClass.IsWorkingNow(userId))
            {
                return "Clock in first.";
            }
            if (!DBClass.UserHasOpenShift(userId))
            {
                return "Open shift first.";
            }
            return DBClass.GetEmpName(userId) + " signed on." + Environment.NewLine
                   + "Shift opened: " + DBClass.GetTargetShift(userId);
        }

        // Clocks a working employee out when clocked in, else in.
        private static string TimeCard(string userId)
        {
            if (userId == null || !DBClass.CheckUserId(userId))
            {
                return "Invalid employee ID.";
            }
            string action = DBClass.IsWorkingNow(userId) ? "OUT" : "IN";
            string time = DateTime.Now.ToString("G");
            if (!DBClass.ImprintTime(userId, action, time))
            {
                return null;
            }
            return DBClass.GetEmpName(userId) + Environment.NewLine + "Clock " + action + ": " + time;
        }

        // Opens a shift for a clocked-in employee when this station has none open.
        private static string OpenShift(string userId)
        {
            if (userId == null || !DBClass.CheckUserId(userId))
            {
                return "Invalid employee ID.";
            }
            if (!DBClass.IsWorkingNow(userId))
            {
                return "Clock in first.";
            }
            if (DBClass.IsShiftOpen(userId))
            {
                return "Shift is already open.";
            }
            if (!DBClass.CanOpenShift())
            {
                return "Another shift is open on this station.";
            }
            if (!DBClass.OpenShift(userId))
            {
                return "Failed to open shift.";
            }
            return "Shift opened: " + DBClass.GetLastShiftOpenTime();
        }
    }
}
