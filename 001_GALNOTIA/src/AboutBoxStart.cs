using System;
using System.Windows.Forms;

namespace GALNOTIA
{
    /// <summary>
    /// Splash window shown while FormSignOff starts the station. FormSignOff advances the static
    /// progress bar pBar one step per start stage.
    /// </summary>
    public partial class AboutBoxStart : Form
    {
        public AboutBoxStart()
        {
            InitializeComponent();

            labelProductName.Text = Program.NAME;
            labelVersion.Text = "Version " + Program.VERSION;
            labelLicensedTo.Text = "Licensed to: " + RXPPM.LICENSED_ENTITY;
        }
    }
}
