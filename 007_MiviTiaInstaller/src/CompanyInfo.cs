using System;
using System.Windows.Forms;

namespace MiviTia_Installer
{
    /// <summary>
    /// Company and licence entry of the install: the licensed company, its street address and the
    /// number of licences go to RXPPM when OK is pressed.
    /// </summary>
    public partial class CompanyInfo : Form
    {
        private bool pass = false;

        public CompanyInfo()
        {
            InitializeComponent();
        }

        public bool GetPass()
        {
            return pass;
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            RXPPM.LICENSED_ENTITY = txtCompanyName.Text.Trim();
            RXPPM.STREET_ADDRESS = txtAddress.Text.Trim();
            RXPPM.NUM_LICENSE = Convert.ToInt32(numLicenses.Value);
            pass = true;
            Close();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            pass = false;
            Close();
        }
    }
}
