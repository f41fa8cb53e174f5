using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// The receipt messages (tblRECEIPTLINE): header lines H1-H6 and footer lines F1-F6, edited
    /// one at a time.
    /// </summary>
    public partial class FormMessageManager : Form
    {
        public FormMessageManager()
        {
            InitializeComponent();
        }

        private void FormMessageManager_Load(object sender, EventArgs e)
        {
            LoadLines();
        }

        private void LoadLines()
        {
            // Header lines (H1-H6) first, then footer lines (F1-F6).
            DataRow[] rows = DBClass.getHeaderLines().Tables[0].Select().OrderBy(r => !r["LINENAME"].ToString().StartsWith("H"))
                .ThenBy(r => r["LINENAME"].ToString()).ToArray();
            listViewLines.Items.Clear();
            for (int i = 0; i < rows.Length; i++)
            {
                ListViewItem item = new ListViewItem(rows[i]["LINENAME"].ToString());
                item.SubItems.Add(rows[i]["MESSAGE"].ToString());
                listViewLines.Items.Add(item);
            }
        }

        private void listViewLines_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (listViewLines.SelectedItems.Count == 1)
            {
                txtMessage.Text = listViewLines.SelectedItems[0].SubItems[1].Text;
            }
        }

        private void btnSave_Click(object sender, EventArgs e)
        {
            if (listViewLines.SelectedItems.Count != 1)
            {
                MessageBox.Show("Please select line.", "Message", MessageBoxButtons.OK);
                return;
            }
            // Header & Footer's Apply refuses a comma in these lines too.
            if (txtMessage.Text.Contains(','))
            {
                MessageBox.Show("User input may not contain comma.", "Message", MessageBoxButtons.OK);
                return;
            }
            int index = listViewLines.SelectedIndices[0];
            DBClass.updateReceiptLine(listViewLines.SelectedItems[0].Text, txtMessage.Text.Trim());
            LoadLines();
            listViewLines.Items[index].Selected = true;
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
