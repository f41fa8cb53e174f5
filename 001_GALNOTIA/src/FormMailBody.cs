using System;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Writes a mail to a gift-card holder and sends it through ClassUtility.SendMailTo.
    /// </summary>
    public partial class FormMailBody : Form
    {
        private string email;

        public FormMailBody(string email)
        {
            this.email = email;
            InitializeComponent();
        }

        private void FormMailBody_Load(object sender, EventArgs e)
        {
            labelTo.Text = "To: " + email;
        }

        private void btnSend_Click(object sender, EventArgs e)
        {
            if (txtBody.Text.Trim().Length == 0)
            {
                MessageBox.Show("Please write the message.", "Mail", MessageBoxButtons.OK);
                return;
            }
            ClassUtility.SendMailTo(txtBody.Text, email);
            this.Close();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
