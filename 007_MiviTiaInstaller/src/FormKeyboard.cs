/*
 * An on-screen keyboard dialog that edits one line of text and hands back the result. The
 * constructor stores the starting text and character limit, Load copies that text into the text
 * box, and the key buttons append to it or trim it, each playing a click sound first. The Enter
 * buttons or the Return key store the trimmed text, or null if it is blank, and close the form;
 * the CLR and ESC buttons close it with null. Callers read the outcome through GetValue after the
 * form closes.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Installer.Audio;

namespace MiviTia_Installer
{
	public class FormKeyboard : Form
	{
		private System.ComponentModel.IContainer components;

		private Panel panel1;

		private Button b_CapsLock;

		private Button b_semiColon;

		private Button b_A;

		private Button b_D;

		private Button b_F;

		private Button b_H;

		private Button b_equals;

		private Button b_J;

		private Button b_L;

		private Button b_K;

		private Button b_lquote;

		private Button b_squareBrace;

		private Button b_rsquareBrace;

		private Button b_escape;

		private Button b_TAB;

		private Button b_Z;

		private Button b_E;

		private Button b_T;

		private Button b_U;

		private Button b_O;

		private Button b_caret;

		private Button b_W;

		private Button b_R;

		private Button b_Y2;

		private Button b_I;

		private Button b_DELETE;

		private Button b_QstnMark;

		private Button b_X;

		private Button b_C;

		private Button b_V;

		private Button b_comma;

		private Button b_dot;

		private Button b_shift;

		private Button b_ctrl;

		private Button b_Alt;

		private Button b_SPACE;

		private Button b_CLEAR;

		private Button b_Enter2;

		private TextBox textBox1;

		/// <summary>
		/// Result read by GetValue: the trimmed text after Enter, or null after a cancel, after
		/// blank text, or before anything closes the form.
		/// </summary>
		private string _Reply;

		/// <summary>
		/// Starting text from the constructor; it is shown only once the form loads.
		/// </summary>
		private string _OriginalText;

		private Button b_FControl;

		/// <summary>
		/// Button most recently routed to b_fKey_Click, set at the start of each such call.
		/// </summary>
		private Button lastKey;

		private Button b_ShiftCapsLock;

		private Button b_fSlshFromKP;

		private Button b_backSpce;

		private Button b_32;

		[System.Diagnostics.DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			// InitializeComponent never creates the components container, so this null check skips
			// it.
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		[System.Diagnostics.DebuggerStepThrough()]
		private void InitializeComponent()
		{
            this.panel1 = new System.Windows.Forms.Panel();
            this.b_Enter2 = new System.Windows.Forms.Button();
            this.b_CLEAR = new System.Windows.Forms.Button();
            this.b_SPACE = new System.Windows.Forms.Button();
            this.b_Alt = new System.Windows.Forms.Button();
            this.b_ctrl = new System.Windows.Forms.Button();
            this.b_shift = new System.Windows.Forms.Button();
            this.b_FControl = new System.Windows.Forms.Button();
            this.b_dot = new System.Windows.Forms.Button();
            this.b_comma = new System.Windows.Forms.Button();
            this.b_V = new System.Windows.Forms.Button();
            this.b_QstnMark = new System.Windows.Forms.Button();
            this.b_C = new System.Windows.Forms.Button();
            this.b_X = new System.Windows.Forms.Button();
            this.b_DELETE = new System.Windows.Forms.Button();
            this.textBox1 = new System.Windows.Forms.TextBox();
            this.b_I = new System.Windows.Forms.Button();
            this.b_Y2 = new System.Windows.Forms.Button();
            this.b_R = new System.Windows.Forms.Button();
            this.b_W = new System.Windows.Forms.Button();
            this.b_ShiftCapsLock = new System.Windows.Forms.Button();
            this.b_caret = new System.Windows.Forms.Button();
            this.b_Z = new System.Windows.Forms.Button();
            this.b_O = new System.Windows.Forms.Button();
            this.b_U = new System.Windows.Forms.Button();
            this.b_T = new System.Windows.Forms.Button();
            this.b_E = new System.Windows.Forms.Button();
            this.b_TAB = new System.Windows.Forms.Button();
            this.b_escape = new System.Windows.Forms.Button();
            this.b_rsquareBrace = new System.Windows.Forms.Button();
            this.b_squareBrace = new System.Windows.Forms.Button();
            this.b_lquote = new System.Windows.Forms.Button();
            this.b_equals = new System.Windows.Forms.Button();
            this.b_fSlshFromKP = new System.Windows.Forms.Button();
            this.b_32 = new System.Windows.Forms.Button();
            this.b_K = new System.Windows.Forms.Button();
            this.b_L = new System.Windows.Forms.Button();
            this.b_J = new System.Windows.Forms.Button();
            this.b_H = new System.Windows.Forms.Button();
            this.b_backSpce = new System.Windows.Forms.Button();
            this.b_F = new System.Windows.Forms.Button();
            this.b_D = new System.Windows.Forms.Button();
            this.b_A = new System.Windows.Forms.Button();
            this.b_semiColon = new System.Windows.Forms.Button();
            this.b_CapsLock = new System.Windows.Forms.Button();
            this.panel1.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel1
            // 
            this.panel1.BackColor = System.Drawing.SystemColors.ControlDark;
            this.panel1.Controls.Add(this.b_CapsLock);
            this.panel1.Controls.Add(this.b_Enter2);
            this.panel1.Controls.Add(this.b_CLEAR);
            this.panel1.Controls.Add(this.b_SPACE);
            this.panel1.Controls.Add(this.b_Alt);
            this.panel1.Controls.Add(this.b_ctrl);
            this.panel1.Controls.Add(this.b_shift);
            this.panel1.Controls.Add(this.b_FControl);
            this.panel1.Controls.Add(this.b_dot);
            this.panel1.Controls.Add(this.b_comma);
            this.panel1.Controls.Add(this.b_V);
            this.panel1.Controls.Add(this.b_QstnMark);
            this.panel1.Controls.Add(this.b_C);
            this.panel1.Controls.Add(this.b_X);
            this.panel1.Controls.Add(this.b_DELETE);
            this.panel1.Controls.Add(this.textBox1);
            this.panel1.Controls.Add(this.b_I);
            this.panel1.Controls.Add(this.b_Y2);
            this.panel1.Controls.Add(this.b_R);
            this.panel1.Controls.Add(this.b_W);
            this.panel1.Controls.Add(this.b_ShiftCapsLock);
            this.panel1.Controls.Add(this.b_caret);
            this.panel1.Controls.Add(this.b_Z);
            this.panel1.Controls.Add(this.b_O);
            this.panel1.Controls.Add(this.b_U);
            this.panel1.Controls.Add(this.b_T);
            this.panel1.Controls.Add(this.b_E);
            this.panel1.Controls.Add(this.b_TAB);
            this.panel1.Controls.Add(this.b_escape);
            this.panel1.Controls.Add(this.b_rsquareBrace);
            this.panel1.Controls.Add(this.b_squareBrace);
            this.panel1.Controls.Add(this.b_lquote);
            this.panel1.Controls.Add(this.b_equals);
            this.panel1.Controls.Add(this.b_fSlshFromKP);
            this.panel1.Controls.Add(this.b_32);
            this.panel1.Controls.Add(this.b_K);
            this.panel1.Controls.Add(this.b_L);
            this.panel1.Controls.Add(this.b_J);
            this.panel1.Controls.Add(this.b_H);
            this.panel1.Controls.Add(this.b_backSpce);
            this.panel1.Controls.Add(this.b_F);
            this.panel1.Controls.Add(this.b_D);
            this.panel1.Controls.Add(this.b_A);
            this.panel1.Controls.Add(this.b_semiColon);
            this.panel1.Location = new System.Drawing.Point(12, 12);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(738, 370);
            this.panel1.TabIndex = 0;
            // 
            // b_Enter2
            // 
            this.b_Enter2.BackColor = System.Drawing.Color.Gray;
            this.b_Enter2.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_Enter2.ForeColor = System.Drawing.Color.White;
            this.b_Enter2.Location = new System.Drawing.Point(511, 247);
            this.b_Enter2.Name = "b_Enter2";
            this.b_Enter2.Size = new System.Drawing.Size(223, 60);
            this.b_Enter2.TabIndex = 99;
            this.b_Enter2.TabStop = false;
            this.b_Enter2.Text = "Enter";
            this.b_Enter2.UseVisualStyleBackColor = false;
            this.b_Enter2.Click += new System.EventHandler(this.b_Enter2_Click);
            // 
            // b_CLEAR
            // 
            this.b_CLEAR.BackColor = System.Drawing.Color.Gray;
            this.b_CLEAR.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_CLEAR.ForeColor = System.Drawing.Color.White;
            this.b_CLEAR.Location = new System.Drawing.Point(533, 306);
            this.b_CLEAR.Name = "b_CLEAR";
            this.b_CLEAR.Size = new System.Drawing.Size(201, 60);
            this.b_CLEAR.TabIndex = 98;
            this.b_CLEAR.TabStop = false;
            this.b_CLEAR.Text = "CLR";
            this.b_CLEAR.UseVisualStyleBackColor = false;
            this.b_CLEAR.Click += new System.EventHandler(this.b_del_Click);
            // 
            // b_SPACE
            // 
            this.b_SPACE.BackColor = System.Drawing.Color.Gray;
            this.b_SPACE.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_SPACE.ForeColor = System.Drawing.Color.White;
            this.b_SPACE.Location = new System.Drawing.Point(631, 128);
            this.b_SPACE.Name = "b_SPACE";
            this.b_SPACE.Size = new System.Drawing.Size(103, 60);
            this.b_SPACE.TabIndex = 97;
            this.b_SPACE.TabStop = false;
            this.b_SPACE.Text = "SPACE";
            this.b_SPACE.UseVisualStyleBackColor = false;
            this.b_SPACE.Click += new System.EventHandler(this.b_SPACE_Click);
            // 
            // b_Alt
            // 
            this.b_Alt.BackColor = System.Drawing.Color.Gray;
            this.b_Alt.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_Alt.ForeColor = System.Drawing.Color.White;
            this.b_Alt.Location = new System.Drawing.Point(543, 69);
            this.b_Alt.Name = "b_Alt";
            this.b_Alt.Size = new System.Drawing.Size(60, 60);
            this.b_Alt.TabIndex = 96;
            this.b_Alt.TabStop = false;
            this.b_Alt.Text = "Alt";
            this.b_Alt.UseVisualStyleBackColor = false;
            this.b_Alt.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_ctrl
            // 
            this.b_ctrl.BackColor = System.Drawing.Color.Gray;
            this.b_ctrl.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_ctrl.ForeColor = System.Drawing.Color.White;
            this.b_ctrl.Location = new System.Drawing.Point(483, 69);
            this.b_ctrl.Name = "b_ctrl";
            this.b_ctrl.Size = new System.Drawing.Size(60, 60);
            this.b_ctrl.TabIndex = 95;
            this.b_ctrl.TabStop = false;
            this.b_ctrl.Text = "Ctrl";
            this.b_ctrl.UseVisualStyleBackColor = false;
            this.b_ctrl.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_shift
            // 
            this.b_shift.BackColor = System.Drawing.Color.Gray;
            this.b_shift.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_shift.ForeColor = System.Drawing.Color.White;
            this.b_shift.Location = new System.Drawing.Point(423, 69);
            this.b_shift.Name = "b_shift";
            this.b_shift.Size = new System.Drawing.Size(60, 60);
            this.b_shift.TabIndex = 94;
            this.b_shift.TabStop = false;
            this.b_shift.Text = "Shift";
            this.b_shift.UseVisualStyleBackColor = false;
            this.b_shift.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_FControl
            // 
            this.b_FControl.BackColor = System.Drawing.Color.Gray;
            this.b_FControl.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_FControl.ForeColor = System.Drawing.Color.White;
            this.b_FControl.Location = new System.Drawing.Point(363, 69);
            this.b_FControl.Name = "b_FControl";
            this.b_FControl.Size = new System.Drawing.Size(60, 60);
            this.b_FControl.TabIndex = 93;
            this.b_FControl.TabStop = false;
            this.b_FControl.Text = "F12";
            this.b_FControl.UseVisualStyleBackColor = false;
            this.b_FControl.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_dot
            // 
            this.b_dot.BackColor = System.Drawing.Color.Gray;
            this.b_dot.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_dot.ForeColor = System.Drawing.Color.White;
            this.b_dot.Location = new System.Drawing.Point(303, 69);
            this.b_dot.Name = "b_dot";
            this.b_dot.Size = new System.Drawing.Size(60, 60);
            this.b_dot.TabIndex = 92;
            this.b_dot.TabStop = false;
            this.b_dot.Text = "F11";
            this.b_dot.UseVisualStyleBackColor = false;
            this.b_dot.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_comma
            // 
            this.b_comma.BackColor = System.Drawing.Color.Gray;
            this.b_comma.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_comma.ForeColor = System.Drawing.Color.White;
            this.b_comma.Location = new System.Drawing.Point(243, 69);
            this.b_comma.Name = "b_comma";
            this.b_comma.Size = new System.Drawing.Size(60, 60);
            this.b_comma.TabIndex = 91;
            this.b_comma.TabStop = false;
            this.b_comma.Text = "F10";
            this.b_comma.UseVisualStyleBackColor = false;
            this.b_comma.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_V
            // 
            this.b_V.BackColor = System.Drawing.Color.Gray;
            this.b_V.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_V.ForeColor = System.Drawing.Color.White;
            this.b_V.Location = new System.Drawing.Point(183, 69);
            this.b_V.Name = "b_V";
            this.b_V.Size = new System.Drawing.Size(60, 60);
            this.b_V.TabIndex = 90;
            this.b_V.TabStop = false;
            this.b_V.Text = "F9";
            this.b_V.UseVisualStyleBackColor = false;
            this.b_V.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_QstnMark
            // 
            this.b_QstnMark.BackColor = System.Drawing.Color.Gray;
            this.b_QstnMark.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_QstnMark.ForeColor = System.Drawing.Color.White;
            this.b_QstnMark.Location = new System.Drawing.Point(123, 69);
            this.b_QstnMark.Name = "b_QstnMark";
            this.b_QstnMark.Size = new System.Drawing.Size(60, 60);
            this.b_QstnMark.TabIndex = 89;
            this.b_QstnMark.TabStop = false;
            this.b_QstnMark.Text = "F8";
            this.b_QstnMark.UseVisualStyleBackColor = false;
            this.b_QstnMark.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_C
            // 
            this.b_C.BackColor = System.Drawing.Color.Gray;
            this.b_C.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_C.ForeColor = System.Drawing.Color.White;
            this.b_C.Location = new System.Drawing.Point(63, 69);
            this.b_C.Name = "b_C";
            this.b_C.Size = new System.Drawing.Size(60, 60);
            this.b_C.TabIndex = 88;
            this.b_C.TabStop = false;
            this.b_C.Text = "F7";
            this.b_C.UseVisualStyleBackColor = false;
            this.b_C.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_X
            // 
            this.b_X.BackColor = System.Drawing.Color.Gray;
            this.b_X.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_X.ForeColor = System.Drawing.Color.White;
            this.b_X.Location = new System.Drawing.Point(3, 69);
            this.b_X.Name = "b_X";
            this.b_X.Size = new System.Drawing.Size(60, 60);
            this.b_X.TabIndex = 87;
            this.b_X.TabStop = false;
            this.b_X.Text = "F6";
            this.b_X.UseVisualStyleBackColor = false;
            this.b_X.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_DELETE
            // 
            this.b_DELETE.BackColor = System.Drawing.Color.Gray;
            this.b_DELETE.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_DELETE.ForeColor = System.Drawing.Color.White;
            this.b_DELETE.Location = new System.Drawing.Point(603, 69);
            this.b_DELETE.Name = "b_DELETE";
            this.b_DELETE.Size = new System.Drawing.Size(131, 60);
            this.b_DELETE.TabIndex = 86;
            this.b_DELETE.TabStop = false;
            this.b_DELETE.Text = "Del";
            this.b_DELETE.UseVisualStyleBackColor = false;
            this.b_DELETE.Click += new System.EventHandler(this.b_back_Click);
            // 
            // textBox1
            // 
            this.textBox1.Font = new System.Drawing.Font("Microsoft Sans Serif", 30F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.textBox1.Location = new System.Drawing.Point(3, 3);
            this.textBox1.MaxLength = 30;
            this.textBox1.Name = "textBox1";
            this.textBox1.Size = new System.Drawing.Size(732, 53);
            this.textBox1.TabIndex = 85;
            this.textBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            this.textBox1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textBox1_KeyDown);
            // 
            // b_I
            // 
            this.b_I.BackColor = System.Drawing.Color.Gray;
            this.b_I.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_I.Location = new System.Drawing.Point(123, 306);
            this.b_I.Name = "b_I";
            this.b_I.Size = new System.Drawing.Size(410, 60);
            this.b_I.TabIndex = 84;
            this.b_I.TabStop = false;
            this.b_I.Text = "SPACE";
            this.b_I.UseVisualStyleBackColor = false;
            this.b_I.Click += new System.EventHandler(this.b_SPACE_Click);
            // 
            // b_Y2
            // 
            this.b_Y2.BackColor = System.Drawing.Color.Gray;
            this.b_Y2.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_Y2.ForeColor = System.Drawing.Color.White;
            this.b_Y2.Location = new System.Drawing.Point(451, 247);
            this.b_Y2.Name = "b_Y2";
            this.b_Y2.Size = new System.Drawing.Size(60, 60);
            this.b_Y2.TabIndex = 81;
            this.b_Y2.TabStop = false;
            this.b_Y2.Text = "F2";
            this.b_Y2.UseVisualStyleBackColor = false;
            this.b_Y2.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_R
            // 
            this.b_R.BackColor = System.Drawing.Color.Gray;
            this.b_R.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_R.ForeColor = System.Drawing.Color.White;
            this.b_R.Location = new System.Drawing.Point(391, 247);
            this.b_R.Name = "b_R";
            this.b_R.Size = new System.Drawing.Size(60, 60);
            this.b_R.TabIndex = 80;
            this.b_R.TabStop = false;
            this.b_R.Text = "F5";
            this.b_R.UseVisualStyleBackColor = false;
            this.b_R.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_W
            // 
            this.b_W.BackColor = System.Drawing.Color.Gray;
            this.b_W.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_W.ForeColor = System.Drawing.Color.White;
            this.b_W.Location = new System.Drawing.Point(331, 247);
            this.b_W.Name = "b_W";
            this.b_W.Size = new System.Drawing.Size(60, 60);
            this.b_W.TabIndex = 79;
            this.b_W.TabStop = false;
            this.b_W.Text = "F4";
            this.b_W.UseVisualStyleBackColor = false;
            this.b_W.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_ShiftCapsLock
            // 
            this.b_ShiftCapsLock.BackColor = System.Drawing.Color.Gray;
            this.b_ShiftCapsLock.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_ShiftCapsLock.ForeColor = System.Drawing.Color.White;
            this.b_ShiftCapsLock.Location = new System.Drawing.Point(271, 247);
            this.b_ShiftCapsLock.Name = "b_ShiftCapsLock";
            this.b_ShiftCapsLock.Size = new System.Drawing.Size(60, 60);
            this.b_ShiftCapsLock.TabIndex = 78;
            this.b_ShiftCapsLock.TabStop = false;
            this.b_ShiftCapsLock.Text = "F3";
            this.b_ShiftCapsLock.UseVisualStyleBackColor = false;
            this.b_ShiftCapsLock.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_caret
            // 
            this.b_caret.BackColor = System.Drawing.Color.Gray;
            this.b_caret.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_caret.ForeColor = System.Drawing.Color.White;
            this.b_caret.Location = new System.Drawing.Point(211, 247);
            this.b_caret.Name = "b_caret";
            this.b_caret.Size = new System.Drawing.Size(60, 60);
            this.b_caret.TabIndex = 77;
            this.b_caret.TabStop = false;
            this.b_caret.Text = "F2";
            this.b_caret.UseVisualStyleBackColor = false;
            this.b_caret.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_Z
            // 
            this.b_Z.BackColor = System.Drawing.Color.Gray;
            this.b_Z.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_Z.ForeColor = System.Drawing.Color.White;
            this.b_Z.Location = new System.Drawing.Point(151, 247);
            this.b_Z.Name = "b_Z";
            this.b_Z.Size = new System.Drawing.Size(60, 60);
            this.b_Z.TabIndex = 76;
            this.b_Z.TabStop = false;
            this.b_Z.Text = "F1";
            this.b_Z.UseVisualStyleBackColor = false;
            this.b_Z.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_O
            // 
            this.b_O.BackColor = System.Drawing.Color.Gray;
            this.b_O.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_O.ForeColor = System.Drawing.Color.White;
            this.b_O.Location = new System.Drawing.Point(91, 247);
            this.b_O.Name = "b_O";
            this.b_O.Size = new System.Drawing.Size(60, 60);
            this.b_O.TabIndex = 75;
            this.b_O.TabStop = false;
            this.b_O.Text = "ESC";
            this.b_O.UseVisualStyleBackColor = false;
            this.b_O.Click += new System.EventHandler(this.b_del_Click);
            // 
            // b_U
            // 
            this.b_U.BackColor = System.Drawing.Color.Gray;
            this.b_U.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_U.ForeColor = System.Drawing.Color.White;
            this.b_U.Location = new System.Drawing.Point(543, 188);
            this.b_U.Name = "b_U";
            this.b_U.Size = new System.Drawing.Size(60, 60);
            this.b_U.TabIndex = 74;
            this.b_U.TabStop = false;
            this.b_U.Text = "-";
            this.b_U.UseVisualStyleBackColor = false;
            this.b_U.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_T
            // 
            this.b_T.BackColor = System.Drawing.Color.Gray;
            this.b_T.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_T.ForeColor = System.Drawing.Color.White;
            this.b_T.Location = new System.Drawing.Point(483, 188);
            this.b_T.Name = "b_T";
            this.b_T.Size = new System.Drawing.Size(60, 60);
            this.b_T.TabIndex = 73;
            this.b_T.TabStop = false;
            this.b_T.Text = ">";
            this.b_T.UseVisualStyleBackColor = false;
            this.b_T.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_E
            // 
            this.b_E.BackColor = System.Drawing.Color.Gray;
            this.b_E.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_E.ForeColor = System.Drawing.Color.White;
            this.b_E.Location = new System.Drawing.Point(423, 188);
            this.b_E.Name = "b_E";
            this.b_E.Size = new System.Drawing.Size(60, 60);
            this.b_E.TabIndex = 72;
            this.b_E.TabStop = false;
            this.b_E.Text = ".";
            this.b_E.UseVisualStyleBackColor = false;
            this.b_E.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_TAB
            // 
            this.b_TAB.BackColor = System.Drawing.Color.Gray;
            this.b_TAB.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_TAB.ForeColor = System.Drawing.Color.White;
            this.b_TAB.Location = new System.Drawing.Point(363, 188);
            this.b_TAB.Name = "b_TAB";
            this.b_TAB.Size = new System.Drawing.Size(60, 60);
            this.b_TAB.TabIndex = 71;
            this.b_TAB.TabStop = false;
            this.b_TAB.Text = "TAB";
            this.b_TAB.UseVisualStyleBackColor = false;
            this.b_TAB.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_escape
            // 
            this.b_escape.BackColor = System.Drawing.Color.Gray;
            this.b_escape.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_escape.ForeColor = System.Drawing.Color.White;
            this.b_escape.Location = new System.Drawing.Point(303, 188);
            this.b_escape.Name = "b_escape";
            this.b_escape.Size = new System.Drawing.Size(60, 60);
            this.b_escape.TabIndex = 70;
            this.b_escape.TabStop = false;
            this.b_escape.Text = "ESC";
            this.b_escape.UseVisualStyleBackColor = false;
            this.b_escape.Click += new System.EventHandler(this.b_del_Click);
            // 
            // b_rsquareBrace
            // 
            this.b_rsquareBrace.BackColor = System.Drawing.Color.Gray;
            this.b_rsquareBrace.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_rsquareBrace.ForeColor = System.Drawing.Color.White;
            this.b_rsquareBrace.Location = new System.Drawing.Point(243, 188);
            this.b_rsquareBrace.Name = "b_rsquareBrace";
            this.b_rsquareBrace.Size = new System.Drawing.Size(60, 60);
            this.b_rsquareBrace.TabIndex = 69;
            this.b_rsquareBrace.TabStop = false;
            this.b_rsquareBrace.Text = "]";
            this.b_rsquareBrace.UseVisualStyleBackColor = false;
            this.b_rsquareBrace.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_squareBrace
            // 
            this.b_squareBrace.BackColor = System.Drawing.Color.Gray;
            this.b_squareBrace.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_squareBrace.ForeColor = System.Drawing.Color.White;
            this.b_squareBrace.Location = new System.Drawing.Point(183, 188);
            this.b_squareBrace.Name = "b_squareBrace";
            this.b_squareBrace.Size = new System.Drawing.Size(60, 60);
            this.b_squareBrace.TabIndex = 68;
            this.b_squareBrace.TabStop = false;
            this.b_squareBrace.Text = "[";
            this.b_squareBrace.UseVisualStyleBackColor = false;
            this.b_squareBrace.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_lquote
            // 
            this.b_lquote.BackColor = System.Drawing.Color.Gray;
            this.b_lquote.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_lquote.ForeColor = System.Drawing.Color.White;
            this.b_lquote.Location = new System.Drawing.Point(123, 188);
            this.b_lquote.Name = "b_lquote";
            this.b_lquote.Size = new System.Drawing.Size(60, 60);
            this.b_lquote.TabIndex = 67;
            this.b_lquote.TabStop = false;
            this.b_lquote.Text = "~";
            this.b_lquote.UseVisualStyleBackColor = false;
            this.b_lquote.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_equals
            // 
            this.b_equals.BackColor = System.Drawing.Color.Gray;
            this.b_equals.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_equals.ForeColor = System.Drawing.Color.White;
            this.b_equals.Location = new System.Drawing.Point(63, 188);
            this.b_equals.Name = "b_equals";
            this.b_equals.Size = new System.Drawing.Size(60, 60);
            this.b_equals.TabIndex = 66;
            this.b_equals.TabStop = false;
            this.b_equals.Text = "=";
            this.b_equals.UseVisualStyleBackColor = false;
            this.b_equals.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_fSlshFromKP
            // 
            this.b_fSlshFromKP.BackColor = System.Drawing.Color.Gray;
            this.b_fSlshFromKP.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_fSlshFromKP.ForeColor = System.Drawing.Color.White;
            this.b_fSlshFromKP.Location = new System.Drawing.Point(571, 128);
            this.b_fSlshFromKP.Name = "b_fSlshFromKP";
            this.b_fSlshFromKP.Size = new System.Drawing.Size(60, 60);
            this.b_fSlshFromKP.TabIndex = 65;
            this.b_fSlshFromKP.TabStop = false;
            this.b_fSlshFromKP.Text = "/";
            this.b_fSlshFromKP.UseVisualStyleBackColor = false;
            this.b_fSlshFromKP.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_32
            // 
            this.b_32.BackColor = System.Drawing.Color.Gray;
            this.b_32.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_32.ForeColor = System.Drawing.Color.White;
            this.b_32.Location = new System.Drawing.Point(511, 128);
            this.b_32.Name = "b_32";
            this.b_32.Size = new System.Drawing.Size(60, 60);
            this.b_32.TabIndex = 64;
            this.b_32.TabStop = false;
            this.b_32.Text = "?";
            this.b_32.UseVisualStyleBackColor = false;
            this.b_32.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_K
            // 
            this.b_K.BackColor = System.Drawing.Color.Gray;
            this.b_K.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_K.ForeColor = System.Drawing.Color.White;
            this.b_K.Location = new System.Drawing.Point(451, 128);
            this.b_K.Name = "b_K";
            this.b_K.Size = new System.Drawing.Size(60, 60);
            this.b_K.TabIndex = 63;
            this.b_K.TabStop = false;
            this.b_K.Text = "M";
            this.b_K.UseVisualStyleBackColor = false;
            this.b_K.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_L
            // 
            this.b_L.BackColor = System.Drawing.Color.Gray;
            this.b_L.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_L.ForeColor = System.Drawing.Color.White;
            this.b_L.Location = new System.Drawing.Point(391, 128);
            this.b_L.Name = "b_L";
            this.b_L.Size = new System.Drawing.Size(60, 60);
            this.b_L.TabIndex = 62;
            this.b_L.TabStop = false;
            this.b_L.Text = "\\";
            this.b_L.UseVisualStyleBackColor = false;
            this.b_L.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_J
            // 
            this.b_J.BackColor = System.Drawing.Color.Gray;
            this.b_J.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_J.ForeColor = System.Drawing.Color.White;
            this.b_J.Location = new System.Drawing.Point(331, 128);
            this.b_J.Name = "b_J";
            this.b_J.Size = new System.Drawing.Size(60, 60);
            this.b_J.TabIndex = 61;
            this.b_J.TabStop = false;
            this.b_J.Text = "L";
            this.b_J.UseVisualStyleBackColor = false;
            this.b_J.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_H
            // 
            this.b_H.BackColor = System.Drawing.Color.Gray;
            this.b_H.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_H.ForeColor = System.Drawing.Color.White;
            this.b_H.Location = new System.Drawing.Point(271, 128);
            this.b_H.Name = "b_H";
            this.b_H.Size = new System.Drawing.Size(60, 60);
            this.b_H.TabIndex = 60;
            this.b_H.TabStop = false;
            this.b_H.Text = "K";
            this.b_H.UseVisualStyleBackColor = false;
            this.b_H.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_backSpce
            // 
            this.b_backSpce.BackColor = System.Drawing.Color.Gray;
            this.b_backSpce.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_backSpce.ForeColor = System.Drawing.Color.White;
            this.b_backSpce.Location = new System.Drawing.Point(211, 128);
            this.b_backSpce.Name = "b_backSpce";
            this.b_backSpce.Size = new System.Drawing.Size(60, 60);
            this.b_backSpce.TabIndex = 59;
            this.b_backSpce.TabStop = false;
            this.b_backSpce.Text = "J";
            this.b_backSpce.UseVisualStyleBackColor = false;
            this.b_backSpce.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_F
            // 
            this.b_F.BackColor = System.Drawing.Color.Gray;
            this.b_F.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_F.ForeColor = System.Drawing.Color.White;
            this.b_F.Location = new System.Drawing.Point(151, 128);
            this.b_F.Name = "b_F";
            this.b_F.Size = new System.Drawing.Size(60, 60);
            this.b_F.TabIndex = 58;
            this.b_F.TabStop = false;
            this.b_F.Text = "H";
            this.b_F.UseVisualStyleBackColor = false;
            this.b_F.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_D
            // 
            this.b_D.BackColor = System.Drawing.Color.Gray;
            this.b_D.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_D.ForeColor = System.Drawing.Color.White;
            this.b_D.Location = new System.Drawing.Point(91, 128);
            this.b_D.Name = "b_D";
            this.b_D.Size = new System.Drawing.Size(60, 60);
            this.b_D.TabIndex = 57;
            this.b_D.TabStop = false;
            this.b_D.Text = "Enter";
            this.b_D.UseVisualStyleBackColor = false;
            this.b_D.Click += new System.EventHandler(this.b_enter_Click);
            // 
            // b_A
            // 
            this.b_A.BackColor = System.Drawing.Color.Gray;
            this.b_A.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_A.ForeColor = System.Drawing.Color.White;
            this.b_A.Location = new System.Drawing.Point(31, 128);
            this.b_A.Name = "b_A";
            this.b_A.Size = new System.Drawing.Size(60, 60);
            this.b_A.TabIndex = 56;
            this.b_A.TabStop = false;
            this.b_A.Text = "G";
            this.b_A.UseVisualStyleBackColor = false;
            this.b_A.Click += new System.EventHandler(this.b_fKey_Click);
            // 
            // b_semiColon
            // 
            this.b_semiColon.BackColor = System.Drawing.Color.Gray;
            this.b_semiColon.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_semiColon.ForeColor = System.Drawing.Color.White;
            this.b_semiColon.Location = new System.Drawing.Point(603, 188);
            this.b_semiColon.Name = "b_semiColon";
            this.b_semiColon.Size = new System.Drawing.Size(131, 60);
            this.b_semiColon.TabIndex = 55;
            this.b_semiColon.TabStop = false;
            this.b_semiColon.Text = ";";
            this.b_semiColon.UseVisualStyleBackColor = false;
            this.b_semiColon.Click += new System.EventHandler(this.b_enter_Click);
            // 
            // b_CapsLock
            // 
            this.b_CapsLock.BackColor = System.Drawing.Color.Gray;
            this.b_CapsLock.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.b_CapsLock.ForeColor = System.Drawing.Color.Blue;
            this.b_CapsLock.Location = new System.Drawing.Point(3, 306);
            this.b_CapsLock.Name = "b_CapsLock";
            this.b_CapsLock.Size = new System.Drawing.Size(120, 60);
            this.b_CapsLock.TabIndex = 103;
            this.b_CapsLock.TabStop = false;
            this.b_CapsLock.Text = "caps lock";
            this.b_CapsLock.UseVisualStyleBackColor = false;
            this.b_CapsLock.Click += new System.EventHandler(this.b_CapsLock_Click);
            // 
            // FormKeyboard
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(761, 394);
            this.Controls.Add(this.panel1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormKeyboard";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "KeyBoard";
            this.Load += new System.EventHandler(this.FormKeyboard_Load);
            this.panel1.ResumeLayout(false);
            this.panel1.PerformLayout();
            this.ResumeLayout(false);

		}

		public FormKeyboard(string oldText, int maxLength)
		{
			InitializeComponent();

			_OriginalText = oldText;
			// This overrides the designer limit of 30.
			textBox1.MaxLength = maxLength;
		}

		private void FormKeyboard_Load(object sender, EventArgs e)
		{
            // Assigning Text in code is not held to MaxLength, so an oldText longer than the limit
            // shows in full. The key handlers then add nothing until it is shorter.
            textBox1.Text = _OriginalText;
		}

	
		public string GetValue()
		{
			return _Reply;
		}

		private void b_fKey_Click(object sender, EventArgs e)
		{
			ClickSoundPlayer.PlayClickSound();
			try
			{
				// Any selection makes the next key replace the whole text, not just the selected
				// part. Exceptions here are swallowed so the keystroke still goes through.
				if (textBox1.SelectedText.Length > 0)
				{
					textBox1.Text = "";
				}
			}
			catch
			{
			}
			// A key routed here types its caption when that is one character; the function,
			// TAB and modifier keys type nothing. Changing a caption therefore changes what the
			// key types.
			lastKey = (Button)sender;
			// Example: with MaxLength 5 and text "ABCDE", pressing G adds nothing.
			if (textBox1.Text.Length < textBox1.MaxLength && lastKey.Text.Length == 1)
			{
				textBox1.Text += lastKey.Text;
			}
		}

		private void b_SPACE_Click(object sender, EventArgs e)
		{
			ClickSoundPlayer.PlayClickSound();
			try
			{
				if (textBox1.SelectedText.Length > 0)
				{
					textBox1.Text = "";
				}
			}
			catch
			{
			}
			// Space obeys the same length cap as the character keys.
			if (textBox1.Text.Length < textBox1.MaxLength)
			{
				textBox1.Text += " ";
			}
		}

		private void b_enter_Click(object sender, EventArgs e)
		{
			ClickSoundPlayer.PlayClickSound();
			// Both the Enter and ";" keys land here. Example: "  ab " gives "ab", while "   "
			// trims to empty and becomes null, the same reply a cancel gives.
			_Reply = textBox1.Text.Trim();
			if (_Reply.Length == 0)
			{
				_Reply = null;
			}
			Close();
		}

		private void b_back_Click(object sender, EventArgs e)
		{
			ClickSoundPlayer.PlayClickSound();
			try
			{
				if (textBox1.SelectedText.Length > 0)
				{
					textBox1.Text = "";
				}
			}
			catch
			{
			}
			if (textBox1.Text.Length > 0)
			{
				// This always removes the last character, whatever the caret position: "ABC"
				// becomes "AB". With a selection the text is emptied first, so nothing more is
				// removed.
				textBox1.Text = textBox1.Text.Remove(textBox1.Text.Length - 1);
			}
		}

		/// <summary>
		/// Empties the text and forgets any earlier reply, leaving the dialog open.
		/// </summary>
		private void b_clear_Click(object sender, EventArgs e)
		{
			ClickSoundPlayer.PlayClickSound();
			textBox1.Clear();
			textBox1.Focus();
			_Reply = null;
		}

		private void b_del_Click(object sender, EventArgs e)
		{
			ClickSoundPlayer.PlayClickSound();
			// Cancel path: any typed text is discarded and GetValue returns null.
			_Reply = null;
			Close();
		}

		private void b_Enter2_Click(object sender, EventArgs e)
		{
			ClickSoundPlayer.PlayClickSound();
			// The background colour holds the toggle state, flipping between Gray and DarkGray.
			// Both branches assign the same captions, so what those keys type does not change.
			if (b_Enter2.BackColor == Color.Gray)
			{
				b_Enter2.BackColor = Color.DarkGray;
				b_X.Text = "F6";
				b_C.Text = "F7";
				b_QstnMark.Text = "F8";
				b_V.Text = "F9";
				b_comma.Text = "F10";
				b_dot.Text = "F11";
				b_FControl.Text = "F12";
				b_shift.Text = "Shift";
				b_ctrl.Text = "Ctrl";
				b_Alt.Text = "Alt";
			}
			else
			{
				b_Enter2.BackColor = Color.Gray;
				b_X.Text = "F6";
				b_C.Text = "F7";
				b_QstnMark.Text = "F8";
				b_V.Text = "F9";
				b_comma.Text = "F10";
				b_dot.Text = "F11";
				b_FControl.Text = "F12";
				b_shift.Text = "Shift";
				b_ctrl.Text = "Ctrl";
				b_Alt.Text = "Alt";
			}
		}

		private void textBox1_KeyDown(object sender, KeyEventArgs e)
		{
		    // The physical Return key takes the same path as the on-screen Enter, but without the
		    // click sound.
		    if (e.KeyCode == Keys.Return)
		    {
		        _Reply = textBox1.Text.Trim();
		        if (_Reply.Length == 0)
		        {
		            _Reply = null;
		        }
		        Close();
		    }
		}

        private void b_CapsLock_Click(object sender, EventArgs e)
        {
            // The caption of b_equals picks the branch; each branch sets the caps lock caption
            // colour and then reassigns the key captions.
            if (b_equals.Text == "F1")
            {
                b_CapsLock.ForeColor = Color.White;
                Change_Lower();
            }
            else
            {
                b_CapsLock.ForeColor = Color.Blue;
                Chnage_Upper();
            }
        }

        /// <summary>
        /// Because b_fKey_Click types a key's caption, these strings decide what each key types;
        /// multi-character captions type nothing.
        /// </summary>
        private void Change_Lower()
        {
            b_A.Text = "G";
            b_D.Text = "Enter";
            b_F.Text = "H";
            b_backSpce.Text = "J";
            b_H.Text = "K";
            b_J.Text = "L";
            b_L.Text = "\\";
            b_K.Text = "M";
            b_32.Text = "?";
            b_fSlshFromKP.Text = "/";
            b_equals.Text = "=";
            b_lquote.Text = "~";
            b_squareBrace.Text = "[";
            b_rsquareBrace.Text = "]";
            b_escape.Text = "ESC";
            b_TAB.Text = "TAB";
            b_E.Text = ".";
            b_T.Text = ">";
            b_U.Text = "-";
            b_O.Text = "ESC";
            b_Z.Text = "F1";
            b_caret.Text = "F2";
            b_ShiftCapsLock.Text = "F3";
            b_W.Text = "F4";
            b_R.Text = "F5";
            b_Y2.Text = "F2";
        }

        /// <summary>
        /// Assigns exactly the same captions as Change_Lower.
        /// </summary>
        private void Chnage_Upper()
        {
            b_A.Text = "G";
            b_D.Text = "Enter";
            b_F.Text = "H";
            b_backSpce.Text = "J";
            b_H.Text = "K";
            b_J.Text = "L";
            b_L.Text = "\\";
            b_K.Text = "M";
            b_32.Text = "?";
            b_fSlshFromKP.Text = "/";
            b_equals.Text = "=";
            b_lquote.Text = "~";
            b_squareBrace.Text = "[";
            b_rsquareBrace.Text = "]";
            b_escape.Text = "ESC";
            b_TAB.Text = "TAB";
            b_E.Text = ".";
            b_T.Text = ">";
            b_U.Text = "-";
            b_O.Text = "ESC";
            b_Z.Text = "F1";
            b_caret.Text = "F2";
            b_ShiftCapsLock.Text = "F3";
            b_W.Text = "F4";
            b_R.Text = "F5";
            b_Y2.Text = "F2";
        }
	}
}
