using System;
using System.Windows.Forms;

namespace VELMERIX
{
    public partial class FormItemCheck : Form
    {
        public FormItemCheck()
        {
            InitializeComponent();
        }

        /* A scanner types the barcode and ends it with Enter. */
        private void txtBarcode_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                ShowItem(txtBarcode.Text.Trim());
                txtBarcode.SelectAll();
            }
        }

        private void ShowItem(string barCode)
        {
            string name = DBClass.GetItemNameByBarCode(barCode);

            if (name == null)
            {
                lblName.Text = "Item not found.";
                lblPrice.Text = "";
                lblDpmt.Text = "";
            }
            else
            {
                lblName.Text = name;
                lblPrice.Text = DBClass.GetPriceByBarCode(barCode).ToString("C");
                lblDpmt.Text = DBClass.GetDpmtName(DBClass.GetDpmtNumByBarCode(barCode));
            }
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
