/*
 * Starts the back office: on load it reads the database user and connection string from files
 * under C:\GALNOTIA\Data, checks the connection, and if it opens, loads company name, address and
 * license count from config and initializes the printer. When no server file exists, GetDbLocation
 * asks SetDbLocation to prompt for a station and try two connection strings, then saves the one
 * that worked so later starts skip the prompt. Program.DB_LOCATION is the shared state: it must be
 * set before any CheckConnection call. Apart from Close, every menu handler opens one form modally
 * and disposes it once the dialog returns.
 */
using System;
using System.Reflection.Emit;
using System.Windows.Forms;
using System.IO;
using VELMERIX;
using GALNOTIA;
using MiviTia_Installer;

namespace VELMERIX
{
    public partial class FormStart : Form
    {
        public FormStart()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Takes only the first line of the user file as RXPPM.USER, or "cxp" when the file is
        /// absent; an empty file makes ReadLine return null, and a read error is swallowed, leaving
        /// USER as it was.
        /// </summary>
        private void GetDbUser()
        {
            StreamReader reader = null;
            if (File.Exists("C:\\GALNOTIA\\Data\\CXP-USER.dat"))
                try
                {
                    reader = new StreamReader("C:\\GALNOTIA\\Data\\CXP-USER.dat");
                    RXPPM.USER = reader.ReadLine();
                    if (reader != null) reader.Close();
                }
                catch
                {
                }
            else
                RXPPM.USER = "cxp";
        }

        /// <summary>
        /// An existing server file is trusted as a full connection string and is not tested here;
        /// FormStart_Load tests it. Without the file, the user is prompted, and only a string that
        /// actually connected gets written back.
        /// </summary>
        private void GetDbLocation()
        {
            StreamReader reader = null;
            StreamWriter writer = null;

            if (File.Exists("C:\\GALNOTIA\\Data\\CXP-SERVER.dat"))
                try
                {
                    reader = new StreamReader("C:\\GALNOTIA\\Data\\CXP-SERVER.dat");
                    Program.DB_LOCATION = reader.ReadLine();
                    if (reader != null) reader.Close();
                }
                catch
                {
                }
            else
                if (SetDbLocation(true, null))
                {
                    try
                    {
                        // Passing false overwrites the file instead of appending, so it always
                        // holds a single line for the next GetDbLocation to read.
                        writer = new StreamWriter("C:\\GALNOTIA\\Data\\CXP-SERVER.dat", false);
                        writer.WriteLine(Program.DB_LOCATION);
                        if (writer != null) writer.Close();
                    }
                    catch
                    {
                    }
                }
        }

        /// <summary>
        /// Public and static so other code can pass a value directly with showMessage false.
        /// Returns true only if one candidate connects; on success DB_LOCATION keeps the string
        /// that worked, on failure it is reset to "".
        /// </summary>
        public static Boolean SetDbLocation(Boolean showMessage, string userInput)
        {
            Boolean flag = false;
            string value = null;
            string dbstring = null;
            string dbstring_website = null;
            if (showMessage)
            {
                FormKeyboard svf = new FormKeyboard("Enter DB station location.", 20);
                svf.ShowDialog();
                // The typed text is read after ShowDialog returns and before Dispose releases the
                // dialog.
                value = svf.GetValue();
                svf.Dispose();
            }
            else
                value = userInput;

            // The typed value is used twice: as a machine name with the SQLEXPRESS instance on
            // that host, and as a database name on the hosted server. Example: "STORE1" gives
            // Server=STORE1\SQLEXPRESS;database=galnotia first, then database=STORE1 on the hosted
            // server.
            dbstring = "Server=" + value + "\\SQLEXPRESS;database=galnotia";
            dbstring_website = "Server=pos-host.example;database=" + value;

            try
            {
                // CheckConnection takes no argument, so each candidate is tested by assigning it
                // to Program.DB_LOCATION first; the local SQLEXPRESS instance is tried before the
                // hosted server.
                Program.DB_LOCATION = dbstring;
                if (DBClass.CheckConnection())
                    flag = true;
                else
                {
                    Program.DB_LOCATION = dbstring_website;
                    if (DBClass.CheckConnection())
                    {
                        flag = true;
                    }
                }
            }
            catch
            {

            }

            // Reached with flag false when both candidates fail or either check throws; clearing
            // it keeps a failed candidate from being left as the live connection string.
            if (!flag)
                Program.DB_LOCATION = "";
            return flag;
        }

        /// <summary>
        /// Order matters: POS and user are set before the location is read, and the location must
        /// be set before CheckConnection. Convert.ToInt32 throws FormatException if
        /// NUMBER_OF_LICENSES holds non-numeric text.
        /// </summary>
        private void FormStart_Load(object sender, EventArgs e)
        {
            RXPPM.POS = "cxp";
            GetDbUser();
            GetDbLocation();
            ClassSound.Initialize();

            if (DBClass.CheckConnection())
            {
                RXPPM.LICENSED_ENTITY = DBClass.getConfig("COMPANY_NAME");
                RXPPM.STREET_ADDRESS = DBClass.getConfig("ADDRESS");
                RXPPM.NUM_LICENSE = Convert.ToInt32(DBClass.getConfig("NUMBER_OF_LICENSES"));
                // The printer that Item > Inventory and Scratch print to, as the POS's start opens it.
                ClassOposPrinter.Initialize();
            }
            else
                MessageBox.Show("Cannot establish database connection.", "Back Office", MessageBoxButtons.OK);
        }

        /// <summary>
        /// Department &gt; Sales &gt; Periodic; shares its wording with Item &gt; Sales &gt;
        /// Periodic, which opens FormItemPeriodic instead.
        /// </summary>
        private void periodicToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormDpmtPeriodic formDPT = new FormDpmtPeriodic();
            formDPT.ShowDialog();
            formDPT.Dispose();
        }

        private void modifyToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormDpmt formDPT = new FormDpmt();
            formDPT.ShowDialog();
            formDPT.Dispose();
        }

        private void modifyToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            FormItem formItem = new FormItem();
            formItem.ShowDialog();
            formItem.Dispose();
        }

        private void inventoryToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormInventory formInventory = new FormInventory();
            formInventory.ShowDialog();
            formInventory.Dispose();
        }

        private void itemCheckToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormItemCheck formItemCheck = new FormItemCheck();
            formItemCheck.ShowDialog();
            formItemCheck.Dispose();
        }

        private void closeToolStripMenuItem_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void periodicToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            FormItemPeriodic formItemPeriod = new FormItemPeriodic();
            formItemPeriod.ShowDialog();
            formItemPeriod.Dispose();
        }

        private void priceManagerToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormPriceManager formPriceManager = new FormPriceManager();
            formPriceManager.ShowDialog();
            formPriceManager.Dispose();
        }

        private void environmentToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormEnvironment formEnvironment = new FormEnvironment();
            formEnvironment.ShowDialog();
            formEnvironment.Dispose();
        }

        private void fuelReportToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Reports > Fuel Report opens the tank monitor form.
            FormTankMonitor formFuelReport = new FormTankMonitor();
            formFuelReport.ShowDialog();
            formFuelReport.Dispose();
        }

        private void scratchToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // The only form here built with an argument.
            FormScratch formScratch = new FormScratch(true);
            formScratch.ShowDialog();
            formScratch.Dispose();
        }

        private void priceMakerToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // ClassSound was initialized in FormStart_Load, so this call depends on the load
            // having run.
            ClassSound.PlayDefault();
            FormPriceMaker formPriceMaker = new FormPriceMaker();
            formPriceMaker.ShowDialog();
            formPriceMaker.Dispose();
        }

        private void expenseToolStripMenuItem2_Click(object sender, EventArgs e)
        {
            FormExpense formExpense = new FormExpense();
            formExpense.ShowDialog();
            formExpense.Dispose();
        }

        private void payrollToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            FormPayroll formPayroll = new FormPayroll();
            formPayroll.ShowDialog();
            formPayroll.Dispose();
        }

        private void paidInToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            FormReportsPaidIn formPaidI = new FormReportsPaidIn();
            formPaidI.ShowDialog();
            formPaidI.Dispose();
        }

        private void paidOutToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            FormReportsPaidOut formPaidO = new FormReportsPaidOut();
            formPaidO.ShowDialog();
            formPaidO.Dispose();
        }

        private void monthlyToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Reports > Financial Report > Statement > Monthly opens the income chart; Quarterly
            // below opens its quarterly counterpart.
            FormChartIncome formMonthly = new FormChartIncome();
            formMonthly.ShowDialog();
            formMonthly.Dispose();
        }

        private void quarterlyToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormChartQuarterlyIncome formQuarterly = new FormChartQuarterlyIncome();
            formQuarterly.ShowDialog();
            formQuarterly.Dispose();
        }

        private void voidToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormReportsVoidReturn formVoid = new FormReportsVoidReturn();
            formVoid.ShowDialog();
            formVoid.Dispose();
        }

        private void monthToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Reports > Financial Report > Sales > Month opens the sales-by-day chart, while Week
            // opens a report form rather than a chart.
            FormChartSalesByDay formSales = new FormChartSalesByDay();
            formSales.ShowDialog();
            formSales.Dispose();
        }

        private void weekToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormReportWeeklySales formWeek = new FormReportWeeklySales();
            formWeek.ShowDialog();
            formWeek.Dispose();
        }

        private void hourToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormChartSalesByHour formHour = new FormChartSalesByHour();
            formHour.ShowDialog();
            formHour.Dispose();
        }

        private void departmentToolStripMenuItem1_Click(object sender, EventArgs e)
        {
            FormReportSaleByDepartment formReportDepartment = new FormReportSaleByDepartment();
            formReportDepartment.ShowDialog();
            formReportDepartment.Dispose();
        }

        private void paytypeToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormReportPayment formReportPayment = new FormReportPayment();
            formReportPayment.ShowDialog();
            formReportPayment.Dispose();
        }

        private void shiftToolStripMenuItem_Click(object sender, EventArgs e)
        {
            FormReportShift formShift = new FormReportShift();
            formShift.ShowDialog();
            formShift.Dispose();

        }

        private void ckeckReportToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Reports > Ckeck Report; the menu text keeps this spelling.
            FormReportCheck formCheckReport = new FormReportCheck();
            formCheckReport.ShowDialog();
            formCheckReport.Dispose();

        }
    }
}
