using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Prints UPC labels of a department's items on the receipt printer: one item
    /// (ClassOposPrinter.PrintUPC) or the whole list with each item's count and an approximate
    /// total of the count at cost (ClassOposPrinter.PrintUPCList). 8-digit UPC-E codes print as
    /// UPC-A (ClassOposPrinter.UPCE2UPCA).
    /// </summary>
    public partial class FormUpc : Form
    {
        public FormUpc()
        {
            InitializeComponent();
        }

        private void FormUpc_Load(object sender, EventArgs e)
        {
            foundDpmt = DBClass.GetDataRows("SELECT DPMTNUM, DPMTNAME FROM tblDEPARTMENT ORDER BY DPMTNAME");
            for (int i = 0; i < foundDpmt.Length; i++)
            {
                comboBoxDpmt.Items.Add(foundDpmt[i]["DPMTNAME"].ToString());
            }
            if (foundDpmt.Length > 0)
            {
                comboBoxDpmt.SelectedIndex = 0;
            }
        }

        private void comboBoxDpmt_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Column order is the one PrintUPCList reads: 0 name, 2 barcode, 5 count.
            foundRows = DBClass.GetDataRows("SELECT NAME, PRICE, BARCODE, COST, CASECODE, COUNT FROM tblITEM WHERE DPMTNUM = @dpmtNum ORDER BY NAME",
                new SqlParameter("@dpmtNum", DBClass.getDPMTNUM(comboBoxDpmt.Text).ToString()));
            listViewItems.Items.Clear();
            for (int i = 0; i < foundRows.Length; i++)
            {
                ListViewItem item = new ListViewItem(foundRows[i]["NAME"].ToString());
                item.SubItems.Add(foundRows[i]["BARCODE"].ToString());
                item.SubItems.Add(foundRows[i]["BARCODE"].ToString().Length == 8 ? ClassOposPrinter.UPCE2UPCA(foundRows[i]["BARCODE"].ToString()) : "");
                item.SubItems.Add(foundRows[i]["COUNT"].ToString());
                listViewItems.Items.Add(item);
            }
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            if (listViewItems.SelectedIndices.Count != 1)
            {
                MessageBox.Show("Please select item.", "UPC", MessageBoxButtons.OK);
                return;
            }
            DataRow row = foundRows[listViewItems.SelectedIndices[0]];
            ClassOposPrinter.PrintUPC(row["NAME"].ToString() + "\n", row["BARCODE"].ToString());
        }

        private void btnPrintList_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            decimal total = 0;
            for (int i = 0; i < foundRows.Length; i++)
            {
                total += Convert.ToDecimal(foundRows[i]["COST"]) * Convert.ToInt32(foundRows[i]["COUNT"]);
            }
            ClassOposPrinter.PrintUPCList(foundRows, total.ToString("N"));
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            this.Close();
        }
    }
}
