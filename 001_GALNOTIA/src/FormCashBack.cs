using System;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Cash back entry of the card dialogs (FormT1, FormT2CB): a preset amount, another amount
    /// through the number pad, or none. GetCashBackAmount is 0 when none was chosen.
    /// </summary>
    public partial class FormCashBack : Form
    {
        private decimal cashBackAmount = 0;

        public FormCashBack()
        {
            InitializeComponent();
        }

        public decimal GetCashBackAmount()
        {
            return cashBackAmount;
        }

        private void btnAmount_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            cashBackAmount = Convert.ToDecimal(((Button)sender).Tag);
            Close();
        }

        private void btnOther_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormNumberPad pad = new FormNumberPad(5);
            pad.ShowDialog(this);
            cashBackAmount = pad.GetAmount();
            pad.Dispose();
            Close();
        }

        private void btnNone_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            cashBackAmount = 0;
            Close();
        }
    }
}
