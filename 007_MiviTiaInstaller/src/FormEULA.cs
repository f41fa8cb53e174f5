using System;
using System.Windows.Forms;

namespace MiviTia_Installer
{
    /// <summary>
    /// The licence agreement of the install: Accept lets the install go on, Decline stops it.
    /// </summary>
    public partial class FormEULA : Form
    {
        private bool pass = false;

        public FormEULA()
        {
            InitializeComponent();
        }

        public bool GetPass()
        {
            return pass;
        }

        private void btnAccept_Click(object sender, EventArgs e)
        {
            pass = true;
            FormInstaller.EULA_ACCEPTED = true;
            Close();
        }

        private void btnDecline_Click(object sender, EventArgs e)
        {
            pass = false;
            Close();
        }
    }
}
