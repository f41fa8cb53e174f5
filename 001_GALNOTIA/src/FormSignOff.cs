/*
 * This is the borderless, full-screen start screen of the station. On load it reads the database
 * user and connection string from files under C:\GALNOTIA\Data, and repeats the prompt to reset
 * the location until a connection succeeds or the user quits. It then makes sure a working manager
 * exists and checks whether this machine is registered, offering a restore or product-key
 * registration if it is not. Only a registered station gets printer, drawer and display
 * initialized, the five POS buttons enabled and, if configured, the ClassPPC services started.
 * Each button opens FormNumberPad in a numeric mode, and mode 4 results are checked with
 * GetIsManager before closing, minimizing or opening the manager screen.
 */
using System;
using System.Windows.Forms;
using System.IO;
using MiviTia_Installer;

namespace GALNOTIA
{
    public partial class FormSignOff : Form
    {
        /// <summary>
        /// Decides whether devices are initialized and buttons enabled at the end of loading. It is
        /// set from the database check, the restore path, or FormStation.GetRegistered.
        /// </summary>
        private bool Registered = false;
        /// <summary>
        /// Reassigned on each pass of the connection loop in FormSignOff_Load; only a true value
        /// lets loading continue.
        /// </summary>
        private static bool hasConnection;
        private AboutBoxStart abs;
        /// <summary>
        /// Reused for SQL text, first the manager count and then the insert statements.
        /// </summary>
        private String myString;
        /// <summary>
        /// Fuel amount reported for the shift; the shift report prints it next to fuel sales.
        /// </summary>
        public static decimal FUEL_INPUT;

        public FormSignOff()
        {
            // Initialize form
            InitializeComponent();
            // The designer already sets a borderless style; this reasserts it after
            // InitializeComponent so any later designer change is overridden.
            FormBorderStyle = FormBorderStyle.None;
        }

        // Get DB user info
        private void GetDbUser()
        {
            // Takes the first line of CXP-USER.dat as RXPPM.USER, and falls back to "cxp" only
            // when the file is absent. An empty file makes ReadLine return null. If opening or
            // reading throws, USER keeps whatever value it had and the reader is left to be
            // collected.
            StreamReader readFile = null;

            if (File.Exists("C:\\GALNOTIA\\Data\\CXP-USER.dat"))
            {
                try
                {
                    readFile = new StreamReader("C:\\GALNOTIA\\Data\\CXP-USER.dat");
                    RXPPM.USER = readFile.ReadLine();
                    if (readFile != null) readFile.Close();
                }
                catch
                {
                }
            }
            else
            {
                RXPPM.USER = "cxp";
            }
        }

        // Get DB location
        private void GetDbLocation()
        {
            // Takes the first line of CXP-SERVER.dat as Program.DB_LOCATION. If the file is
            // absent, it asks the user through SetDbLocation and saves the working connection
            // string, so the next start reads it without a prompt. If SetDbLocation fails, nothing
            // is written and DB_LOCATION is left as the empty string.
            StreamReader readFile = null;
            StreamWriter writeFile = null;

            if (File.Exists("C:\\GALNOTIA\\Data\\CXP-SERVER.dat"))
            {
                // When CXP_SERVER.Dat is found
                try
                {
                    readFile = new StreamReader("C:\\GALNOTIA\\Data\\CXP-SERVER.dat");
                    Program.DB_LOCATION = readFile.ReadLine();
                    if (readFile != null) readFile.Close();
                }
                catch
                {
                }
            }
            else
            {
                // When CXP_SERVER.Dat is not found
                if (SetDbLocation(true, null))
                {
                    try
                    {
                        // false opens the file for overwrite, so the file ends up holding exactly
                        // one line: the accepted connection string.
                        writeFile = new StreamWriter("C:\\GALNOTIA\\Data\\CXP-SERVER.dat", false);
                        writeFile.WriteLine(Program.DB_LOCATION);
                        if (writeFile != null) writeFile.Close();
                    }
                    catch
                    {
                    }
                }
            }
        }

        // Set DB location
        public static bool SetDbLocation(Boolean showMessage, string userInput)
        {
            // Builds two candidate connection strings from one input and tries them in order:
            // first a local SQLEXPRESS instance with database galnotia, then the remote demo
            // server with the input used as the database name. For input STATION1 the first
            // candidate is "Server=STATION1\SQLEXPRESS;database=galnotia". It returns true on the
            // first candidate that passes CheckConnection and leaves Program.DB_LOCATION set to
            // it. Any exception counts as not connected.
            bool isConnected = false;
            string userServer = null;
            string serverLocalConnection = null;
            string serverTrialConnection = null;

            if (showMessage)
            {
                // The typed value is read with GetValue after the modal dialog returns and before
                // the form is disposed.
                FormKeyboard form = new FormKeyboard("Enter DB station location.", 20);
                form.ShowDialog();
                userServer = form.GetValue();
                form.Dispose();
            }
            else
            {
                // A null userInput concatenates as empty text, giving
                // "Server=\SQLEXPRESS;database=galnotia" as the local candidate.
                userServer = userInput;
            }

            serverLocalConnection = "Server=" + userServer + "\\SQLEXPRESS;database=galnotia";
            serverTrialConnection = "Server=pos-demo.example;database=" + userServer;

            try
            {
                // Check local connnection
                Program.DB_LOCATION = serverLocalConnection;
                if (DBClass.CheckConnection())
                {
                    isConnected = true;
                }
                else
                {
                    Program.DB_LOCATION = serverTrialConnection;
                    if (DBClass.CheckConnection())
                    {
                        isConnected = true;
                        // A station that reaches the demo "galnotia" database registers itself
                        // there straight away. Its machine name has quotes doubled so the SQL
                        // literal stays intact.
                        if (Program.DB_LOCATION.Contains("pos-demo.example;database=galnotia"))
                        {
                            string insertStation = "INSERT INTO tblSTATION VALUES('" + Environment.MachineName.Replace("'", "''") +
                                       "', '100010001', 'ppcpass')";
                            DBClass.InsertData(insertStation);
                        }
                    }
                }
            }
            catch
            {
            }

            // Is not connected clear connection variable
            if (!isConnected)
            {
                // Cleared to the empty string rather than left at the last failed candidate, so
                // GetDbLocation cannot persist a failed string and later Contains calls get a
                // non-null value.
                Program.DB_LOCATION = "";
            }

            return isConnected;
        }

        // Load form
        private void FormSignOff_Load(Object sender, EventArgs e)
        {
            // Set POS type
            RXPPM.POS = "cxp";

            // Each pass re-reads the user and location files. Deleting CXP-SERVER.dat at the end
            // of a failed pass sends the next pass through the SetDbLocation prompt. If the delete
            // fails, the same stored string is read again and the same question repeats.
            while (true)
            {
                // The form stays disabled for the whole load. It is re-enabled only when the
                // station ends up registered, or just before Close.
                Enabled = false;

                // Covers the primary screen (Mono keeps a maximized borderless window at its
                // designer size) and centres the button panel on it. On a 1920x1080 screen the
                // 441x230 panel goes to (739, 425).
                Bounds = Screen.PrimaryScreen.Bounds;
                panelMain.Location = new System.Drawing.Point((Screen.PrimaryScreen.Bounds.Width - panelMain.Width) / 2,
                                                               (Screen.PrimaryScreen.Bounds.Height - panelMain.Height) / 2);

                // Get database user & location
                GetDbUser();
                GetDbLocation();

                // Check database connection
                hasConnection = DBClass.CheckConnection();

                if (hasConnection)
                {
                    break;
                }

                // Not connected to database, offer to reset location
                DialogResult resetResult = MessageBox.Show("Invalid database location..."
                                                           + Environment.NewLine + "Do you want to reset database location now?"
                                                           + Environment.NewLine + Environment.NewLine + "Yes: to reset now."
                                                           + Environment.NewLine + "No: close application",
                                                           "Connection",
                                                           MessageBoxButtons.YesNo);
                if (!resetResult.Equals(DialogResult.Yes))
                {
                    // A disabled form is not closed under Mono.
                    Enabled = true;
                    Close();
                    return;
                }

                if (File.Exists("C:\\GALNOTIA\\Data\\CXP-SERVER.dat"))
                {
                    try
                    {
                        File.Delete("C:\\GALNOTIA\\Data\\CXP-SERVER.dat");
                    }
                    catch
                    {
                    }
                }
            }

            // Update sofware license information
            RXPPM.LICENSED_ENTITY = DBClass.getConfig("COMPANY_NAME");
            RXPPM.STREET_ADDRESS = DBClass.getConfig("ADDRESS");
            // A null config value converts to 0. Non-numeric text throws FormatException, which
            // nothing in this method catches.
            RXPPM.NUM_LICENSE = Convert.ToInt32(DBClass.getConfig("NUMBER_OF_LICENSES"));


            // Show about window
            abs = new AboutBoxStart();
            // The about box is owned by this form. Its static progress bar is stepped at each
            // milestone, and it is closed and disposed in both the registered and unregistered
            // branches.
            abs.Show(this);
            abs.Refresh();
            ClassSound.Initialize();

            // Check whether station is registered
            Registered = DBClass.IsStationRegistered(Environment.MachineName);
            AboutBoxStart.pBar.PerformStep();

            // No manager in DB
            myString = "SELECT COUNT(USERID) FROM tblEMPLOYEE WHERE POSITION = 'MANAGER' AND EMPSTATE = 'WORKING'";
            // When no employee is both MANAGER and WORKING, one manager row with USERID '1' is
            // inserted. FormEmployee opens only if that insert reports success, so the record can
            // be edited right away.
            if (DBClass.GetCounter(myString) == 0)
            {
                myString = "INSERT INTO tblEMPLOYEE VALUES('1', 'CHANGEONINSTALL', 'CHANGEONINSTALL', 'MANAGER', 'true', 'STREET', 'CITY', 'ST', '000000000', '1231231231', 'address@mail.com', 'SINGLE', 0, 0, 'YES', 8.00, NULL, NULL, 'WORKING', 'REMOVED')";
                if (DBClass.InsertData(myString))
                {
                    MessageBox.Show("New employee inserted."
                        + Environment.NewLine + "Name: CHANGEONINSTALL"
                        + Environment.NewLine + "Position: MANAGER"
                        + Environment.NewLine + "Change manager's information now.", "Employee", MessageBoxButtons.OK);

                    FormEmployee form = new FormEmployee();
                    form.ShowDialog();
                    form.Dispose();
                }
            }

            // Demo version connection
            if (Program.DB_LOCATION.Contains("pos-demo.example;database=galnotia"))
            {
                MessageBox.Show("Employee ID for trial version is 1.",
                                "Trial Version",
                                MessageBoxButtons.OK);

                myString = "INSERT INTO tblSTATION VALUES('" + Environment.MachineName.Replace("'", "''") + "', '100010001', 'ppcuserpass')";
                DBClass.InsertData(myString);

                Registered = DBClass.IsStationRegistered(Environment.MachineName);
            }
            else if (!Registered)
            {
                // Check system environment
                MessageBox.Show("Environment manager window will be loaded."
                                + Environment.NewLine + "Please set correct environment for use."
                                + Environment.NewLine + Environment.NewLine + "Store name and address must be correct."
                                + Environment.NewLine + "If system is using PAYwarePC: enable PAYwarePC, and set admin password."
                                + Environment.NewLine + "If system is NOT using PAYwarePC: disable PAYwarePC.",
                                "Register",
                                MessageBoxButtons.OK);

                // Registered is not re-read after this dialog, so it stays false and flow always
                // reaches the restore or register prompt below.
                FormEnvironment form = new FormEnvironment();
                form.ShowDialog();
                form.Dispose();
            }

            // The order here is devices first, then the form is enabled and the buttons are
            // switched on, then the ClassPPC setup runs.
            if (Registered)
            {
                // Initialize printer, drawer
                ClassOposPrinter.Initialize();
                ClassDrawer.Initialize();
                ClassDisplay.Initialize();
                AboutBoxStart.pBar.PerformStep();

                Enabled = true;

                // Enable POS buttons
                EnableButtons();

                // Set PAYwarePC server
                if (Convert.ToBoolean(DBClass.getConfig("ENABLE_PPC")))
                {
                    // Services are started only on the machine whose name appears in
                    // PAYWARE_END_POINT, but InitializeConnection runs on every station with
                    // ENABLE_PPC set. A return value of 0 from StartPPCServices is reported as a
                    // failure.
                    if (DBClass.getConfig("PAYWARE_END_POINT").Contains(Environment.MachineName))
                    {
                        if (ClassPPC.StartPPCServices() == 0)
                        {
                            MessageBox.Show("Failed to start PAYwarePC services.", "Start Services", MessageBoxButtons.OK);
                        }
                        AboutBoxStart.pBar.PerformStep();
                    }

                    ClassPPC.InitializeConnection();
                    AboutBoxStart.pBar.PerformStep();
                }

                abs.Close();
                abs.Dispose();
            }
            else
            {
                // Close about window
                abs.Close();
                abs.Dispose();

                DialogResult result = DialogResult.None;

                // Show restore options
                if (Program.DB_LOCATION.Contains(Environment.MachineName))
                {
                    result = MessageBox.Show("This station is not registered. Are you restoring system?"
                                             + Environment.NewLine + Environment.NewLine
                                             + "Yes: restore system with system backup file." + Environment.NewLine
                                             + "No: register this station with product key." + Environment.NewLine
                                             + "Cancel: cancel loading system.",
                                             "System Load",
                                             MessageBoxButtons.YesNoCancel);
                }
                else
                {
                    result = MessageBox.Show("This station is not registered. Register this station now?"
                                             + Environment.NewLine + Environment.NewLine
                                             + "OK: register this station with product key." + Environment.NewLine
                                             + "Cancel cancel loading system. ",
                                             "System Load",
                                             MessageBoxButtons.OKCancel);
                }

                // RestoreDB runs only if PerformImport returns true, because && short-circuits. If
                // either fails, or the station is still unregistered afterwards, the form stays
                // disabled with its POS buttons off.
                if (result.Equals(DialogResult.Yes))
                {
                    // Import company information and restore database
                    if (ClassUtility.PerformImport() && DBClass.RestoreDB())
                    {
                        Registered = DBClass.IsStationRegistered(Environment.MachineName);

                        if (Registered)
                        {
                            // Initialize printer, drawer, display
                            ClassOposPrinter.Initialize();
                            ClassDrawer.Initialize();
                            ClassDisplay.Initialize();

                            Enabled = true;

                            EnableButtons();

                            if (Convert.ToBoolean(DBClass.getConfig("ENABLE_PPC")))
                            {
                                if (DBClass.getConfig("PAYWARE_END_POINT").Contains(Environment.MachineName))
                                {
                                    if (ClassPPC.StartPPCServices() == 0)
                                    {
                                        MessageBox.Show("Failed to start PAYwarePC services.", "Start Services", MessageBoxButtons.OK);
                                    }
                                }

                                ClassPPC.InitializeConnection();
                            }
                        }
                    }
                }
                else if (result.Equals(DialogResult.No) || result.Equals(DialogResult.OK))
                {
                    bool hasValidPassword = false;

                    // If PPC is enabled
                    if (DBClass.getConfig("ENABLE_PPC").ToLower() == "true")
                    {
                        // If passwords are matching abort
                        if (ClassPPC.CheckAdminPassword())
                        {
                            hasValidPassword = true;
                        }
                        else
                        {
                            MessageBox.Show("PAWwarePC's Admin password in GALNOTIA's does not match."
                                        + Environment.NewLine
                                        + "Please verify and update PAYwarePC Server Station and Admin Password in GALNOTIA environment.",
                                        "PPC Admin Password",
                                        MessageBoxButtons.OK);

                            FormEnvironment environmentForm = new FormEnvironment();
                            environmentForm.ShowDialog();
                            environmentForm.Dispose();

                            if (ClassPPC.CheckAdminPassword())
                            {
                                hasValidPassword = true;
                            }
                            else
                            {
                                MessageBox.Show("Invalid password..." + Environment.NewLine + "Application is closing...",
                                        "PPC Admin Password",
                                        MessageBoxButtons.OK);
                                // A disabled form is not closed under Mono.
                                Enabled = true;
                                // hasValidPassword stays false here, so key entry is skipped after
                                // Close.
                                Close();
                            }
                        }
                    }
                    else
                    {
                        hasValidPassword = true;
                    }

                    if (hasValidPassword)
                    {
                        // Reset before the dialog, so only a true value from
                        // FormStation.GetRegistered enables the station.
                        Registered = false;

                        // Key enter for new installation
                        FormStation form = new FormStation();
                        form.ShowDialog();
                        Registered = form.GetRegistered();
                        form.Dispose();

                        if (Registered)
                        {
                            // Initialize printer, drawer, display
                            ClassOposPrinter.Initialize();
                            ClassDrawer.Initialize();
                            ClassDisplay.Initialize();

                            Enabled = true;

                            // Enable POS buttons
                            EnableButtons();

                            if (Convert.ToBoolean(DBClass.getConfig("ENABLE_PPC")))
                            {
                                if (DBClass.getConfig("PAYWARE_END_POINT").Contains(Environment.MachineName))
                                {
                                    if (ClassPPC.StartPPCServices() == 0)
                                    {
                                        MessageBox.Show("Failed to start PAYwarePC services.", "Start Services", MessageBoxButtons.OK);
                                    }
                                }

                                ClassPPC.InitializeConnection();
                            }
                        }
                    }
                }
                else
                {
                    // A disabled form is not closed under Mono.
                    Enabled = true;
                    Close();
                }
            }
        }

        // Enable POS buttons
        private void EnableButtons()
        {
            // These are the five buttons the designer starts disabled; Minimize and Close are
            // always enabled.
            btnManager.Enabled = true;
            btnReload.Enabled = true;
            btnShiftOpen.Enabled = true;
            btnSignOn.Enabled = true;
            btnTimeCard.Enabled = true;
        }

        // Close button click
        private void btnClose_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();

            // Mode 4 requests manager credentials. The pad is disposed in both branches, and
            // before Close on success.
            FormNumberPad pad = new FormNumberPad(4);
            pad.ShowDialog();

            if (pad.GetIsManager())
            {
                pad.Dispose();
                Close();
            }
            else
            {
                pad.Dispose();
                MessageBox.Show("Manager only.", "Shutdown", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        // Release POS devices on closing
        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            // Devices are released in the order display, drawer, printer. Any exception is
            // swallowed, and e.Cancel is never set, so closing always goes ahead.
            try
            {
                ClassDisplay.Dispose();
                ClassDrawer.Dispose();
                ClassOposPrinter.Dispose();

                Dispose(true);
                base.OnClosing(e);
            }
            catch { }
        }

        // Sign on button click
        private void btnSignOn_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();

            // Mode 1 is shown owned by this form; whatever the pad does with the entry happens
            // inside it.
            FormNumberPad pad = new FormNumberPad(1);
            pad.ShowDialog(this);
            pad.Dispose();
        }

        // Manager button click
        private void btnManager_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();

            FormNumberPad pad = new FormNumberPad(4);
            pad.ShowDialog();

            if (pad.GetIsManager())
            {
                // The same pad input is used twice, for the clocked-in check and as the argument
                // to FormManager, so the pad must not be disposed before these calls.
                if (DBClass.IsWorkingNow(pad.GetInputValue()))
                {
                    FormManager manager = new FormManager(pad.GetInputValue());
                    // Covers the screen under Mono too; its Resize centres the panel.
                    manager.Bounds = Screen.PrimaryScreen.Bounds;
                    manager.ShowDialog(this);
                    manager.Dispose();
                }
                else
                {
                    MessageBox.Show("Clock in first.", "Manager", MessageBoxButtons.OK, MessageBoxIcon.Error);
                }

            }
            else
            {
                MessageBox.Show("Manager only.", "Manager", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            pad.Dispose();
        }

        // Timecard button click
        private void btnTimeCard_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();

            // Mode 2 is shown owned by this form, and its result is not inspected here.
            FormNumberPad pad = new FormNumberPad(2);
            pad.ShowDialog(this);
            pad.Dispose();
        }

        // Open shift button click
        private void btnShiftOpen_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();

            // Mode 3 is shown owned by this form, and its result is not inspected here.
            FormNumberPad pad = new FormNumberPad(3);
            pad.ShowDialog(this);
            pad.Dispose();
        }

        // Minimize button click
        private void btnMinimize_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();

            FormNumberPad pad = new FormNumberPad(4);
            pad.ShowDialog(this);

            if (pad.GetIsManager())
            {
                // Only a manager entry minimizes the window; the pad is disposed after either
                // outcome.
                WindowState = FormWindowState.Minimized;
            }
            else
            {
                MessageBox.Show("Manager only.", "Minimize", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            pad.Dispose();
        }

        // Reload button click
        private void btnReload_Click(object sender, EventArgs e)
        {
            // All three devices are disposed before any is reinitialized. Initialization runs in
            // the order display, printer, drawer, while the form is disabled and shows a wait
            // cursor.
            Cursor = Cursors.WaitCursor;
            Enabled = false;

            ClassDisplay.Dispose();
            ClassDrawer.Dispose();
            ClassOposPrinter.Dispose();

            ClassDisplay.Initialize();
            ClassOposPrinter.Initialize();
            ClassDrawer.Initialize();

            Enabled = true;
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// Appends one line per call to Server.log, prefixed with DateTime's sortable "s" format
        /// (yyyy-MM-ddTHH:mm:ss) and a space. StreamWriter does not create the Log directory, so a
        /// missing directory throws and the line is silently dropped, as are all other failures.
        /// </summary>
        public static void WriteLogFile(string line)
        {
            StreamWriter writeFile = null;

            try
            {
                // true opens the file in append mode, so earlier entries are kept and the file is
                // created if absent.
                writeFile = new StreamWriter("c:\\GALNOTIA\\Data\\Log\\Server.log", true);
                writeFile.WriteLine(DateTime.Now.ToString("s") + " " + line);
                writeFile.Close();
            }
            catch
            {
                if (writeFile != null) writeFile.Close();
            }
        }
    }
}
