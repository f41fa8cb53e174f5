/*
 * Shows a full-screen menu of large buttons. Each click plays the default sound and then closes
 * this form, opens the cash drawer, opens another form modally, or runs a backup, restore, import
 * or export. The user id given to the constructor is kept for the life of the form and passed on
 * to the inventory, navigator and scratch forms. Backup, restore, import and export are refused
 * when the database connection string contains a fixed server and database text. Import, restore
 * and export all work on one backup file with a fixed name in a fixed folder on drive C.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace GALNOTIA
{
    public partial class FormManager : Form
    {
        /// <summary>
        /// Set only by the constructor. It is returned by GetManagerId and passed to the inventory
        /// and scratch forms, and to the navigator form as a short-name lookup.
        /// </summary>
        private string USER_ID;
        /// <summary>
        /// The id is stored exactly as given, with no null or empty check, so later forms receive
        /// whatever the caller passed.
        /// </summary>
        public FormManager(String userId)
        {
            this.USER_ID = userId;
            InitializeComponent();
        }
        /// <summary>
        /// Gives callers holding this form the id captured by the constructor.
        /// </summary>
        public String GetManagerId()
        {
            return USER_ID;
        }

        /// <summary>
        /// Keeps the form maximized and recenters the button panel on every resize. Setting
        /// WindowState here can raise Resize again; once the form is maximized, that second pass
        /// only repeats the centering. Integer division truncates: a 1920 by 1080 form with the 586
        /// by 307 panel gives x = (1920 - 586) / 2 = 667 and y = (1080 - 307) / 2 = 386.
        /// </summary>
        private void FormManager_Resize(object sender, EventArgs e)
        {
            this.WindowState = FormWindowState.Maximized;
            int x, y;
            x = (this.Width - panelMain.Width) / 2;
            y = (this.Height - panelMain.Height) / 2;
            panelMain.Location = new Point(x, y);
        }

        /// <summary>
        /// Closes only this menu form; what happens next depends on the code that showed it.
        /// </summary>
        private void btnClose_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            this.Close();
        }

        /// <summary>
        /// The environment and station forms are shown with this form as owner and are not disposed
        /// here, unlike the other modal forms below.
        /// </summary>
        private void btnEnvironment_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormEnvironment frmSetting = new FormEnvironment();
            frmSetting.ShowDialog(this);
        }

        private void btnStation_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormStation frmStation = new FormStation();
            frmStation.ShowDialog(this);
        }

        /// <summary>
        /// ShowDialog does not dispose a form when it closes, so Dispose is called as soon as it
        /// returns. The inventory, report, payroll, navigator, price manager, UPC and scratch
        /// buttons follow the same pattern.
        /// </summary>
        private void btnExpense_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormExpense frmExpense = new FormExpense();
            frmExpense.ShowDialog();
            frmExpense.Dispose();
        }

        private void btnInventory_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            // The inventory form receives the manager id stored by the constructor.
            FormInventory frmInventory = new FormInventory(USER_ID);
            frmInventory.ShowDialog();
            frmInventory.Dispose();
        }

        private void btnReport_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormReport frmReport = new FormReport();
            frmReport.ShowDialog();
            frmReport.Dispose();
        }

        private void btnPayroll_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormPayroll frmPayroll = new FormPayroll();
            frmPayroll.ShowDialog();
            frmPayroll.Dispose();
        }

        /// <summary>
        /// The wait cursor is set before the confirmation box appears. It is reset at the end on
        /// every path, including Cancel and the refused case, so the cursor returns to normal even
        /// when no backup starts.
        /// </summary>
        private void btnBackup_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            this.Cursor = Cursors.WaitCursor;
            DialogResult backupResult = DialogResult.None;

            backupResult = MessageBox.Show("GALNOTIA automatically performs backup on every 30 day. Manual backup is not required." + Environment.NewLine + Environment.NewLine + "OK: perform backup" + Environment.NewLine + "Cancel: cancel", "Back Up", MessageBoxButtons.OKCancel);
            if (backupResult.Equals(DialogResult.OK))
            {
                // A connection string containing this fixed server and database text blocks the
                // action. The same test guards restore, import and export.
                if (!Program.DB_LOCATION.Contains("demo-server.example;database=galnotia"))
                {
                    // DBClass.BackupDB reports success as a bool. The cursor is reset before
                    // either result box, so it looks normal while the message is up.
                    if (DBClass.BackupDB())
                    {
                        this.Cursor = Cursors.Default;
                        MessageBox.Show("Backup succeeded.", "Backup", MessageBoxButtons.OK);
                    }
                    else
                    {
                        this.Cursor = Cursors.Default;
                        MessageBox.Show("Failed to Backup.", "Backup", MessageBoxButtons.OK);
                    }
                }
                else
                {
                    MessageBox.Show("Please purchase licensed version.", "Backup", MessageBoxButtons.OK);
                }
            }
            this.Cursor = Cursors.Default;
        }

        private void btnRestore_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            // Restore needs the backup file already at the fixed path. If the file is missing, the
            // user is told and DBClass.RestoreDB is never called.
            if (!Program.DB_LOCATION.Contains("demo-server.example;database=galnotia"))
            {
                if (File.Exists("c:\\GALNOTIA\\Data\\Backup\\galnotia_backup.bak"))
                {
                    DialogResult restoreKey = DialogResult.None;
                    restoreKey = MessageBox.Show("All data in DORVODOR system will be replaced with backup data. " +
                            Environment.NewLine + "While performing restoration, all client stations (including office station) " +
                            "must not access server station. It is O.K, if galnotia clients are running. However, if " +
                            "there is any GALNOTIA client application running, make sure there is no activity while performing restoration. " +
                            "The safe way is shuting down all clients." + Environment.NewLine + Environment.NewLine +
                            "Click OK to perform restoration.", "Restore", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);

                    if (restoreKey == DialogResult.OK)
                    {
                        // The form is disabled while the restore runs so no other button can start
                        // a second database action. It is enabled again after the result box
                        // closes.
                        this.Cursor = Cursors.WaitCursor;
                        this.Enabled = false;
                        if (DBClass.RestoreDB())
                        {
                            this.Cursor = Cursors.Default;
                            MessageBox.Show("Restoration succeeded.", "Restore", MessageBoxButtons.OK);
                        }
                        else
                        {
                            this.Cursor = Cursors.Default;
                            MessageBox.Show("Failed to restore.", "Restore", MessageBoxButtons.OK);
                        }
                        this.Cursor = Cursors.Default;
                        this.Enabled = true;
                    }
                }
                else
                {
                    MessageBox.Show("Backup file not found.", "Restore", MessageBoxButtons.OK);
                }
            }
            else
            {
                MessageBox.Show("Please purchase licensed version.", "Restore", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// When a backup file already exists, the user must confirm an extra warning that import
        /// only replaces that file and leaves the database alone. With no file present,
        /// PerformImport runs straight away.
        /// </summary>
        private void btnImport_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            DialogResult resultKey = DialogResult.None;

            if (!Program.DB_LOCATION.Contains("demo-server.example;database=galnotia"))
            {
                if (File.Exists("c:\\GALNOTIA\\Data\\Backup\\galnotia_backup.bak"))
                {
                    resultKey = MessageBox.Show("System found the latest backup file in DORVODOR system. Import is not required. System performs backup on every 30 days. " +
                        "Are you trying to restore DORVODOR system to the earlier day close point than the last day close point? " +
                        "Import dose not update database. Import only replaces DORVODOR system's backup file using imported backup file. " +
                        "If you perform restore after import, database will be updated to the backup point, using the backup file which " +
                        "exists in DORVODOR system at the time of restoration. Click OK to perform.", "Import", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
                    if (resultKey == DialogResult.OK)
                    {
                        PerformImport();
                    }
                }
                else
                {
                    PerformImport();
                }
            }
            else
            {
                MessageBox.Show("Please purchase licensed version.", "Import", MessageBoxButtons.OK);
            }

        }

        /// <summary>
        /// Asks for confirmation, lets the user pick a folder, and copies the fixed-name backup
        /// file from it into the fixed backup folder, overwriting any existing copy. Cancelling
        /// either prompt ends the method with no message. Any exception from File.Copy, such as a
        /// missing destination folder or a locked file, is caught and reported as a failed import.
        /// </summary>
        private void PerformImport()
        {
            DialogResult resultKey = DialogResult.None;
            string sourcePath = null;
            string destinationPath = @"c:\GALNOTIA\Data\Backup";

            resultKey = MessageBox.Show("System will import Backup data from removable device or any other directory. Click OK to perform.", "Import", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
            if (resultKey == DialogResult.OK)
            {
                FolderBrowserDialog fd = new FolderBrowserDialog();
                fd.Description = "Select source folder which contains DORVODOR Backup data ('galnotia_backup.bak' file).";
                fd.RootFolder = Environment.SpecialFolder.MyComputer;
                fd.ShowNewFolderButton = false;
                resultKey = fd.ShowDialog();
                if (resultKey == DialogResult.OK)
                {
                    sourcePath = fd.SelectedPath;

                    // Only that exact file name is looked for in the chosen folder; subfolders are
                    // not searched.
                    if (File.Exists(Path.Combine(sourcePath, "galnotia_backup.bak")))
                    {
                        try
                        {
                            File.Copy(Path.Combine(sourcePath, "galnotia_backup.bak"), destinationPath + "\\galnotia_backup.bak", true);
                            MessageBox.Show("Import completed.", "Import", MessageBoxButtons.OK);
                        }
                        catch
                        {
                            MessageBox.Show("Failed to import Backup data.", "Import", MessageBoxButtons.OK);
                        }
                    }
                    else
                    {
                        MessageBox.Show("Backup file not found.", "Import", MessageBoxButtons.OK);
                    }
                }
            }
        }

        /// <summary>
        /// Unlike the other file actions, export asks for confirmation before the connection string
        /// check. A blocked user therefore sees two message boxes.
        /// </summary>
        private void btnExport_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            string destinationPath = null;
            string sourcePath = @"c:\GALNOTIA\Data\Backup";
            DialogResult exportKey = MessageBox.Show("System will export entire data to removable device or other directory. Click OK to perform.", "Export", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk);
            if (exportKey == DialogResult.OK)
            {
                if (!Program.DB_LOCATION.Contains("demo-server.example;database=galnotia"))
                {
                    // Export copies the existing backup file as it is and does not create a fresh
                    // backup first. If no file exists, the user is told to run a backup.
                    if (File.Exists("c:\\GALNOTIA\\Data\\Backup\\galnotia_backup.bak"))
                    {
                        FolderBrowserDialog fd = new FolderBrowserDialog();
                        fd.Description = "Select destination folder to export system data.";
                        fd.RootFolder = Environment.SpecialFolder.MyComputer;
                        fd.ShowNewFolderButton = false;
                        exportKey = fd.ShowDialog();
                        if (exportKey == DialogResult.OK)
                        {
                            destinationPath = fd.SelectedPath;

                            try
                            {
                                // The copy overwrites a file of the same name in the chosen
                                // folder. Any failure, including a read-only destination, is
                                // reported as a failed export.
                                System.IO.File.Copy(sourcePath + "\\galnotia_backup.bak", Path.Combine(destinationPath, "galnotia_backup.bak"), true);
                                MessageBox.Show("Export completed.", "Export", MessageBoxButtons.OK);
                            }
                            catch
                            {
                                MessageBox.Show("Export failed.", "Export", MessageBoxButtons.OK);
                            }
                        }
                    }
                    else
                    {
                        MessageBox.Show("Backup data not found. Peform Backup first.", "Export", MessageBoxButtons.OK);
                        return;
                    }
                }
                else
                {
                    MessageBox.Show("Please purchase licensed version.", "Export", MessageBoxButtons.OK);
                }
            }
        }

        private void btnNavigator_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            // The navigator form is passed the result of DBClass.GetEmpShortName for the manager
            // id rather than the id itself.
            FormNavigator frmNavigator = new FormNavigator(DBClass.GetEmpShortName(USER_ID));
            frmNavigator.ShowDialog();
            frmNavigator.Dispose();
        }

        private void btnOpenDrawer_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            // Opens the drawer directly through ClassDrawer, with no confirmation and no form.
            ClassDrawer.OpenDrawer();
        }

        private void btnPriceManager_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormPriceManager frmPriceManager = new FormPriceManager();
            frmPriceManager.ShowDialog();
            frmPriceManager.Dispose();
        }

        private void btnUpc_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormUpc frmUpc = new FormUpc();
            frmUpc.ShowDialog();
            frmUpc.Dispose();
        }

        private void btnScratch_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            // The scratch form is given true and the manager id; it is the only form here built
            // with two arguments.
            FormScratch frmScratch = new FormScratch(true, USER_ID);
            frmScratch.ShowDialog();
            frmScratch.Dispose();
        }
    }
}
