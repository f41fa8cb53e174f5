using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// The reasons (tblREASON) a void or refund line can carry in tblTX.REASON.
    /// </summary>
    public partial class FormReasonSetup : Form
    {
        public FormReasonSetup()
        {
            InitializeComponent();
        }

        private void FormReasonSetup_Load(object sender, EventArgs e)
        {
            LoadReasons();
        }

        private void LoadReasons()
        {
            foundRows = DBClass.GetDataRows("SELECT REASON FROM tblREASON ORDER BY REASON");
            listBoxReason.Items.Clear();
            for (int i = 0; i < foundRows.Length; i++)
            {
                listBoxReason.Items.Add(foundRows[i]["REASON"].ToString());
            }
        }

        private void btnAdd_Click(object sender, EventArgs e)
        {
            string reason = txtReason.Text.Trim().ToUpper();
            if (reason.Length == 0)
            {
                return;
            }
            if (listBoxReason.Items.Contains(reason))
            {
                MessageBox.Show("Reason already exists.", "Reason", MessageBoxButtons.OK);
                return;
            }
            if (DBClass.UpdateData("INSERT INTO tblREASON (REASON) VALUES (@reason)", new SqlParameter("@reason", reason)))
            {
                txtReason.Clear();
                LoadReasons();
            }
            else
            {
                MessageBox.Show("Failed to add reason.", "Reason", MessageBoxButtons.OK);
            }
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            if (listBoxReason.SelectedIndex < 0)
            {
                MessageBox.Show("Please select reason.", "Reason", MessageBoxButtons.OK);
                return;
            }
            if (DBClass.UpdateData("DELETE FROM tblREASON WHERE REASON = @reason", new SqlParameter("@reason", listBoxReason.SelectedItem.ToString())))
            {
                LoadReasons();
            }
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
