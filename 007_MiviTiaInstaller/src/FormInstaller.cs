/*
 * Runs a borderless Windows Forms installer whose radio buttons set the static INSTALL_TYPE, after
 * which the Install button runs one of three step chains: update, database test, or normal
 * install. Each step is a bool method, and a chain stops at the first step that returns false, so
 * later steps depend on earlier ones; for example, WriteServerConfig reads the configLine field
 * that WriteInstallConfig fills. Most steps launch an external program and block the UI thread
 * until it exits, polling every three seconds. Progress goes to a static label created at load,
 * and each change of its text appends a timestamped line to a log file.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

//NOTE: stream reader ect
using System.Text;
using System.IO;
using System.Diagnostics;     //Process, StarInfo
using System.Threading;
using Microsoft.Win32;
using System.Security.Principal;

//NOTE: Dataset
using System.Data;
using System.Data.SqlClient;

//NOTE: SMO
using Microsoft.SqlServer.Management.Smo;
using Microsoft.SqlServer.Management.Common;
using System.Security.Cryptography;

using Installer.Database;

namespace MiviTia_Installer
{
    /// <summary>
    /// The form is both the user interface and the install engine. INSTALL_TYPE and lblProgress are
    /// static, so they are shared by every instance, and a second form's load would replace the
    /// first form's label.
    /// </summary>
    public class FormInstaller : Form
    {
        public const string TEMP_F = "c:\\3948271829405938";  //random path
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.Panel panelMain;
        private System.Windows.Forms.Label lblTitle;
        private System.Windows.Forms.Button btnInstall;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.RichTextBox rtbDescription;
        private System.Windows.Forms.PictureBox picLogo;
        private System.Windows.Forms.RadioButton rbUpdate;
        private System.Windows.Forms.RadioButton rbAdmin;
        private System.Windows.Forms.RadioButton rbTestDb;
        
        
        /// <summary>
        /// WriteLogFile reassigns this for each log line and closes it right away, so no log file
        /// handle stays open between progress updates.
        /// </summary>
        private static System.IO.StreamWriter logWriter;
        
        /// <summary>
        /// Set by the option click handlers: 1 standard user, 2 admin user, 3 and 5 by their
        /// handlers, 4 test database. It starts at 1, as the standard user option starts checked.
        /// </summary>
        public static int INSTALL_TYPE = 1;
        /// <summary>
        /// This stays null until FormInstaller_Load runs CreateProgressLabel, so any step that sets
        /// Text before the form has loaded would throw a NullReferenceException.
        /// </summary>
        public static System.Windows.Forms.Label lblProgress;
        public static string ProgramFilesPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles);
        public static bool EULA_ACCEPTED = false;
        public static string PID = null;

        //assembly GETTER
        private static System.IO.Stream resourceStream = null;
        /// <summary>
        /// These are shared across the ExtractResources loop. Each pass reassigns them, so after
        /// the loop they hold the last resource's streams and bytes.
        /// </summary>
        private static System.IO.BinaryReader resourceReader = null;
        private static System.IO.FileStream outputStream = null;
        private static byte[] buffer = null;
        /// <summary>
        /// WriteInstallConfig fills this and WriteServerConfig reads it for type 4, so
        /// WriteInstallConfig must run first in the same flow. Nothing resets it, so it keeps its
        /// value from any earlier run.
        /// </summary>
        private string configLine = null;

        /// <summary>
        /// Releases the designer components and then the form itself. Besides the framework,
        /// OnFormClosing calls this with true.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the fixed controls. The progress label is created later, in CreateProgressLabel.
        /// Click handlers are attached to the three radio buttons and the two buttons. rbUpdate
        /// starts checked, which matches the starting INSTALL_TYPE of 1.
        /// </summary>
        private void InitializeComponent()
        {
            this.panelMain = new System.Windows.Forms.Panel();
            this.rbTestDb = new System.Windows.Forms.RadioButton(); //test db connection
            this.rbUpdate = new System.Windows.Forms.RadioButton();
            this.rbAdmin = new RadioButton();

            this.picLogo = new System.Windows.Forms.PictureBox();
            this.rtbDescription = new System.Windows.Forms.RichTextBox();
            this.lblTitle = new System.Windows.Forms.Label();
            this.btnInstall = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            
            this.panelMain.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.picLogo)).BeginInit();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.Control;
            this.panelMain.Controls.Add(this.rbTestDb);
            this.panelMain.Controls.Add(this.rbUpdate);
            this.panelMain.Controls.Add(this.rbAdmin);

            this.panelMain.Controls.Add(this.picLogo);
            this.panelMain.Controls.Add(this.rtbDescription);
            this.panelMain.Controls.Add(this.lblTitle);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "EV6b5ArIe";
            this.panelMain.Size = new System.Drawing.Size(556, 290);
            this.panelMain.TabIndex = 1;
            // test db connection
            this.rbTestDb.AutoSize = true;
            this.rbTestDb.Location = new System.Drawing.Point(319, 237);
            this.rbTestDb.Name = ("VQXolyJbnDswaa4aE-1");
            this.rbTestDb.Size = new System.Drawing.Size(81, 17);
            this.rbTestDb.TabIndex = 16;
            this.rbTestDb.Text = ("Test database connection");
            this.rbTestDb.UseVisualStyleBackColor = true;
            this.rbTestDb.Click += new System.EventHandler(this.rbTestDb_Click);
            // 
            // rbUpdate
            // 
            this.rbUpdate.AutoSize = true;
            this.rbUpdate.Checked = true;
            this.rbUpdate.Location = new System.Drawing.Point(69, 237);
            this.rbUpdate.Name = ("dZhZQy95OMB-2");
            this.rbUpdate.Size = new System.Drawing.Size(214, 17);
            this.rbUpdate.TabIndex = 1;
            this.rbUpdate.TabStop = true;
            this.rbUpdate.Text = ("MiviTia Standard user");
            this.rbUpdate.UseVisualStyleBackColor = true;
            this.rbUpdate.Click += new System.EventHandler(this.rbUpdate_Click);
            // 
            // rbAdmin
            // 
            this.rbAdmin.AutoSize = true;
            this.rbAdmin.Location = new System.Drawing.Point(69, 260);
            this.rbAdmin.Name = ("Gv4heyHucyOxeJr1B-3");
            this.rbAdmin.Size = new System.Drawing.Size(134, 17);
            this.rbAdmin.TabIndex = 0;
            this.rbAdmin.Text = ("MiviTia Admin user");
            this.rbAdmin.UseVisualStyleBackColor = true;
            this.rbAdmin.Click += new System.EventHandler(this.rbAdmin_Click);
            // 
            // picLogo
            // 
            this.picLogo.Image = global::MiviTia_Installer.Properties.Resources.LogoBitmap;
            this.picLogo.Location = new System.Drawing.Point(319, 15);
            this.picLogo.Name = ("h5exvSOWjvtbJROgH-13");
            this.picLogo.Size = new System.Drawing.Size(50, 52);
            this.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage;
            this.picLogo.TabIndex = 13;
            this.picLogo.TabStop = false;
            // 
            // rtbDescription
            // 
            this.rtbDescription.Location = new System.Drawing.Point(69, 82);
            this.rtbDescription.Name = ("hcwL0R3p0Bqj2ypTgG-11");
            this.rtbDescription.Size = new System.Drawing.Size(419, 139);
            this.rtbDescription.TabIndex = 11;
            this.rtbDescription.Text = "";
            // 
            // lblTitle
            // 
            this.lblTitle.AutoSize = true;

            this.lblTitle.Font = new System.Drawing.Font(("0CdhDrgCylaWnKWgLu-10"), 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.lblTitle.Location = new System.Drawing.Point(65, 36);
            this.lblTitle.Name = ("iy2UFBTnPt1YVKFHvI-14");
            this.lblTitle.Size = new System.Drawing.Size(174, 20);
            this.lblTitle.TabIndex = 10;
            this.lblTitle.Text = ("MiviTia Installer for Windows");
            // 
            // btnInstall
            // 
            this.btnInstall.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnInstall.Location = new System.Drawing.Point(412, 345);
            this.btnInstall.Name = ("BYYq2FuqjG8KXgCCN-2");
            this.btnInstall.Size = new System.Drawing.Size(75, 23);
            this.btnInstall.TabIndex = 2;
            this.btnInstall.Text = ("Install");
            this.btnInstall.UseVisualStyleBackColor = true;
            this.btnInstall.Click += new System.EventHandler(this.btnInstall_Click);
            // 
            // btnClose
            // 
            this.btnClose.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.btnClose.Location = new System.Drawing.Point(493, 345);
            this.btnClose.Name = ("n33F7r3stCwGkc4Fu-4");
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 3;
            this.btnClose.Text = ("Close");
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // FormInstaller
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            
            this.ClientSize = new System.Drawing.Size(580, 380);
            this.Controls.Add(this.panelMain);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnInstall);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = ("FbBUkixDaMsFVYlkg-15");
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = ("MiviTia_Installer");
            this.Load += new System.EventHandler(this.FormInstaller_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.picLogo)).EndInit();
            this.ResumeLayout(false);

        }

        //window form main application FormInstaller

        public FormInstaller()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Runs on every close, whether it comes from btnClose, a finished flow or the system. The
        /// working directory is removed first, and any exception from these calls is swallowed so
        /// that closing goes ahead.
        /// </summary>
        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            try
            {
                removeRXPFilesAppDir();
                Dispose(true);
                base.OnFormClosing(e);
            }
            catch
            {
            }            
        }
        
        /// <summary>
        /// Chooses the flow from the checked radio button, not from INSTALL_TYPE. rbUpdate, which
        /// starts checked, runs the update wizard, rbTestDb runs the database test, and anything
        /// else (rbAdmin) runs NormalInstall.
        /// </summary>
        private void btnInstall_Click(object sender, EventArgs e) //install
        {
            if (rbUpdate.Checked)
            {
                DialogResult result = MessageBox.Show("Welcome to the MiviTia Update Wizard." + System.Environment.NewLine +
                    System.Environment.NewLine + "This wizard will update an existing MiviTia installation." + System.Environment.NewLine +
                        System.Environment.NewLine + "If you want to create a new installation of MiviTia that is not an update" + System.Environment.NewLine +
                            "you must uninstall the existing program first by running the program uninstaller." + System.Environment.NewLine +
                                System.Environment.NewLine + "Please click OK to continue or cancel to quit Setup.", "Information", MessageBoxButtons.OKCancel);
                // Cancel leaves the Install button visible and enabled, and only makes sure Close
                // can be used.
                if (result == DialogResult.OK)
                {
                    UpdateInstall();
                }
                else
                {
                    btnClose.Enabled = true;
                }
            }
            else
            {
                if (rbTestDb.Checked)
                {
                    TestDatabaseOnly();
                }
                else
                {
                    NormalInstall();
                }
            }
        }
        
        /// <summary>
        /// The shortest chain: EULA, directories, both config files, then the external test
        /// program. It skips company info and the runtime and server installs. The Install button
        /// is hidden first and nothing in this class shows it again, so after a failure the user
        /// can only close.
        /// </summary>
        private void TestDatabaseOnly() //db test only
        {
            btnInstall.Enabled = false;
            btnInstall.Hide();
            if (AcceptEula())
            {
                if (CreateDirectories())
                {
                    if (WriteInstallConfig())
                    {
                        if (WriteServerConfig())
                        {
                            if (RunDatabaseTest())
                            {
                                Close();
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Starts like the test chain, adds GetCompanyInfo, then installs the runtime and the
        /// database server and runs the final setup program. It does not check administrator
        /// rights, extract resources, install tools or touch the database, as UpdateInstall does.
        /// </summary>
        private void NormalInstall() //normal sql install
        {
            btnInstall.Enabled = false;
            btnInstall.Hide();
            if (AcceptEula())
            {
                if (GetCompanyInfo())
                {
                    if (CreateDirectories())
                    {
                        if (WriteInstallConfig())
                        {
                            if (WriteServerConfig())
                            {
                                if (InstallRuntime())
                                {
                                    if (InstallDatabaseServer())
                                    {
                                        if (RunFinalSetup())
                                        {
                                            Close();
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// The longest chain, and the only one that requires an administrator account. When any
        /// step returns false, the remaining steps are skipped and control falls through to the
        /// last statement, so Close ends up enabled whichever step stopped the chain.
        /// </summary>
        private void UpdateInstall() //update
        {
            btnInstall.Enabled = false;
            btnInstall.Hide();
            if (CheckAdministrator())
            {
                if (AcceptEula())
                {
                    if (GetCompanyInfo())
                    {
                        if (CreateDirectories())
                        {
                            if (WriteInstallConfig())
                            {
                                if (WriteServerConfig())
                                {
                                    if (ExtractResources())
                                    {
                                        if (InstallDatabaseTools())
                                        {
                                            if (InstallRuntime())
                                            {
                                                if (InstallDatabaseServer())
                                                {
                                                    // Close is disabled while the database is updated
                                                    // and tested, so the window cannot be shut mid-run.
                                                    // UpdateDatabase and TestDatabaseConnection
                                                    // re-enable it themselves when they catch an
                                                    // exception.
                                                    btnClose.Enabled = false;
                                                    if (UpdateDatabase())
                                                    {
                                                        if (TestDatabaseConnection())
                                                        {
                                                            // The extracted working files are deleted before the
                                                            // final setup program starts, so that program runs
                                                            // without them.
                                                            removeRXPFilesAppDir();
                                                            btnClose.Enabled = true;
                                                            btnClose.Text = "Close";
                                                            // RunFinalSetup soon replaces this text with its own
                                                            // progress messages. Because of AutoSize and the 430
                                                            // pixel width limit, a long machine name wraps onto
                                                            // more lines.
                                                            lblProgress.Text = "MiviTia " + System.Environment.MachineName + " was update successfully. " + "MiviTia is now ready to run. ";
                                                            if (RunFinalSetup())
                                                            {
                                                                Close();
                                                            }
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            btnClose.Enabled = true;
        }

        /// <summary>
        /// Launches a program from the current directory and blocks until it exits. Success means
        /// only that the process ended, because its exit code is not read. On success this method
        /// also closes the form, which runs the OnFormClosing cleanup.
        /// </summary>
        private bool RunDatabaseTest()
        {
            lblProgress.Text = ResourceKeys.GetString(1324);
            bool ok = false;
            try
            {
                // Forces a repaint now, because the wait loop below keeps the UI thread busy and
                // the label would not redraw until the process exits.
                this.Refresh();
                lblProgress.Text = ResourceKeys.GetString(1388);
                Process testProcess = new Process();
                // The working directory is joined directly to a stored suffix, so the suffix must
                // begin with a path separator. The installer must also be started from its own
                // folder for the program to be found.
                testProcess.StartInfo.FileName = System.Environment.CurrentDirectory + ResourceKeys.GetString(1442);
                testProcess.StartInfo.UseShellExecute = false;
                testProcess.Start();
                // Polls every three seconds. A program that exits just after a check still costs
                // up to three more seconds, and the window stays frozen for as long as the program
                // runs.
                while (!testProcess.HasExited)
                    Thread.Sleep(3000);

                Thread.Sleep(1000);
                if (testProcess.HasExited)
                {
                    ok = true;
                    lblProgress.Text = ResourceKeys.GetString(1490);
                    Close();
                }
            }
            catch (Exception e)
            {
                // Start throws when the file is missing or cannot run. The exception message goes
                // to the label, and so into the log, before the error box appears.
                lblProgress.Text = e.Message;
                ok = false;
                MessageBox.Show(ResourceKeys.GetString(1582), ResourceKeys.GetString(1664), MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            return ok;
        }

        /// <summary>
        /// Uses the same launch-and-wait pattern as RunDatabaseTest with a different program, and
        /// it also closes the form itself once the program has exited.
        /// </summary>
        private bool RunFinalSetup()
        {
            lblProgress.Text = ResourceKeys.GetString(1686);
            bool ok = false;
            try
            {
                this.Refresh();
                lblProgress.Text = ResourceKeys.GetString(1772);
                Process setupProcess = new Process();
                setupProcess.StartInfo.FileName = System.Environment.CurrentDirectory + ResourceKeys.GetString(1848);
                setupProcess.StartInfo.UseShellExecute = false;
                setupProcess.Start();
                while (!setupProcess.HasExited)
                    Thread.Sleep(3000);

                Thread.Sleep(1000);
                if (setupProcess.HasExited)
                {
                    ok = true;
                    lblProgress.Text = ResourceKeys.GetString(1918);
                    Close();
                }
            }
            catch (Exception e)
            {
                lblProgress.Text = e.Message;
                ok = false;
                MessageBox.Show(ResourceKeys.GetString(2008), ResourceKeys.GetString(2088), MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            return ok;
        }

        /// <summary>
        /// Treats an existing directory at either of two stored paths as an installed runtime and
        /// returns true without launching anything. Otherwise it runs the runtime installer from
        /// the current directory. Unlike the server step, it does not depend on INSTALL_TYPE.
        /// </summary>
        private bool InstallRuntime()
        {
            lblProgress.Text = ResourceKeys.GetString(2110);
            bool ok = false;

            if (Directory.Exists(ResourceKeys.GetString(2174)) || Directory.Exists(ResourceKeys.GetString(2264)))
            {
                lblProgress.Text = ResourceKeys.GetString(2366);
                ok = true;
            }
            else
            {
                try
                {
                    this.Refresh();
                    lblProgress.Text = ResourceKeys.GetString(2430);
                    Process runtimeProcess = new Process();
                    runtimeProcess.StartInfo.FileName = System.Environment.CurrentDirectory + ResourceKeys.GetString(2484);
                    runtimeProcess.StartInfo.UseShellExecute = false;
                    runtimeProcess.Start();
                    while (!runtimeProcess.HasExited)
                        Thread.Sleep(3000);

                    Thread.Sleep(1000);
                    if (runtimeProcess.HasExited)
                    {
                        lblProgress.Text = ResourceKeys.GetString(2540);
                        ok = true;
                    }
                }
                catch (Exception e)
                {
                    // ok keeps its initial false on this path, so the calling chain stops at this
                    // step.
                    lblProgress.Text = e.Message;
                    MessageBox.Show(ResourceKeys.GetString(2608), ResourceKeys.GetString(2666), MessageBoxButtons.OK, MessageBoxIcon.Error);
                }
            }

            return ok;
        }

        /// <summary>
        /// Type 5 skips the whole step and reports success without touching the label. For other
        /// types, an existing directory at either of two stored paths counts as an installed
        /// server; otherwise the server installer runs from the current directory and blocks until
        /// it exits.
        /// </summary>
        private bool InstallDatabaseServer()
        {
            bool ok = false;

            if (INSTALL_TYPE != 5)
            {
                lblProgress.Text = ResourceKeys.GetString(2688);
                if (Directory.Exists(ResourceKeys.GetString(2796)) || Directory.Exists(ResourceKeys.GetString(2872)))
                {
                    lblProgress.Text = ResourceKeys.GetString(2960);
                    ok = true;
                }
                else
                {
                    try
                    {
                        this.Refresh();
                        lblProgress.Text = ResourceKeys.GetString(3068);
                        Process serverProcess = new Process();
                        serverProcess.StartInfo.FileName = System.Environment.CurrentDirectory + ResourceKeys.GetString(3166);
                        serverProcess.StartInfo.UseShellExecute = false;
                        serverProcess.Start();
                        while (!serverProcess.HasExited)
                            Thread.Sleep(3000);

                        Thread.Sleep(1000);
                        if (serverProcess.HasExited)
                        {
                            lblProgress.Text = ResourceKeys.GetString(3226);
                            ok = true;
                        }
                    }
                    catch (Exception e)
                    {
                        lblProgress.Text = e.Message;
                        ok = false;
                        MessageBox.Show(ResourceKeys.GetString(3338), ResourceKeys.GetString(3440), MessageBoxButtons.OK, MessageBoxIcon.Error);
                    }
                }
            }
            else
            {
                ok = true;
            }

            return ok;
        }

        /// <summary>
        /// Creates five directories in order, skips those that already exist, and stops at the
        /// first failure. A sixth directory is still attempted after such a failure. For example,
        /// if the third cannot be created, the fourth and fifth are not tried, the sixth is, and
        /// the result is false.
        /// </summary>
        private bool CreateDirectories()
        {
            bool ok = true;
            string[] directories = new string[5];
            directories[0] = ResourceKeys.GetString(3462);
            directories[1] = ResourceKeys.GetString(3500);
            directories[2] = ResourceKeys.GetString(3544);
            directories[3] = ResourceKeys.GetString(3588);
            directories[4] = ResourceKeys.GetString(3640);

            for (int i = 0; i < directories.Length; i++)
            {
                if (!Directory.Exists(directories[i]))
                {
                    try
                    {
                        Directory.CreateDirectory(directories[i]);
                        // The label is updated only for directories created now, so existing ones
                        // leave no log line.
                        lblProgress.Text = ResourceKeys.GetString(3670) + directories[i];
                    }
                    catch (Exception e)
                    {
                        ok = false;
                        lblProgress.Text = e.Message;
                        break;
                    }
                }
            }

            try
            {
                // CreateDirectory does nothing for a directory that already exists, so no Exists
                // check is needed here.
                Directory.CreateDirectory(ResourceKeys.GetString(3718));
            }
            catch
            {
                ok = false;
            }

            return ok;
        }

        /// <summary>
        /// Builds one configuration line from INSTALL_TYPE, asks the user for a value where the
        /// type needs one, and writes the line to a file. Success requires a non-null line, so a
        /// keyboard dialog that returns null leaves the file empty and stops the flow.
        /// </summary>
        private bool WriteInstallConfig()
        {
            bool ok = false;
            try
            {
                FormKeyboard keyboard;
                // The file is opened with append set to false before any prompt, so it is
                // truncated even when the user then enters nothing.
                StreamWriter writer = new StreamWriter(ResourceKeys.GetString(3760), false);
                // A value outside 1 to 5 matches no case and leaves configLine as it was, which
                // may be null or a line from an earlier run.
                switch (INSTALL_TYPE)
                {
                    case 1:
                        // Type 1 needs no input: the machine name is placed between a fixed prefix
                        // and a fixed suffix.
                        configLine = ResourceKeys.GetString(3820) + System.Environment.MachineName + ResourceKeys.GetString(3838);
                        break;

                    case 2:
                        MessageBox.Show(ResourceKeys.GetString(3894) + System.Environment.NewLine + ResourceKeys.GetString(4006), ResourceKeys.GetString(4142), MessageBoxButtons.OK);
                        keyboard = new FormKeyboard(ResourceKeys.GetString(4168), 20);
                        keyboard.ShowDialog();
                        // The value is read after ShowDialog returns and before Dispose. A null
                        // result skips the wrapping here and the write below.
                        configLine = keyboard.GetValue();
                        keyboard.Dispose();
                        if (configLine != null)
                        {
                            configLine = ResourceKeys.GetString(4216) + configLine + ResourceKeys.GetString(4234);
                        }
                        break;

                    case 3:
                        MessageBox.Show(ResourceKeys.GetString(4290) + System.Environment.NewLine + ResourceKeys.GetString(4386), ResourceKeys.GetString(4458), MessageBoxButtons.OK);
                        keyboard = new FormKeyboard(ResourceKeys.GetString(4484), 20);
                        keyboard.ShowDialog();
                        configLine = keyboard.GetValue();
                        keyboard.Dispose();
                        if (configLine != null)
                        {
                            // Type 3 gets only a prefix, unlike type 2, which is wrapped in a
                            // prefix and a suffix.
                            configLine = ResourceKeys.GetString(4530) + configLine;
                        }
                        break;

                    case 4:
                        // Type 4 asks up to two yes/no questions. No to the first gives a fixed
                        // line with no input. Yes and then Yes gives prefix, value and suffix. Yes
                        // and then No gives prefix and value.
                        DialogResult localServer = MessageBox.Show(ResourceKeys.GetString(4604) + System.Environment.NewLine + System.Environment.NewLine +
                            ResourceKeys.GetString(4716) + System.Environment.NewLine + ResourceKeys.GetString(4848), ResourceKeys.GetString(4972), MessageBoxButtons.YesNo);
                        if (localServer == DialogResult.Yes)
                        {
                            DialogResult namedInstance = MessageBox.Show(ResourceKeys.GetString(5022) + System.Environment.NewLine + System.Environment.NewLine +
                                ResourceKeys.GetString(5072) + System.Environment.NewLine + ResourceKeys.GetString(5146), ResourceKeys.GetString(5220), MessageBoxButtons.YesNo);
                            if (namedInstance == DialogResult.Yes)
                            {
                                MessageBox.Show(ResourceKeys.GetString(5258) + System.Environment.NewLine + ResourceKeys.GetString(5370), ResourceKeys.GetString(5506), MessageBoxButtons.OK);
                                keyboard = new FormKeyboard(ResourceKeys.GetString(5532), 20);
                                keyboard.ShowDialog();
                                configLine = keyboard.GetValue();
                                keyboard.Dispose();
                                if (configLine != null)
                                {
                                    configLine = ResourceKeys.GetString(5580) + configLine + ResourceKeys.GetString(5598);
                                }
                            }
                            else
                            {
                                MessageBox.Show(ResourceKeys.GetString(5654) + System.Environment.NewLine + ResourceKeys.GetString(5764), ResourceKeys.GetString(5836), MessageBoxButtons.OK);
                                keyboard = new FormKeyboard(ResourceKeys.GetString(5862), 20);
                                keyboard.ShowDialog();
                                configLine = keyboard.GetValue();
                                keyboard.Dispose();
                                if (configLine != null)
                                {
                                    configLine = ResourceKeys.GetString(5908) + configLine;
                                }
                            }
                        }
                        else
                        {
                            configLine = ResourceKeys.GetString(5982);
                        }
                        break;

                    case 5:
                        // Type 5 writes a fixed line without prompting.
                        configLine = ResourceKeys.GetString(6066);
                        break;
                }

                if (configLine != null)
                {
                    writer.WriteLine(configLine);
                    ok = true;
                }
                if (writer != null)
                {
                    writer.Close();
                }
            }
            catch
            {
                // Any exception, such as an inaccessible path, makes the step fail, and the flow
                // stops.
                ok = false;
            }

            return ok;
        }

        /// <summary>
        /// Writes a second file only for types 3 and 4; every other type succeeds without writing.
        /// Type 3 always prompts for a value. Type 4 decides from configLine, which
        /// WriteInstallConfig set earlier in the same flow.
        /// </summary>
        private bool WriteServerConfig()
        {
            bool ok = false;
            FormKeyboard keyboard;
            string value = null;
            StreamWriter writer = null;

            if (INSTALL_TYPE == 3)
            {
                MessageBox.Show(ResourceKeys.GetString(6150) + System.Environment.NewLine + ResourceKeys.GetString(6270), ResourceKeys.GetString(6326), MessageBoxButtons.OK);
                keyboard = new FormKeyboard(ResourceKeys.GetString(6344), 20);
                keyboard.ShowDialog();
                value = keyboard.GetValue();
                keyboard.Dispose();
                try
                {
                    if (value != null)
                    {
                        // The file is created only when a value was entered. With no value, writer
                        // stays null, ok stays false and the flow stops.
                        writer = new StreamWriter(ResourceKeys.GetString(6386), false);
                        writer.WriteLine(value);
                        ok = true;
                    }
                    if (writer != null)
                    {
                        writer.Close();
                    }
                }
                catch
                {
                    ok = false;
                }
            }
            else if (INSTALL_TYPE == 4)
            {
                // Compares against stored strings instead of asking again, so the answers given in
                // WriteInstallConfig carry over. An exact match writes a fixed line, a line that
                // contains a stored fragment prompts for a value, and any other line needs no
                // file.
                if (configLine.Equals(ResourceKeys.GetString(6442)))
                {
                    try
                    {
                        writer = new StreamWriter(ResourceKeys.GetString(6526), false);
                        writer.WriteLine(ResourceKeys.GetString(6582));
                        ok = true;
                        if (writer != null)
                        {
                            writer.Close();
                        }
                    }
                    catch
                    {
                        ok = false;
                    }
                }
                else if (configLine.Contains(ResourceKeys.GetString(6592)))
                {
                    MessageBox.Show(ResourceKeys.GetString(6632) + System.Environment.NewLine + ResourceKeys.GetString(6752), ResourceKeys.GetString(6808), MessageBoxButtons.OK);
                    keyboard = new FormKeyboard(ResourceKeys.GetString(6826), 20);
                    keyboard.ShowDialog();
                    value = keyboard.GetValue();
                    keyboard.Dispose();
                    try
                    {
                        if (value != null)
                        {
                            writer = new StreamWriter(ResourceKeys.GetString(6868), false);
                            writer.WriteLine(value);
                            ok = true;
                        }
                        if (writer != null)
                        {
                            writer.Close();
                        }
                    }
                    catch
                    {
                        ok = false;
                    }
                }
                else
                {
                    // A type 4 line that matches neither test needs no server file and counts as
                    // success.
                    ok = true;
                }
            }
            else
            {
                ok = true;
            }

            return ok;
        }

        /// <summary>
        /// RXPPM.POS is set for every type, type 5 included. The company dialog then runs for
        /// all types except 5, and its result decides whether the flow goes on.
        /// </summary>
        private bool GetCompanyInfo()
        {
            bool ok = false;
            RXPPM.POS = ResourceKeys.GetString(6924);

            if (INSTALL_TYPE != 5)
            {
                lblProgress.Text = ResourceKeys.GetString(6934);
                CompanyInfo companyInfo = new CompanyInfo();
                companyInfo.ShowDialog();
                // The dialog's outcome is read after it closes, and a false result stops the
                // calling flow here.
                ok = companyInfo.GetPass();

                if (ok)
                {
                    lblProgress.Text = ResourceKeys.GetString(7002);
                }
                else
                {
                    lblProgress.Text = ResourceKeys.GetString(7064);
                }
            }
            else
            {
                ok = true;
            }

            return ok;
        }

        /// <summary>
        /// Deletes a working directory permanently, bypassing the Recycle Bin, and reports the
        /// outcome only through the label. Every exception is caught, so OnFormClosing and
        /// btnClose_Click can call it without handling errors.
        /// </summary>
        private void removeRXPFilesAppDir()
        {
            lblProgress.Text = ResourceKeys.GetString(7134);
            try
            {
                if (Directory.Exists(ResourceKeys.GetString(7194)))
                {
                    // OnlyErrorDialogs shows no progress window, but lets the system report delete
                    // errors in a dialog.
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteDirectory(ResourceKeys.GetString(7236), Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently);
                    lblProgress.Text = ResourceKeys.GetString(7278);
                }
                else
                {
                    lblProgress.Text = ResourceKeys.GetString(7330);
                }
            }
            catch
            {
                lblProgress.Text = ResourceKeys.GetString(7390);
            }
        }

        /// <summary>
        /// Copies three embedded resources to disk. Each resource name is a shared stored prefix
        /// plus the file name, and each target path is another stored prefix plus the same file
        /// name. Any failure, including a resource that is not found, ends in the catch and returns
        /// false, and files written before the failure stay on disk.
        /// </summary>
        private bool ExtractResources()
        {
            lblProgress.Text = ResourceKeys.GetString(7424);
            bool ok = false;
            string[] files = new string[3];
            files[0] = ResourceKeys.GetString(7484);
            files[1] = ResourceKeys.GetString(7526);
            files[2] = ResourceKeys.GetString(7578);

            try
            {
                lblProgress.Text = ResourceKeys.GetString(7606);
                for (int i = 0; i < files.Length; i++)
                {
                    // GetManifestResourceStream returns null for an unknown name, so a missing
                    // resource surfaces as an exception at the Length read below.
                    resourceStream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(ResourceKeys.GetString(7692) + files[i]);
                    resourceReader = new BinaryReader(resourceStream);
                    // FileMode.Create replaces an existing file of the same name, so a rerun
                    // overwrites the earlier copies.
                    outputStream = new FileStream(ResourceKeys.GetString(7738) + files[i], FileMode.Create);
                    // The whole resource is buffered in memory and written out in one call.
                    buffer = new byte[resourceStream.Length];
                    resourceStream.Read(buffer, 0, buffer.Length);
                    outputStream.Write(buffer, 0, buffer.Length);
                    resourceStream.Close();
                    outputStream.Close();
                }
                ok = true;
            }
            catch (Exception e)
            {
                lblProgress.Text = e.Message;
                ok = false;
                MessageBox.Show(ResourceKeys.GetString(7782), ResourceKeys.GetString(7828), MessageBoxButtons.OK);
            }

            return ok;
        }

        //EULA AGREED
        private bool AcceptEula()
        {
            // Shows the EULA dialog modally and returns its GetPass result. Every flow starts with
            // this step except UpdateInstall, which checks administrator rights first.
            bool ok = false;
            lblProgress.Text = "Displaying EULA...";
            FormEULA formEULA = new FormEULA();
            formEULA.ShowDialog();
            ok = formEULA.GetPass();

            if (ok)
            {
                lblProgress.Text = "EULA accepted ...";
            }
            else
            {
                lblProgress.Text = "Abort install";
            }

            return ok;
        }

        /// <summary>
        /// Only UpdateInstall calls this. It uses the same skip-or-launch pattern as
        /// InstallRuntime, but the stored installer path is used as is, without the current
        /// directory in front, so it must resolve on its own.
        /// </summary>
        private bool InstallDatabaseTools()
        {
            lblProgress.Text = ResourceKeys.GetString(8036);
            bool ok = false;

            if (Directory.Exists(ResourceKeys.GetString(8120)) || Directory.Exists(ResourceKeys.GetString(8182)))
            {
                // Two texts set in a row each raise TextChanged, so both reach the log even though
                // only the second stays visible.
                lblProgress.Text = ResourceKeys.GetString(8256);
                lblProgress.Text = ResourceKeys.GetString(8350);
                ok = true;
            }
            else
            {
                lblProgress.Text = ResourceKeys.GetString(8382);
                try
                {
                    this.Refresh();
                    lblProgress.Text = ResourceKeys.GetString(8482);
                    Process toolsProcess = new Process();
                    toolsProcess.StartInfo.FileName = ResourceKeys.GetString(8582);
                    toolsProcess.StartInfo.UseShellExecute = false;
                    toolsProcess.Start();
                    while (!toolsProcess.HasExited)
                        Thread.Sleep(3000);

                    Thread.Sleep(1000);
                    if (toolsProcess.HasExited)
                    {
                        lblProgress.Text = ResourceKeys.GetString(8674);
                        lblProgress.Text = ResourceKeys.GetString(8788);
                        ok = true;
                    }
                }
                catch (Exception e)
                {
                    lblProgress.Text = e.Message;
                    ok = false;
                    MessageBox.Show(ResourceKeys.GetString(8820), ResourceKeys.GetString(8908), MessageBoxButtons.OK, MessageBoxIcon.Error);
                }
            }

            return ok;
        }

        /// <summary>
        /// Succeeds at once, without running anything, when DatabaseSetup.CheckRegistryVersion
        /// returns true. When it returns false, the user is told the database cannot be updated,
        /// but SQLCMD is still launched with a script, and reaching the end of that run counts as
        /// success whatever SQLCMD reported.
        /// </summary>
        private bool UpdateDatabase() //updates db
        {
            lblProgress.Text = "Preparing to update POS ... ";
            bool ok = false;

            if (DatabaseSetup.CheckRegistryVersion())
            {
                lblProgress.Text = "Database server connection OK ...";
                lblProgress.Text = "Attempt to update install ...";
                ok = true;
            }
            else
            {
                lblProgress.Text = "No MSSQL server connection ...";
                MessageBox.Show("No MSSQL Server Connection." + " Contact your System Admin." + 
                    "Database cannot be updated", "Connection", MessageBoxButtons.OK);

                lblProgress.Text = "Attempt to update POS ... ";

                try
                {
                    this.Refresh();
                    // The user name comes from RXPPM.GetRXPDS and is joined without quotes,
                    // so it must not contain spaces. The script path is rooted at the current
                    // drive.
                    string args = "-U " + RXPPM.GetRXPDS() + " -i \"\\MiviTia\\RXPSDBC.sql\"";
                    Process updtProcess = new Process();
                    // With UseShellExecute set to false, the bare name is resolved through the
                    // usual executable search, including PATH, so the SQL Server command-line
                    // tools must be reachable there.
                    updtProcess.StartInfo.FileName = "SQLCMD";
                    updtProcess.StartInfo.Arguments = args;
                    updtProcess.StartInfo.UseShellExecute = false;
                    updtProcess.Start();
                    while (!updtProcess.HasExited)
                       Thread.Sleep(3000);

                    Thread.Sleep(1000);
                    if (updtProcess.HasExited)
                    {
                        lblProgress.Text = "RXPSDBC updated ...";
                        ok = true;
                    }
                }
                catch(Exception e)
                {
                    // UpdateInstall disabled Close before this step, so it is re-enabled here
                    // before the error box.
                    btnClose.Enabled = true;
                    lblProgress.Text = e.Message;
                    ok = false;
                    MessageBox.Show("RXPSDBC not updated.", "Sql install errror", MessageBoxButtons.OK, MessageBoxIcon.Error);
                }
            }

            return ok;
        }

        /// <summary>
        /// Makes four DatabaseSetup calls in order and succeeds only if all four return true. Only
        /// a failed registry check or a failed ExecuteScript sets label text; a false from
        /// LoadScript or ApplyLicenseTokens returns false without a message.
        /// </summary>
        private bool TestDatabaseConnection() //tests db connection
        {
            lblProgress.Text = "Testing database connection ... ";

            bool ok = false;
            try
            {
                this.Refresh();
                if (DatabaseSetup.LoadScript())
                {
                    if (DatabaseSetup.CheckRegistryVersion())
                    {
                        if (DatabaseSetup.ApplyLicenseTokens())
                        {
                            if (DatabaseSetup.ExecuteScript())
                            {
                                lblProgress.Text = "Database connection successful ...";
                                ok = true;
                            }
                            else
                            {
                                lblProgress.Text = "Failed to compare the database user account ...";
                                ok = false;
                            }
                        }
                    }
                    else
                    {
                        lblProgress.Text = "Could not make a connection to the database server.";
                        ok = false;
                        MessageBox.Show("Could not make a connection to the database server instance."+ System.Environment.NewLine + "Please contact your IT System Admin to verify the server is running.", "Error connecting to the MSSQL server.", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    }
                }
            }
            catch(Exception e)
            {
                // As in UpdateDatabase, Close is re-enabled here because UpdateInstall disabled it
                // before the database steps.
                btnClose.Enabled = true;
                lblProgress.Text = e.Message;
                ok = false;
                MessageBox.Show("Error updating.", "Exception error", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            return ok;
        }
        
        //user needs to be adminstrator
        private bool CheckAdministrator()
        {
            // Tests the current Windows token for the built-in Administrators role. With User
            // Account Control on, an administrator who did not start the installer elevated fails
            // this test.
            lblProgress.Text = "Checking user account ... ";

            bool ok = false;
            WindowsIdentity winIdent = WindowsIdentity.GetCurrent();
            WindowsPrincipal winPrincipal = new WindowsPrincipal(winIdent);
            if (!winPrincipal.IsInRole(WindowsBuiltInRole.Administrator))
            {
                lblProgress.Text = "Administrator privileges are required ...";
                ok = false;
                MessageBox.Show("Insufficient user account" + System.Environment.NewLine + "Administrator privileges are required, please log into your system as admin", "User privileges", MessageBoxButtons.OK);
            }
            else
            {
                lblProgress.Text = "Sufficent user account detected ... ";
                lblProgress.Text = "Continuing with installation ... ";
                ok = true;
            }

            return ok;
        }

        //all form elements
        private void FormInstaller_Load(object sender, EventArgs e)
        {
           // The label is created here instead of in the constructor, so progress text and logging
           // work only after the form has loaded.
           CreateProgressLabel();
        }
        
        /// <summary>
        /// Adds the static progress label to this form, below the panel and left of the buttons.
        /// </summary>
        private void CreateProgressLabel() //install form
        {
            FormInstaller.lblProgress = new System.Windows.Forms.Label();

            FormInstaller.lblProgress.AutoSize = true;
            FormInstaller.lblProgress.Location = new System.Drawing.Point(12, 308);
            // A height of 0 leaves the height unlimited, so with AutoSize the text wraps at 430
            // pixels and the label grows downward.
            FormInstaller.lblProgress.MaximumSize = new System.Drawing.Size(430, 0);
            FormInstaller.lblProgress.Name = ("IutOu1aaIJy0aDMnW-16");
            FormInstaller.lblProgress.Size = new System.Drawing.Size(48, 13);
            FormInstaller.lblProgress.ForeColor = System.Drawing.Color.Lime;
            FormInstaller.lblProgress.TabIndex = 12;
            FormInstaller.lblProgress.Text = "";
            FormInstaller.lblProgress.Text = ("fBQphyVIWSaNQj2QN9-17");
            // The handler is attached after the initial text is set, so that text is not logged.
            // From here on, each change of Text appends a log line.
            FormInstaller.lblProgress.TextChanged += new System.EventHandler(this.lblProgress_TextChanged);
            this.Controls.Add(FormInstaller.lblProgress);
        }

        /// <summary>
        /// The exit text is logged before cleanup. Close then runs OnFormClosing, which calls
        /// removeRXPFilesAppDir again; that second call is covered by its Exists check and catch.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e) //close program
        {
            lblProgress.Text = "Exiting installer...";
            removeRXPFilesAppDir();
            Close();
        }

        /// <summary>
        /// The radio button handlers set INSTALL_TYPE and refresh the description. btnInstall_Click
        /// picks the flow from the checked button, and the steps read INSTALL_TYPE, so the two stay
        /// in step only through these handlers.
        /// </summary>
        private void rbUpdate_Click(object sender, EventArgs e) //update
        {
            INSTALL_TYPE = 1;
            ShowInstallDescription();
        }

        private void rbAdmin_Click(object sender, EventArgs e)
        {
            INSTALL_TYPE = 2;
            ShowInstallDescription();
        }

        private void installType3_Click(object sender, EventArgs e)
        {
            INSTALL_TYPE = 3;
            ShowInstallDescription();
        }

        private void rbTestDb_Click(object sender, EventArgs e) //db test only
        {
            INSTALL_TYPE = 4;
            ShowInstallDescription();
        }

        private void installType5_Click(object sender, EventArgs e)
        {
            INSTALL_TYPE = 5;
            ShowInstallDescription();
        }

        /// <summary>
        /// Replaces the description for types 1 to 5, and any other value leaves it unchanged.
        /// Nothing calls this at load, so the box starts empty even though an option is checked.
        /// </summary>
        private void ShowInstallDescription()
        {
            switch (INSTALL_TYPE)
            {
                case 1:
                    rtbDescription.Text = ("dBclwZJonBVYLFipV12");
                    break;
                case 2:
                    rtbDescription.Text = ("2IfGBwj8GqC34VRPh13");
                    break;

                case 3:
                    rtbDescription.Text = ("2IfGBwj8GqC34VRPh14");
                    break;

                case 4:
                    rtbDescription.Text = ("VFqmvOWN2jZ-F8aTHI15");
                    break;

                case 5:
                    rtbDescription.Text = ("Dmb4OrnJ3mQelOoRm416");
                    break;
            }
        }
        
        /// <summary>
        /// TextChanged fires only when the text actually changes, so assigning the same text twice
        /// in a row logs one line.
        /// </summary>
        private void lblProgress_TextChanged(object sender, EventArgs e)
        {
            WriteLogFile();
        }
       
        /// <summary>
        /// Opens the log in append mode, writes the current time followed by the label text, and
        /// closes the file again, once per change. Errors are caught here, so a failing log write
        /// does not interrupt an install step.
        /// </summary>
        public static void WriteLogFile()
        {
            try
            {
                logWriter = new System.IO.StreamWriter(("GKdiDxrsSMnQayD7i-17"), true);
                // PadRight(40) pads the timestamp to a fixed column so that messages line up; a
                // longer timestamp is not cut.
                logWriter.WriteLine(DateTime.Now.ToString(("hcwL0R3p0Bqj2ypTgG-18")).PadRight(40) + lblProgress.Text);
                logWriter.Close();
            }
            catch
            {
                if (logWriter != null)
                {
                    logWriter.Close();
                }
            }
        }
    }
}
