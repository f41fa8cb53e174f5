using System;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Product key entry. The key is checked by the licence module RXPPM when OK is pressed; a refused
    /// key keeps the form open, and Cancel closes it.
    /// </summary>
    public partial class FormProductKey : Form
    {
        private bool validPID = false;

        public FormProductKey()
        {
            InitializeComponent();
        }

        public bool IsValidPID()
        {
            return validPID;
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            validPID = RXPPM.IsValidProductKey(txtKey.Text.Trim());
            if (validPID)
            {
                Close();
            }
            else
            {
                lblStatus.Text = "Invalid product key.";
            }
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            validPID = false;
            Close();
        }
    }
}
