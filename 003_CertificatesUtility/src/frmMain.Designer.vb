<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnInstall = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblPfxInstalled = New System.Windows.Forms.Label
        Me.lblCerInstalled = New System.Windows.Forms.Label
        Me.picPfxExists = New System.Windows.Forms.PictureBox
        Me.optCertPfx = New System.Windows.Forms.RadioButton
        Me.picCerExists = New System.Windows.Forms.PictureBox
        Me.optCerCert = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.optRoot = New System.Windows.Forms.RadioButton
        Me.optMy = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optCurrentUser = New System.Windows.Forms.RadioButton
        Me.optLocalMachine = New System.Windows.Forms.RadioButton
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnVersionMajor = New System.Windows.Forms.Button
        Me.btnMinorOSVer = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.picPfxExists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCerExists, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnInstall
        '
        Me.btnInstall.Location = New System.Drawing.Point(200, 125)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(164, 28)
        Me.btnInstall.TabIndex = 0
        Me.btnInstall.Text = "Install Cert"
        Me.btnInstall.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(200, 172)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(164, 28)
        Me.btnRemove.TabIndex = 1
        Me.btnRemove.Text = "Remove Cert"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblPfxInstalled)
        Me.GroupBox1.Controls.Add(Me.lblCerInstalled)
        Me.GroupBox1.Controls.Add(Me.picPfxExists)
        Me.GroupBox1.Controls.Add(Me.optCertPfx)
        Me.GroupBox1.Controls.Add(Me.picCerExists)
        Me.GroupBox1.Controls.Add(Me.optCerCert)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(175, 75)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Cert Type"
        '
        'lblPfxInstalled
        '
        Me.lblPfxInstalled.AutoSize = True
        Me.lblPfxInstalled.Location = New System.Drawing.Point(106, 45)
        Me.lblPfxInstalled.Name = "lblPfxInstalled"
        Me.lblPfxInstalled.Size = New System.Drawing.Size(46, 13)
        Me.lblPfxInstalled.TabIndex = 9
        Me.lblPfxInstalled.Text = "Installed"
        '
        'lblCerInstalled
        '
        Me.lblCerInstalled.AutoSize = True
        Me.lblCerInstalled.Location = New System.Drawing.Point(106, 22)
        Me.lblCerInstalled.Name = "lblCerInstalled"
        Me.lblCerInstalled.Size = New System.Drawing.Size(46, 13)
        Me.lblCerInstalled.TabIndex = 8
        Me.lblCerInstalled.Text = "Installed"
        '
        'picPfxExists
        '
        Me.picPfxExists.Image = CType(resources.GetObject("picPfxExists.Image"), System.Drawing.Image)
        Me.picPfxExists.Location = New System.Drawing.Point(75, 45)
        Me.picPfxExists.Name = "picPfxExists"
        Me.picPfxExists.Size = New System.Drawing.Size(17, 13)
        Me.picPfxExists.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPfxExists.TabIndex = 7
        Me.picPfxExists.TabStop = False
        Me.picPfxExists.Visible = False
        '
        'optCertPfx
        '
        Me.optCertPfx.AutoSize = True
        Me.optCertPfx.Location = New System.Drawing.Point(21, 43)
        Me.optCertPfx.Name = "optCertPfx"
        Me.optCertPfx.Size = New System.Drawing.Size(42, 17)
        Me.optCertPfx.TabIndex = 1
        Me.optCertPfx.Text = ".pfx"
        Me.optCertPfx.UseVisualStyleBackColor = True
        '
        'picCerExists
        '
        Me.picCerExists.Image = CType(resources.GetObject("picCerExists.Image"), System.Drawing.Image)
        Me.picCerExists.Location = New System.Drawing.Point(75, 22)
        Me.picCerExists.Name = "picCerExists"
        Me.picCerExists.Size = New System.Drawing.Size(17, 13)
        Me.picCerExists.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCerExists.TabIndex = 6
        Me.picCerExists.TabStop = False
        Me.picCerExists.Visible = False
        '
        'optCerCert
        '
        Me.optCerCert.AutoSize = True
        Me.optCerCert.Checked = True
        Me.optCerCert.Location = New System.Drawing.Point(21, 20)
        Me.optCerCert.Name = "optCerCert"
        Me.optCerCert.Size = New System.Drawing.Size(43, 17)
        Me.optCerCert.TabIndex = 0
        Me.optCerCert.TabStop = True
        Me.optCerCert.Text = ".cer"
        Me.optCerCert.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optRoot)
        Me.GroupBox2.Controls.Add(Me.optMy)
        Me.GroupBox2.Location = New System.Drawing.Point(193, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(175, 75)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Select Store"
        '
        'optRoot
        '
        Me.optRoot.AutoSize = True
        Me.optRoot.Checked = True
        Me.optRoot.Location = New System.Drawing.Point(16, 20)
        Me.optRoot.Name = "optRoot"
        Me.optRoot.Size = New System.Drawing.Size(48, 17)
        Me.optRoot.TabIndex = 1
        Me.optRoot.TabStop = True
        Me.optRoot.Text = "Root"
        Me.optRoot.UseVisualStyleBackColor = True
        '
        'optMy
        '
        Me.optMy.AutoSize = True
        Me.optMy.Location = New System.Drawing.Point(16, 43)
        Me.optMy.Name = "optMy"
        Me.optMy.Size = New System.Drawing.Size(39, 17)
        Me.optMy.TabIndex = 0
        Me.optMy.Text = "My"
        Me.optMy.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optCurrentUser)
        Me.GroupBox3.Controls.Add(Me.optLocalMachine)
        Me.GroupBox3.Location = New System.Drawing.Point(374, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(175, 75)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Select Store Location"
        '
        'optCurrentUser
        '
        Me.optCurrentUser.AutoSize = True
        Me.optCurrentUser.Enabled = False
        Me.optCurrentUser.Location = New System.Drawing.Point(19, 43)
        Me.optCurrentUser.Name = "optCurrentUser"
        Me.optCurrentUser.Size = New System.Drawing.Size(81, 17)
        Me.optCurrentUser.TabIndex = 1
        Me.optCurrentUser.Text = "CurrentUser"
        Me.optCurrentUser.UseVisualStyleBackColor = True
        '
        'optLocalMachine
        '
        Me.optLocalMachine.AutoSize = True
        Me.optLocalMachine.Checked = True
        Me.optLocalMachine.Location = New System.Drawing.Point(18, 20)
        Me.optLocalMachine.Name = "optLocalMachine"
        Me.optLocalMachine.Size = New System.Drawing.Size(92, 17)
        Me.optLocalMachine.TabIndex = 0
        Me.optLocalMachine.TabStop = True
        Me.optLocalMachine.Text = "LocalMachine"
        Me.optLocalMachine.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(473, 218)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 28)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnVersionMajor
        '
        Me.btnVersionMajor.Location = New System.Drawing.Point(421, 125)
        Me.btnVersionMajor.Name = "btnVersionMajor"
        Me.btnVersionMajor.Size = New System.Drawing.Size(128, 24)
        Me.btnVersionMajor.TabIndex = 6
        Me.btnVersionMajor.Text = "Major OS Ver"
        Me.btnVersionMajor.UseVisualStyleBackColor = True
        Me.btnVersionMajor.Visible = False
        '
        'btnMinorOSVer
        '
        Me.btnMinorOSVer.Location = New System.Drawing.Point(421, 155)
        Me.btnMinorOSVer.Name = "btnMinorOSVer"
        Me.btnMinorOSVer.Size = New System.Drawing.Size(128, 24)
        Me.btnMinorOSVer.TabIndex = 7
        Me.btnMinorOSVer.Text = "Minor OS Ver"
        Me.btnMinorOSVer.UseVisualStyleBackColor = True
        Me.btnMinorOSVer.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 258)
        Me.Controls.Add(Me.btnMinorOSVer)
        Me.Controls.Add(Me.btnVersionMajor)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnInstall)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cert Utility"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picPfxExists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCerExists, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnInstall As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optCertPfx As System.Windows.Forms.RadioButton
    Friend WithEvents optCerCert As System.Windows.Forms.RadioButton
    Friend WithEvents optRoot As System.Windows.Forms.RadioButton
    Friend WithEvents optMy As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optCurrentUser As System.Windows.Forms.RadioButton
    Friend WithEvents optLocalMachine As System.Windows.Forms.RadioButton
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents picCerExists As System.Windows.Forms.PictureBox
    Friend WithEvents picPfxExists As System.Windows.Forms.PictureBox
    Friend WithEvents lblPfxInstalled As System.Windows.Forms.Label
    Friend WithEvents lblCerInstalled As System.Windows.Forms.Label
    Friend WithEvents btnVersionMajor As System.Windows.Forms.Button
    Friend WithEvents btnMinorOSVer As System.Windows.Forms.Button

End Class
