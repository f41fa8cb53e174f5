using System;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Registers this machine as a station: its tblSTATION row (STATION_NAME, PPC_CLIENT_ID,
    /// PPC_USER_PW). When PAYwarePC is enabled, the station's PAYware cashier is created and its
    /// password stored in PPC_USER_PW.
    /// </summary>
    public partial class FormStation : Form
    {
        private bool registered = false;

        public FormStation()
        {
            InitializeComponent();
        }

        public bool GetRegistered()
        {
            return registered;
        }

        private void FormStation_Load(object sender, EventArgs e)
        {
            ShowStation();
        }

        private void ShowStation()
        {
            registered = DBClass.IsStationRegistered(Environment.MachineName);
            labelStationName.Text = Environment.MachineName;
            txtClientId.Text = DBClass.getStationValue(Environment.MachineName, "PPC_CLIENT_ID");
            labelStatus.Text = registered ? "Registered." : "Not registered.";
        }

        private void txtClientId_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            FormNumberPad pad = new FormNumberPad(8);
            pad.ShowDialog(this);
            if (pad.GetInputValue() != null)
            {
                txtClientId.Text = pad.GetInputValue();
            }
            pad.Dispose();
        }

        private void btnRegister_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            string message = Register(txtClientId.Text);
            ShowStation();
            MessageBox.Show(this, message, "Station", MessageBoxButtons.OK);
        }

        /// <summary>
        /// Writes the station row with the PAYware client id and, when PAYwarePC is enabled, the
        /// password of the station's PAYware cashier. Returns the message to show.
        /// </summary>
        internal string Register(string clientId)
        {
            string stationName = Environment.MachineName;

            if (clientId.Length == 0)
            {
                return "Enter the PAYware client ID.";
            }
            if (!DBClass.SetStation(stationName, clientId, DBClass.getStationValue(stationName, "PPC_USER_PW")))
            {
                return "Failed to register.";
            }
            if (Convert.ToBoolean(DBClass.getConfig("ENABLE_PPC")))
            {
                if (!ClassPPC.CreatePPCUserAndPasswordForStation(clientId)
                    || !DBClass.SetStation(stationName, clientId, ClassPPC.GetStrongPassword()))
                {
                    return "Failed to create the PAYware user of this station.";
                }
            }
            registered = true;
            return "Registered.";
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            ClassSound.PlayDefault();
            Close();
        }
    }
}
