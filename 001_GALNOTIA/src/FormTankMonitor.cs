/*
 * Records tank, well and rectifier readings as one text line per entry in a per-year log file, and
 * shows the selected year's log in a read-only box. Loading the form fills the year list, and
 * selecting a year reads that year's file into the view. Choosing an entry type enables only that
 * type's two inputs. Add builds a formatted line, appends it to the selected year's file, reloads
 * the view and resets the inputs. Stick entries also carry a system figure from GetProjected,
 * which subtracts gallons sold from gallons received and looks up the nearest stick depth.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.IO;
using MiviTia_Installer;


namespace GALNOTIA
{
    public partial class FormTankMonitor : Form
    {
        /// <summary>
        /// Reader for the year log; LoadData assigns it on each load, and btnClose_Click closes it
        /// if it is still set.
        /// </summary>
        StreamReader Sr;
        /// <summary>
        /// Writer opened and closed once per saved entry in btnAdd_Click.
        /// </summary>
        StreamWriter Sw;

        /// <summary>
        /// Result of the sales query in GetProjected; these three fields are replaced on every
        /// call.
        /// </summary>
        DataSet dsName;
        DataTable dtName;
        DataRow[] foundName;

        public FormTankMonitor()
        {
            InitializeComponent();
        }

        /// <summary>
        /// If the current year is Y, the list runs from Y down to Y-9, newest first.
        /// </summary>
        private void FormTankMonitor_Load(object sender, EventArgs e)
        {
            DisableInput();
            //Year List
            for (int i = 0; i < 10; i++)
                cBoxYear.Items.Add(DateTime.Now.Year - i);
            // Setting the index raises cBoxYear_SelectedIndexChanged, so the current year's log
            // appears as soon as the form opens.
            cBoxYear.SelectedIndex = 0;
        }

        /// <summary>
        /// Clears and disables the six type-specific inputs and resets pass/fail to its first item,
        /// PASS. The memo box is neither cleared nor disabled, so its text carries over to the next
        /// entry.
        /// </summary>
        private void DisableInput()
        {
            txtReading.Clear();
            txtReading.Enabled = false;
            txtWater.Clear();
            txtWater.Enabled = false;
            cBoxPass.SelectedIndex = 0;
            cBoxPass.Enabled = false;
            txtDepth.Clear();
            txtDepth.Enabled = false;
            txtVoltage.Clear();
            txtVoltage.Enabled = false;
            txtAmps.Clear();
            txtAmps.Enabled = false;
        }

        /// <summary>
        /// Only the file for exactly twelve years before the current year is deleted, e.g.
        /// Y-12_TANK.log in year Y; any error while deleting is ignored so the form still closes.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            //Delete 12 year-old data
            try
            {
                if (File.Exists("c:\\GALNOTIA\\Data\\Log\\" + (DateTime.Now.Year - 12).ToString() + "_TANK.log"))
                    File.Delete("c:\\GALNOTIA\\Data\\Log\\" + (DateTime.Now.Year - 12).ToString() + "_TANK.log");
            }
            catch
            {
            }
            try
            {
                if (Sr != null)
                    Sr.Close();
            }
            catch
            {
                Sr.Close();
            }
            this.Close();
        }

        /// <summary>
        /// All inputs are reset first, then the matching pair is enabled by substring of the item
        /// text: STICK_* gets reading and water, WELL_* gets pass/fail and depth, RECTIFIER gets
        /// voltage and amps.
        /// </summary>
        private void cBoxType_SelectedIndexChanged(object sender, EventArgs e)
        {
            DisableInput();
            if (cBoxType.Text.Contains("STICK"))
            {
                //Reading
                txtReading.Enabled = true;
                //Water In Tank
                txtWater.Enabled = true;
            }
            else if (cBoxType.Text.Contains("WELL"))
            {
                //Pass or Failed
                cBoxPass.Enabled = true;
                //Water Depth
                txtDepth.Enabled = true;
            }
            else if (cBoxType.Text.Contains("RECTIFIER"))
            {
                //Volt
                txtVoltage.Enabled = true;
                //Amps
                txtAmps.Enabled = true;
            }
        }

        /// <summary>
        /// Any year change, including the one made during Load, reloads the view from that year's
        /// file.
        /// </summary>
        private void cBoxYear_SelectedIndexChanged(object sender, EventArgs e)
        {
            LoadData();
        }

        /// <summary>
        /// FuelType is the grade name matched in tblFUEL, and its first letter builds the sales
        /// pattern; TankType picks the GALLON_A or GALLON_B column of tblSTICK. The result is the
        /// nearest stick depth plus projected gallons, padded to 15 characters for the log columns.
        /// </summary>
        private string GetProjected(string FuelType, string TankType)
        {
            string Sql = null;
            decimal StartingAmount; //Starting Amount
            decimal SalesAmount = 0; //Sales Amount
            byte DPMTNUM; //Department Number
            string Stick;
            decimal ProjGallon; //Projected Gallon
            string FuelKey;
            int Position = 0;

            // The department number restricts the sales query to fuel items.
            DPMTNUM = DBClass.getDPMTNUM("FUEL");

            // The pattern is '%' plus the grade's first letter, so LIKE matches item names ending
            // in that letter, e.g. "Unleaded" gives "%U".
            FuelKey = "%" + FuelType.First();

            //Latest starting amount
            Sql = "SELECT SUM(GALLON) FROM tblFUEL WHERE GRADE = '" + FuelType + "' AND DATE >= '2012-10-16' AND DATE < '" + DateTime.Now + "'";
            // Total gallons received for this grade from a fixed start date up to now.
            StartingAmount = DBClass.GetAmountD(Sql);

            //Sales amount
            Sql = "SELECT ITEMNAME FROM tblTX WHERE DPMTNUM = " + DPMTNUM +
                    " AND ITEMNAME LIKE '" + FuelKey + "' AND GTXTIME >= '2012-10-16' AND GTXTIME < '" + DateTime.Now + "'";
            dsName = new DataSet();
            dtName = new DataTable();
            dsName = DBClass.GetDataSet(Sql);
            dtName = dsName.Tables[0];
            foundName = dtName.Select();
            for (int u = 0; u < foundName.Length; u++)
            {
                Position = foundName[u]["ITEMNAME"].ToString().IndexOf("@");
                if (Position > 0)
                {
                    SalesAmount = SalesAmount + Convert.ToDecimal(foundName[u]["ITEMNAME"].ToString().Substring(0, Position));
                }
            }

            // Gallons received minus gallons sold, e.g. 5000 - 1850 = 3150.
            ProjGallon = StartingAmount - SalesAmount; //Projected Gallon in the Tank

            // Picks the tblSTICK row whose gallon figure for this tank is closest to the
            // projection and returns its inch value; callers pass A only for Unleaded and B for
            // the other grades.
            if (TankType == "A")
                Sql = "SELECT TOP(1) INCH FROM tblSTICK ORDER BY ABS(GALLON_A - " + ProjGallon.ToString() + ")";
            else
                Sql = "SELECT TOP(1) INCH FROM tblSTICK ORDER BY ABS(GALLON_B - " + ProjGallon.ToString() + ")";
            Stick = DBClass.GetDataValue(Sql);

            // Adds an inch mark and the gallons rounded to whole numbers, e.g. "42" with 3150.4
            // gives 42"(3150G), and PadLeft right-aligns it to 15 characters.
            Stick = Stick + "\"(" + ProjGallon.ToString("F0") + "G), ";
            return Stick.PadLeft(15);
        }

        /// <summary>
        /// Nothing happens unless a type is selected. The type is told apart by the last character
        /// of its item text: U, M, P or D for sticks, 1 to 6 for wells, and R for RECTIFIER. Each
        /// line starts with today's short date and two spaces.
        /// </summary>
        private void btnAdd_Click(object sender, EventArgs e)
        {
            char TankType;
            string Description = null;
            string StickP;
            byte DPMTNUM;

            if (cBoxType.SelectedIndex > -1)
            {
                TankType = cBoxType.Text.Last();
                DateTime thisDay = DateTime.Today;
                Description = thisDay.ToShortDateString() + "  ";

                DPMTNUM = DBClass.getDPMTNUM("FUEL");

                switch (TankType)
                {
                    case 'U':
                        // The reading with an inch mark and ", " is padded to 6 characters to keep
                        // columns aligned, e.g. "42" gives 5 characters and one leading space.
                        Description = Description + "STICK_U: " + (txtReading.Text + "\", ").PadLeft(6);
                        // Unleaded is the only grade measured against column A; the other three
                        // stick cases pass B.
                        StickP = GetProjected("Unleaded", "A");
                        Description = Description + "System: " + StickP;
                        Description = Description + "Water: " + txtWater.Text + "\", ";
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case 'M':
                        Description = Description + "STICK_M: " + (txtReading.Text + "\", ").PadLeft(6);
                        StickP = GetProjected("MidGrade", "B");
                        Description = Description + "System: " + StickP;
                        Description = Description + "Water: " + txtWater.Text + "\", ";
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case 'P':
                        Description = Description + "STICK_P: " + (txtReading.Text + "\", ").PadLeft(6);
                        StickP = GetProjected("Premium", "B");
                        Description = Description + "System: " + StickP;
                        Description = Description + "Water: " + txtWater.Text + "\", ";
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case 'D':
                        Description = Description + "STICK_D: " + (txtReading.Text + "\", ").PadLeft(6);
                        StickP = GetProjected("Diesel", "B");
                        Description = Description + "System: " + StickP;
                        Description = Description + "Water: " + txtWater.Text + "\", ";
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case '1':
                        // PASS and FAIL are both four characters, so PadLeft(5) gives each one
                        // leading space.
                        Description = Description + "WELL_1: " + cBoxPass.Text.PadLeft(5) + ", ";
                        // The depth carries a foot mark and is padded to 6 characters like the
                        // stick reading.
                        Description = Description + "Ground to Water: " + (txtDepth.Text + "', ").PadLeft(6);
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case '2':
                        Description = Description + "WELL_2: " + cBoxPass.Text.PadLeft(5) + ", ";
                        Description = Description + "Ground to Water: " + (txtDepth.Text + "', ").PadLeft(6);
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case '3':
                        Description = Description + "WELL_3: " + cBoxPass.Text.PadLeft(5) + ", ";
                        Description = Description + "Ground to Water: " + (txtDepth.Text + "', ").PadLeft(6);
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case '4':
                        Description = Description + "WELL_4: " + cBoxPass.Text.PadLeft(5) + ", ";
                        Description = Description + "Ground to Water: " + (txtDepth.Text + "', ").PadLeft(6);
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case '5':
                        Description = Description + "WELL_5: " + cBoxPass.Text.PadLeft(5) + ", ";
                        Description = Description + "Ground to Water: " + (txtDepth.Text + "', ").PadLeft(6);
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case '6':
                        Description = Description + "WELL_6: " + cBoxPass.Text.PadLeft(5) + ", ";
                        Description = Description + "Ground to Water: " + (txtDepth.Text + "', ").PadLeft(6);
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                    case 'R':
                        // Rectifier values are written without padding, as voltage with V and amps
                        // with A.
                        Description = Description + "RECTIFIER: " + txtVoltage.Text + "V, " + txtAmps.Text + "A, ";
                        Description = Description + "Memo: " + txtMemo.Text;
                        break;
                }

                try
                {
                    // Opened in append mode, so the file is created on first use. The line goes to
                    // the selected year's file. A write failure shows a message and keeps the
                    // inputs.
                    Sw = new StreamWriter("c:\\GALNOTIA\\Data\\Log\\" + cBoxYear.Text + "_TANK.log", true);
                    // The date prefix is always today's date, while the file is chosen by the year
                    // box, so an entry can land in an earlier year's file.
                    Sw.WriteLine(Description);
                    Sw.Close();
                }
                catch
                {
                    if (Sw != null)
                        Sw.Close();
                    MessageBox.Show("Could not save the entry.", "Tank Monitor", MessageBoxButtons.OK);
                    return;
                }
                // Only after a successful write is the view reloaded so the new line shows, the
                // inputs reset and focus returned to the type box; the memo text is kept.
                LoadData();
                DisableInput();
                cBoxType.Select();
            }
        }

        /// <summary>
        /// The view is cleared before reading, so a missing or unreadable file leaves it empty, and
        /// the error is swallowed.
        /// </summary>
        private void LoadData()
        {
            rtxBox.Clear();
            string Str = null;

            try
            {
                Sr = new StreamReader("c:\\GALNOTIA\\Data\\Log\\" + cBoxYear.Text + "_TANK.log");
                Str = Sr.ReadToEnd();
                rtxBox.Text = Str;
                Sr.Close();
            }
            catch
            {
                if (Sr != null)
                    Sr.Close();
            }
        }

        /// <summary>
        /// Prints the same year file that LoadData shows, and asks for a year when none is
        /// selected.
        /// </summary>
        private void btnPrint_Click(object sender, EventArgs e)
        {
            if (cBoxYear.SelectedIndex > -1)
                ClassReportPrinter.PrintFile("c:\\GALNOTIA\\Data\\Log\\" + cBoxYear.Text + "_TANK.log", false, 8.25f);
            else
                MessageBox.Show("Select year.", "Print Tank Report", MessageBoxButtons.OK);
        }

        /// <summary>
        /// Each input handler opens a modal number pad, waits for it to close, copies its value
        /// into the box and then disposes it. Sticks and depth pass 8, while voltage and amps pass
        /// 7.
        /// </summary>
        private void txtReading_Click(object sender, EventArgs e)
        {
            FormNumberPad fNumberPad = new FormNumberPad(8);
            fNumberPad.ShowDialog();
            txtReading.Text = fNumberPad.GetInputValue();
            fNumberPad.Dispose();
        }

        private void txtWater_Click(object sender, EventArgs e)
        {
            FormNumberPad fNumberPad = new FormNumberPad(8);
            fNumberPad.ShowDialog();
            txtWater.Text = fNumberPad.GetInputValue();
            fNumberPad.Dispose();
        }

        private void txtDepth_Click(object sender, EventArgs e)
        {
            FormNumberPad fNumberPad = new FormNumberPad(8);
            fNumberPad.ShowDialog();
            txtDepth.Text = fNumberPad.GetInputValue();
            fNumberPad.Dispose();
        }

        private void txtVoltage_Click(object sender, EventArgs e)
        {
            FormNumberPad fNumberPad = new FormNumberPad(7);
            fNumberPad.ShowDialog();
            txtVoltage.Text = fNumberPad.GetInputValue();
            fNumberPad.Dispose();
        }

        private void txtAmps_Click(object sender, EventArgs e)
        {
            FormNumberPad fNumberPad = new FormNumberPad(7);
            fNumberPad.ShowDialog();
            txtAmps.Text = fNumberPad.GetInputValue();
            fNumberPad.Dispose();
        }

        /// <summary>
        /// The limit of 30 passed to the keyboard matches txtMemo.MaxLength. The memo is always the
        /// last field of a log line.
        /// </summary>
        private void txtMemo_Click(object sender, EventArgs e)
        {
            FormKeyboard fKeyboard = new FormKeyboard("Enter memo.", 30);
            fKeyboard.ShowDialog();
            txtMemo.Text = fKeyboard.GetValue();
            fKeyboard.Dispose();
        }
    }
}
