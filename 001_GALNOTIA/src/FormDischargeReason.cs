/*
 * Lets a user view, change or clear one employee's stored end reason. On load, showReason fetches
 * the reason from DBClass and fills the text box. Update saves the trimmed, upper-cased text with
 * an SQL UPDATE. If that text is blank, Update falls through to deleteReason, which sets the
 * column to NULL, as the Delete button does. After each successful write the form re-reads the
 * value, so the box shows what the database holds.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Drawing;

namespace GALNOTIA
{
    public class FormDischargeReason : Form
    {
        private IContainer components;
        private Panel panelMain;
        private Label labelDischargeReason;
        private Button btnDelete;
        private Button btnUpdate;
        private Button btnExit;
        private TextBox txtReason;

        /// <summary>
        /// Kept as text; SqlUserId turns it into the numeric key that is spliced into both UPDATE
        /// statements.
        /// </summary>
        private string userId;
        public FormDischargeReason(string userId)
        {
            InitializeComponent();
            this.userId = userId;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.panelMain = new Panel();
            this.labelDischargeReason = new Label();
            this.btnDelete = new Button();
            this.btnUpdate = new Button();
            this.btnExit = new Button();
            this.txtReason = new TextBox();
            this.panelMain.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = SystemColors.ControlDark;
            this.panelMain.Controls.Add(this.labelDischargeReason);
            this.panelMain.Controls.Add(this.btnDelete);
            this.panelMain.Controls.Add(this.btnUpdate);
            this.panelMain.Controls.Add(this.btnExit);
            this.panelMain.Controls.Add(this.txtReason);
            this.panelMain.Location = new Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new Size(590, 374);
            this.panelMain.TabIndex = 1;
            // 
            // labelDischargeReason
            // 
            this.labelDischargeReason.AutoSize = true;
            this.labelDischargeReason.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.labelDischargeReason.Location = new Point(19, 18);
            this.labelDischargeReason.Name = "labelDischargeReason";
            this.labelDischargeReason.Size = new Size(141, 17);
            this.labelDischargeReason.TabIndex = 4;
            this.labelDischargeReason.Text = "Reason of Discharge";
            // 
            // btnDelete
            // 
            this.btnDelete.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnDelete.Location = new Point(352, 281);
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Size = new Size(70, 70);
            this.btnDelete.TabIndex = 3;
            this.btnDelete.Text = "Delete";
            this.btnDelete.UseVisualStyleBackColor = true;
            this.btnDelete.Click += new EventHandler(this.btnDelete_Click);
            // 
            // btnUpdate
            // 
            this.btnUpdate.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnUpdate.Location = new Point(428, 281);
            this.btnUpdate.Name = "btnUpdate";
            this.btnUpdate.Size = new Size(70, 70);
            this.btnUpdate.TabIndex = 2;
            this.btnUpdate.Text = "Update";
            this.btnUpdate.UseVisualStyleBackColor = true;
            this.btnUpdate.Click += new EventHandler(this.btnUpdate_Click);
            // 
            // btnExit
            // 
            this.btnExit.Font = new Font("Microsoft Sans Serif", 10F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.btnExit.Location = new Point(504, 281);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new Size(70, 70);
            this.btnExit.TabIndex = 1;
            this.btnExit.Text = "Exit";
            this.btnExit.UseVisualStyleBackColor = true;
            this.btnExit.Click += new EventHandler(this.btnExit_Click);
            // 
            // txtReason
            // 
            this.txtReason.Font = new Font("Microsoft Sans Serif", 12F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
            this.txtReason.Location = new Point(18, 38);
            this.txtReason.MaxLength = 100;
            this.txtReason.Multiline = true;
            this.txtReason.Name = "txtReason";
            this.txtReason.Size = new Size(556, 237);
            this.txtReason.TabIndex = 0;
            // 
            // FormDischargeReason
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = SystemColors.ControlDarkDark;
            this.ClientSize = new Size(614, 398);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormDischargeReason";
            this.Text = "FormDischargeReason";
            this.Load += new EventHandler(this.FormDischargeReason_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            this.ResumeLayout(false);
        }

        private void FormDischargeReason_Load(object sender, EventArgs e)
        {
            showReason();
        }

        /// <summary>
        /// Reads the stored reason fresh each time; it runs on load and after every successful
        /// write, so the box shows the saved form of the text, such as its upper-cased version.
        /// </summary>
        private void showReason()
        {
            string reason = DBClass.GetEndReason(userId);
            txtReason.Text = reason;
        }

        private void btnExit_Click(object sender, EventArgs e)
        {
            this.Close();
	    }

        private void btnUpdate_Click(object sender, EventArgs e)
        {
            // Trimming and upper-casing happen before the blank check, so "  left early " is
            // stored as "LEFT EARLY" and "   " counts as empty.
            string reason = txtReason.Text.Trim().ToUpper();
            if (reason.Length > 0)
            {
                string SqlCommand = null;
                // Single quotes are doubled so a reason like O'NEIL stays inside one SQL string
                // literal.
                SqlCommand = "UPDATE tblEMPLOYEE SET ENDREASON = '" + reason.Replace("'", "''") + "' WHERE USERID = " + SqlUserId();
                bool result = DBClass.UpdateData(SqlCommand);
                if (result == true)
                {
                    showReason();
                    MessageBox.Show(this, "Updated.", "Discharge Reason", MessageBoxButtons.OK);
                }
                else
                {
                    MessageBox.Show(this, "Failed to update.", "Discharge Reason", MessageBoxButtons.OK);
                }
            }
            else
            {
                // Blank text clears the column to NULL rather than storing an empty string.
                deleteReason();
            }
        }

        private void deleteReason()
        {
            string SqlCommand = null;
            SqlCommand = "UPDATE tblEMPLOYEE SET ENDREASON = NULL WHERE USERID = " + SqlUserId();
            bool result = DBClass.UpdateData(SqlCommand);
            if (result == true)
            {
                showReason();
                MessageBox.Show(this, "Deleted.", "Discharge Reason", MessageBoxButtons.OK);
            }
            else
            {
                MessageBox.Show(this, "Failed to delete.", "Discharge Reason", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Returns the id as digits when it parses as a long, otherwise the literal NULL; in SQL,
        /// USERID = NULL is never true, so the UPDATE then matches no row.
        /// </summary>
        private string SqlUserId()
        {
            long id;
            return long.TryParse(userId, out id) ? id.ToString() : "NULL";
        }

        private void btnDelete_Click(object sender, EventArgs e)
        {
            deleteReason();
        }
    }
}
