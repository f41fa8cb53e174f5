using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Inventory count of the items of one department: the counted number is stored in
    /// tblITEM.COUNT. Opened from the manager menu (with the manager's id) and from the back office.
    /// </summary>
    public partial class FormInventory : Form
    {
        private string USER_ID;

        public FormInventory(string userId = null)
        {
            this.USER_ID = userId;
            InitializeComponent();
        }

        private void FormInventory_Load(object sender, EventArgs e)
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
            LoadItems();
        }

        private void LoadItems()
        {
            dpmtNum = DBClass.getDPMTNUM(comboBoxDpmt.Text);
            foundRows = DBClass.GetDataRows("SELECT ID, NAME, BARCODE, PRICE, COUNT FROM tblITEM WHERE DPMTNUM = @dpmtNum ORDER BY NAME",
                new SqlParameter("@dpmtNum", dpmtNum.ToString()));
            listViewItems.Items.Clear();
            for (int i = 0; i < foundRows.Length; i++)
            {
                ListViewItem item = new ListViewItem(foundRows[i]["NAME"].ToString());
                item.SubItems.Add(foundRows[i]["BARCODE"].ToString());
                item.SubItems.Add(Convert.ToDecimal(foundRows[i]["PRICE"]).ToString("F2"));
                item.SubItems.Add(foundRows[i]["COUNT"].ToString());
                item.Tag = foundRows[i]["ID"].ToString();
                listViewItems.Items.Add(item);
            }
        }

        private void btnCount_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            if (listViewItems.SelectedItems.Count != 1)
            {
                MessageBox.Show("Please select item.", "Inventory", MessageBoxButtons.OK);
                return;
            }
            ListViewItem item = listViewItems.SelectedItems[0];
            FormNumberPad pad = new FormNumberPad(12);
            pad.ShowDialog();
            string count = pad.GetInputValue();
            pad.Dispose();
            int counted;
            if (!int.TryParse(count, out counted))
            {
                return;
            }
            if (DBClass.UpdateData("UPDATE tblITEM SET COUNT = @count WHERE ID = @id",
                new SqlParameter("@count", counted.ToString()), new SqlParameter("@id", item.Tag.ToString())))
            {
                FormSignOff.WriteLogFile("Inventory count: " + item.Text + " = " + counted + " by " + (USER_ID ?? "back office"));
                int index = item.Index;
                LoadItems();
                listViewItems.Items[index].Selected = true;
            }
            else
            {
                MessageBox.Show("Failed to update.", "Inventory", MessageBoxButtons.OK);
            }
        }

        private void btnPrint_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            ClassOposPrinter.PrintItems(dpmtNum.ToString(), comboBoxDpmt.Text);
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            this.Close();
        }
    }
}
