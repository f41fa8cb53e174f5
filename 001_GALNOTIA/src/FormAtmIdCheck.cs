/*
 * A borderless dialog that takes a customer ID either from a card swipe typed into a text box or
 * from a last name entered on an on-screen keyboard. The first character typed starts a one-second
 * timer, and when it fires the box's text becomes the result and the form closes. Callers read the
 * result with GetIdTrackData after the form closes: it is empty after Cancel and stays null if the
 * form closes by any other path.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;
using MiviTia_Installer;

namespace GALNOTIA {
    public class FormAtmIdCheck : Form {
        private IContainer components;
        private Panel panelMain;
        private Button btnCancel;
        private Label lblSwipeId;
        private TextBox txtIdTrackData;
        private Button btnManual;
        private Timer WAIT_TIMER;
        private string ID_TRACK_DATA;
        private bool READING;

        protected override void Dispose(bool disposing) {
            if (disposing && components != null)
                components.Dispose();
            base.Dispose(disposing);
        }

        private void InitializeComponent() {
            panelMain = new Panel();
            lblSwipeId = new Label();
            txtIdTrackData = new TextBox();
            btnCancel = new Button();
            btnManual = new Button();
            panelMain.SuspendLayout();
            SuspendLayout();

            panelMain.BackColor = System.Drawing.SystemColors.ControlDark;
            panelMain.Controls.Add(btnManual);
            panelMain.Controls.Add(lblSwipeId);
            panelMain.Controls.Add(txtIdTrackData);
            panelMain.Controls.Add(btnCancel);
            panelMain.Location = new System.Drawing.Point(12, 12);
            panelMain.Name = "panelMain";
            panelMain.Size = new System.Drawing.Size(332, 229);
            panelMain.TabIndex = 0;
            panelMain.Click += new EventHandler(panelMain_Click);

            lblSwipeId.AutoSize = true;
            lblSwipeId.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblSwipeId.ForeColor = System.Drawing.Color.Lime;
            lblSwipeId.Location = new System.Drawing.Point(39, 68);
            lblSwipeId.Name = "lblSwipeId";
            lblSwipeId.Size = new System.Drawing.Size(250, 31);
            lblSwipeId.TabIndex = 3;
            lblSwipeId.Text = "Swipe customer ID.";
            lblSwipeId.Click += new EventHandler(lblSwipeId_Click);

            txtIdTrackData.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            txtIdTrackData.Location = new System.Drawing.Point(45, 14);
            txtIdTrackData.Name = "txtIdTrackData";
            txtIdTrackData.Size = new System.Drawing.Size(244, 38);
            txtIdTrackData.TabIndex = 2;
            txtIdTrackData.TextChanged += new EventHandler(txtIdTrackData_TextChanged);

            btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            btnCancel.Location = new System.Drawing.Point(183, 152);
            btnCancel.Name = "btnCancel";
            btnCancel.Size = new System.Drawing.Size(146, 74);
            btnCancel.TabIndex = 0;
            btnCancel.Text = "Cancel";
            btnCancel.UseVisualStyleBackColor = true;
            btnCancel.Click += new EventHandler(btnCancel_Click);

            btnManual.Font = new System.Drawing.Font("Microsoft Sans Serif", 20F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            btnManual.Location = new System.Drawing.Point(3, 152);
            btnManual.Name = "btnManual";
            btnManual.Size = new System.Drawing.Size(146, 74);
            btnManual.TabIndex = 4;
            btnManual.Text = "Manual";
            btnManual.UseVisualStyleBackColor = true;
            btnManual.Click += new EventHandler(btnManual_Click);

            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            BackColor = System.Drawing.SystemColors.ControlDarkDark;
            ClientSize = new System.Drawing.Size(356, 253);
            Controls.Add(panelMain);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            Name = "FormAtmIdCheck";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "FormAtmIdCheck";
            Load += new EventHandler(FormAtmIdCheck_Load);
            panelMain.ResumeLayout(false);
            panelMain.PerformLayout();
            ResumeLayout(false);
        }

        public FormAtmIdCheck() {
            InitializeComponent();
        }

        /// <summary>
        /// Load resets the result and builds the timer without starting it, so the first keystroke
        /// can start it.
        /// </summary>
        private void FormAtmIdCheck_Load(object sender, EventArgs e) {
            ID_TRACK_DATA = null;
            SetTimer();
            txtIdTrackData.Select();
        }

        public string GetIdTrackData() {
            return ID_TRACK_DATA;
        }

        private void SetTimer() {
            WAIT_TIMER = new Timer();
            WAIT_TIMER.Interval = 1000;
            WAIT_TIMER.Tick += new EventHandler(WAIT_TIMER_Tick);
        }

        /// <summary>
        /// This fires once, one second after the first character; whatever has arrived by then is
        /// taken as the whole swipe, stripped of trailing CR/LF, and the box is masked before
        /// closing.
        /// </summary>
        private void WAIT_TIMER_Tick(object sender, EventArgs e) {
            WAIT_TIMER.Stop();
            if (READING) {
                ID_TRACK_DATA = txtIdTrackData.Text;
                txtIdTrackData.Text = "****************";
                ID_TRACK_DATA = ID_TRACK_DATA.TrimEnd('\r', '\n');
                try { WAIT_TIMER.Dispose(); } catch { }
                Close();
            }
            READING = false;
        }

        private void panelMain_Click(object sender, EventArgs e) {
            txtIdTrackData.Clear();
            txtIdTrackData.Select();
        }

        private void lblSwipeId_Click(object sender, EventArgs e) {
            txtIdTrackData.Clear();
            txtIdTrackData.Select();
        }

        private void txtIdTrackData_TextChanged(object sender, EventArgs e) {
            // The Enabled and READING checks keep later characters of the same swipe from
            // restarting the timer.
            if (!WAIT_TIMER.Enabled && txtIdTrackData.Text.Length > 0 && !READING) {
                ClassDisplay.PrintMessages("VERIFYING ID", "PLEASE WAIT");
                READING = true;
                WAIT_TIMER.Start();
                Cursor = Cursors.WaitCursor;
            }
        }

        private void btnCancel_Click(object sender, EventArgs e) {
            ID_TRACK_DATA = "";
            try { WAIT_TIMER.Dispose(); } catch { }
            Close();
        }

        private void btnManual_Click(object sender, EventArgs e) {
            FormKeyboard f = new FormKeyboard("ENTER LAST NAME", 20);
            f.ShowDialog();
            ID_TRACK_DATA = f.GetValue();
            f.Dispose();
            // An empty or null keyboard result sets the result to empty and returns focus to the
            // box for a swipe instead of closing.
            if (ID_TRACK_DATA != null && ID_TRACK_DATA.Length > 0) {
                READING = true;
                Close();
            }
            else {
                ID_TRACK_DATA = "";
                txtIdTrackData.Clear();
                txtIdTrackData.Select();
            }
        }
    }
}
