using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Scratch (lottery) ticket inventory: the items of the SCRATCH department, where COUNT is the
    /// tickets not yet sold and CASECOUNT the tickets received, as ClassOposPrinter.PrintScratchReport
    /// reads them. A pack holds 300 dollars of tickets. Activating a pack needs a whole pack left
    /// and writes a tblACTIVATION row (counted by the shift and day reports). Receiving packs is
    /// for managers only.
    /// </summary>
    public partial class FormScratch : Form
    {
        private bool isManager;
        private string USER_ID;

        public FormScratch(bool isManager, string userId = null)
        {
            this.isManager = isManager;
            this.USER_ID = userId;
            InitializeComponent();
        }

        private void FormScratch_Load(object sender, EventArgs e)
        {
            btnReceive.Enabled = isManager;
            dateTimePickerWeek.Value = DateTime.Today.AddDays(-6);
            LoadItems();
        }

        private void LoadItems()
        {
            scratchDpmtNum = DBClass.getDPMTNUM("SCRATCH");
            foundRows = DBClass.GetDataRows("SELECT NAME, PRICE, BARCODE, COUNT, CASECOUNT FROM tblITEM WHERE DPMTNUM = @dpmtNum ORDER BY PRICE DESC, NAME",
                new SqlParameter("@dpmtNum", scratchDpmtNum.ToString()));
            listViewScratch.Items.Clear();
            for (int i = 0; i < foundRows.Length; i++)
            {
                ListViewItem item = new ListViewItem(foundRows[i]["NAME"].ToString());
                item.SubItems.Add(Convert.ToDecimal(foundRows[i]["PRICE"]).ToString("F2"));
                item.SubItems.Add(foundRows[i]["BARCODE"].ToString());
                item.SubItems.Add(foundRows[i]["COUNT"].ToString());
                item.SubItems.Add(foundRows[i]["CASECOUNT"].ToString());
                listViewScratch.Items.Add(item);
            }
        }

        /// <summary>
        /// Tickets in one pack of the selected game: 300 / price (a 5.00 ticket gives 60).
        /// </summary>
        private int TicketsPerPack(DataRow row)
        {
            return (int)(300 / Convert.ToDecimal(row["PRICE"]));
        }

        private DataRow SelectedRow()
        {
            if (listViewScratch.SelectedIndices.Count != 1)
            {
                MessageBox.Show("Please select scratch ticket.", "Scratch", MessageBoxButtons.OK);
                return null;
            }
            return foundRows[listViewScratch.SelectedIndices[0]];
        }

        private void btnActivate_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            DataRow row = SelectedRow();
            if (row == null)
            {
                return;
            }
            int tickets = TicketsPerPack(row);
            if (!DBClass.HasScratchInventory(scratchDpmtNum, row["NAME"].ToString(), row["BARCODE"].ToString(), tickets))
            {
                MessageBox.Show("No pack left in inventory.", "Scratch", MessageBoxButtons.OK);
                return;
            }
            if (DBClass.UpdateData("INSERT INTO tblACTIVATION (NAME, TIME) VALUES (@name, @time)",
                new SqlParameter("@name", row["NAME"].ToString()), new SqlParameter("@time", DateTime.Now.ToString("G"))))
            {
                FormSignOff.WriteLogFile("Scratch pack activated: " + row["NAME"] + " by " + (USER_ID ?? "back office"));
                LoadItems();
                MessageBox.Show("Pack activated.", "Scratch", MessageBoxButtons.OK);
            }
            else
            {
                MessageBox.Show("Failed to activate.", "Scratch", MessageBoxButtons.OK);
            }
        }

        private void btnReceive_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            DataRow row = SelectedRow();
            if (row == null)
            {
                return;
            }
            FormNumberPad pad = new FormNumberPad(8);
            pad.ShowDialog();
            string value = pad.GetValue();
            pad.Dispose();
            int packs;
            if (!int.TryParse(value, out packs) || packs <= 0)
            {
                return;
            }
            int tickets = packs * TicketsPerPack(row);
            if (DBClass.UpdateData("UPDATE tblITEM SET COUNT = COUNT + @tickets, CASECOUNT = CASECOUNT + @tickets WHERE DPMTNUM = @dpmtNum AND NAME = @name AND BARCODE = @barCode",
                new SqlParameter("@tickets", tickets.ToString()), new SqlParameter("@dpmtNum", scratchDpmtNum.ToString()),
                new SqlParameter("@name", row["NAME"].ToString()), new SqlParameter("@barCode", row["BARCODE"].ToString())))
            {
                FormSignOff.WriteLogFile("Scratch packs received: " + packs + " x " + row["NAME"] + " by " + (USER_ID ?? "back office"));
                LoadItems();
            }
            else
            {
                MessageBox.Show("Failed to update.", "Scratch", MessageBoxButtons.OK);
            }
        }

        private void btnReport_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            ClassOposPrinter.PrintScratchReport();
        }

        private void btnWeekly_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            DateTime start = dateTimePickerWeek.Value.Date;
            ClassOposPrinter.PrintWeeklyActivation(start.ToShortDateString(), start.AddDays(7).ToShortDateString());
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            this.Close();
        }
    }
}
