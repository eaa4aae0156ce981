Partial Class frmRPLogin
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPLogin))
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblPanelLabel = New System.Windows.Forms.Label()
        Me.txtPassword1 = New System.Windows.Forms.TextBox()
        Me.txtUserName1 = New System.Windows.Forms.TextBox()
        Me.lblPassword1 = New System.Windows.Forms.Label()
        Me.lblUserName1 = New System.Windows.Forms.Label()
        Me.lblCompany1 = New System.Windows.Forms.Label()
        Me.lblCompany2 = New System.Windows.Forms.Label()
        Me.txtPassword2 = New System.Windows.Forms.TextBox()
        Me.txtUserName2 = New System.Windows.Forms.TextBox()
        Me.lblPassword2 = New System.Windows.Forms.Label()
        Me.lblUserName2 = New System.Windows.Forms.Label()
        Me.lblCompany3 = New System.Windows.Forms.Label()
        Me.txtPassword3 = New System.Windows.Forms.TextBox()
        Me.txtUserName3 = New System.Windows.Forms.TextBox()
        Me.lblPassword3 = New System.Windows.Forms.Label()
        Me.lblUserName3 = New System.Windows.Forms.Label()
        Me.lblCompany4 = New System.Windows.Forms.Label()
        Me.txtPassword4 = New System.Windows.Forms.TextBox()
        Me.txtUserName4 = New System.Windows.Forms.TextBox()
        Me.lblPassword4 = New System.Windows.Forms.Label()
        Me.lblUserName4 = New System.Windows.Forms.Label()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.lblCompanyID = New System.Windows.Forms.Label()
        Me.chkResizerOn = New System.Windows.Forms.CheckBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lstAccounts = New System.Windows.Forms.ListBox()
        Me.chkDisableLocal = New System.Windows.Forms.CheckBox()
        Me.lstMain = New System.Windows.Forms.ListBox()
        Me.chkMaster = New System.Windows.Forms.CheckBox()
        Me.txtMasterID = New System.Windows.Forms.TextBox()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.BackColor = System.Drawing.Color.Transparent
        Me.UsernameLabel.Location = New System.Drawing.Point(215, 30)
        Me.UsernameLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(84, 29)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "&User Name"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordLabel
        '
        Me.PasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.PasswordLabel.Location = New System.Drawing.Point(215, 89)
        Me.PasswordLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(275, 29)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "&Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUserName
        '
        Me.txtUserName.Enabled = False
        Me.txtUserName.Location = New System.Drawing.Point(218, 55)
        Me.txtUserName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserName.MaxLength = 15
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(274, 22)
        Me.txtUserName.TabIndex = 0
        '
        'txtPassword
        '
        Me.txtPassword.Enabled = False
        Me.txtPassword.Location = New System.Drawing.Point(218, 114)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(274, 22)
        Me.txtPassword.TabIndex = 1
        '
        'cmdOk
        '
        Me.cmdOk.Enabled = False
        Me.cmdOk.Location = New System.Drawing.Point(246, 240)
        Me.cmdOk.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(118, 29)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.Text = "&OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Enabled = False
        Me.cmdCancel.Location = New System.Drawing.Point(375, 240)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(118, 29)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "&Cancel"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackgroundImage = CType(resources.GetObject("LogoPictureBox.BackgroundImage"), System.Drawing.Image)
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.LogoPictureBox.Margin = New System.Windows.Forms.Padding(4)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(206, 266)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(262, 209)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(218, 18)
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.support-portal.example"
        '
        'lblHelp
        '
        Me.lblHelp.AutoSize = True
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.Location = New System.Drawing.Point(215, 209)
        Me.lblHelp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(42, 18)
        Me.lblHelp.TabIndex = 7
        Me.lblHelp.Text = "Help:"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.ProgressBar1)
        Me.Panel3.Controls.Add(Me.lblPanelLabel)
        Me.Panel3.Location = New System.Drawing.Point(60, 176)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(476, 99)
        Me.Panel3.TabIndex = 1527
        Me.Panel3.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 51)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.MarqueeAnimationSpeed = 1
        Me.ProgressBar1.Maximum = 50
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(462, 29)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 80
        '
        'lblPanelLabel
        '
        Me.lblPanelLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPanelLabel.Location = New System.Drawing.Point(4, 21)
        Me.lblPanelLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPanelLabel.Name = "lblPanelLabel"
        Me.lblPanelLabel.Size = New System.Drawing.Size(462, 22)
        Me.lblPanelLabel.TabIndex = 78
        Me.lblPanelLabel.Text = "This can take a while. Please be patient ..."
        Me.lblPanelLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPassword1
        '
        Me.txtPassword1.Location = New System.Drawing.Point(9, 381)
        Me.txtPassword1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword1.MaxLength = 15
        Me.txtPassword1.Name = "txtPassword1"
        Me.txtPassword1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword1.Size = New System.Drawing.Size(274, 22)
        Me.txtPassword1.TabIndex = 3
        Me.txtPassword1.Visible = False
        '
        'txtUserName1
        '
        Me.txtUserName1.Location = New System.Drawing.Point(9, 334)
        Me.txtUserName1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserName1.MaxLength = 15
        Me.txtUserName1.Name = "txtUserName1"
        Me.txtUserName1.Size = New System.Drawing.Size(274, 22)
        Me.txtUserName1.TabIndex = 2
        Me.txtUserName1.Visible = False
        '
        'lblPassword1
        '
        Me.lblPassword1.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword1.Location = New System.Drawing.Point(6, 356)
        Me.lblPassword1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword1.Name = "lblPassword1"
        Me.lblPassword1.Size = New System.Drawing.Size(275, 29)
        Me.lblPassword1.TabIndex = 1531
        Me.lblPassword1.Text = "Password"
        Me.lblPassword1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPassword1.Visible = False
        '
        'lblUserName1
        '
        Me.lblUserName1.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName1.Location = New System.Drawing.Point(6, 309)
        Me.lblUserName1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserName1.Name = "lblUserName1"
        Me.lblUserName1.Size = New System.Drawing.Size(275, 29)
        Me.lblUserName1.TabIndex = 1529
        Me.lblUserName1.Text = "User Name"
        Me.lblUserName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUserName1.Visible = False
        '
        'lblCompany1
        '
        Me.lblCompany1.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany1.Location = New System.Drawing.Point(6, 284)
        Me.lblCompany1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompany1.Name = "lblCompany1"
        Me.lblCompany1.Size = New System.Drawing.Size(275, 29)
        Me.lblCompany1.TabIndex = 1533
        Me.lblCompany1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCompany1.Visible = False
        '
        'lblCompany2
        '
        Me.lblCompany2.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany2.Location = New System.Drawing.Point(309, 284)
        Me.lblCompany2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompany2.Name = "lblCompany2"
        Me.lblCompany2.Size = New System.Drawing.Size(275, 29)
        Me.lblCompany2.TabIndex = 1538
        Me.lblCompany2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCompany2.Visible = False
        '
        'txtPassword2
        '
        Me.txtPassword2.Location = New System.Drawing.Point(311, 381)
        Me.txtPassword2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword2.MaxLength = 15
        Me.txtPassword2.Name = "txtPassword2"
        Me.txtPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword2.Size = New System.Drawing.Size(274, 22)
        Me.txtPassword2.TabIndex = 5
        Me.txtPassword2.Visible = False
        '
        'txtUserName2
        '
        Me.txtUserName2.Location = New System.Drawing.Point(311, 334)
        Me.txtUserName2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserName2.MaxLength = 15
        Me.txtUserName2.Name = "txtUserName2"
        Me.txtUserName2.Size = New System.Drawing.Size(274, 22)
        Me.txtUserName2.TabIndex = 4
        Me.txtUserName2.Visible = False
        '
        'lblPassword2
        '
        Me.lblPassword2.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword2.Location = New System.Drawing.Point(309, 356)
        Me.lblPassword2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword2.Name = "lblPassword2"
        Me.lblPassword2.Size = New System.Drawing.Size(275, 29)
        Me.lblPassword2.TabIndex = 1536
        Me.lblPassword2.Text = "Password"
        Me.lblPassword2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPassword2.Visible = False
        '
        'lblUserName2
        '
        Me.lblUserName2.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName2.Location = New System.Drawing.Point(309, 309)
        Me.lblUserName2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserName2.Name = "lblUserName2"
        Me.lblUserName2.Size = New System.Drawing.Size(275, 29)
        Me.lblUserName2.TabIndex = 1534
        Me.lblUserName2.Text = "User Name"
        Me.lblUserName2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUserName2.Visible = False
        '
        'lblCompany3
        '
        Me.lblCompany3.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany3.Location = New System.Drawing.Point(6, 435)
        Me.lblCompany3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompany3.Name = "lblCompany3"
        Me.lblCompany3.Size = New System.Drawing.Size(275, 29)
        Me.lblCompany3.TabIndex = 1543
        Me.lblCompany3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCompany3.Visible = False
        '
        'txtPassword3
        '
        Me.txtPassword3.Location = New System.Drawing.Point(9, 530)
        Me.txtPassword3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword3.MaxLength = 15
        Me.txtPassword3.Name = "txtPassword3"
        Me.txtPassword3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword3.Size = New System.Drawing.Size(274, 22)
        Me.txtPassword3.TabIndex = 7
        Me.txtPassword3.Visible = False
        '
        'txtUserName3
        '
        Me.txtUserName3.Location = New System.Drawing.Point(9, 482)
        Me.txtUserName3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserName3.MaxLength = 15
        Me.txtUserName3.Name = "txtUserName3"
        Me.txtUserName3.Size = New System.Drawing.Size(274, 22)
        Me.txtUserName3.TabIndex = 6
        Me.txtUserName3.Visible = False
        '
        'lblPassword3
        '
        Me.lblPassword3.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword3.Location = New System.Drawing.Point(6, 505)
        Me.lblPassword3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword3.Name = "lblPassword3"
        Me.lblPassword3.Size = New System.Drawing.Size(275, 29)
        Me.lblPassword3.TabIndex = 1541
        Me.lblPassword3.Text = "Password"
        Me.lblPassword3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPassword3.Visible = False
        '
        'lblUserName3
        '
        Me.lblUserName3.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName3.Location = New System.Drawing.Point(6, 458)
        Me.lblUserName3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserName3.Name = "lblUserName3"
        Me.lblUserName3.Size = New System.Drawing.Size(275, 29)
        Me.lblUserName3.TabIndex = 1539
        Me.lblUserName3.Text = "User Name"
        Me.lblUserName3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUserName3.Visible = False
        '
        'lblCompany4
        '
        Me.lblCompany4.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany4.Location = New System.Drawing.Point(306, 435)
        Me.lblCompany4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompany4.Name = "lblCompany4"
        Me.lblCompany4.Size = New System.Drawing.Size(275, 29)
        Me.lblCompany4.TabIndex = 1548
        Me.lblCompany4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCompany4.Visible = False
        '
        'txtPassword4
        '
        Me.txtPassword4.Location = New System.Drawing.Point(309, 530)
        Me.txtPassword4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword4.MaxLength = 15
        Me.txtPassword4.Name = "txtPassword4"
        Me.txtPassword4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword4.Size = New System.Drawing.Size(274, 22)
        Me.txtPassword4.TabIndex = 9
        Me.txtPassword4.Visible = False
        '
        'txtUserName4
        '
        Me.txtUserName4.Location = New System.Drawing.Point(309, 482)
        Me.txtUserName4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserName4.MaxLength = 15
        Me.txtUserName4.Name = "txtUserName4"
        Me.txtUserName4.Size = New System.Drawing.Size(274, 22)
        Me.txtUserName4.TabIndex = 8
        Me.txtUserName4.Visible = False
        '
        'lblPassword4
        '
        Me.lblPassword4.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword4.Location = New System.Drawing.Point(306, 505)
        Me.lblPassword4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword4.Name = "lblPassword4"
        Me.lblPassword4.Size = New System.Drawing.Size(275, 29)
        Me.lblPassword4.TabIndex = 1547
        Me.lblPassword4.Text = "Password"
        Me.lblPassword4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPassword4.Visible = False
        '
        'lblUserName4
        '
        Me.lblUserName4.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName4.Location = New System.Drawing.Point(306, 458)
        Me.lblUserName4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserName4.Name = "lblUserName4"
        Me.lblUserName4.Size = New System.Drawing.Size(275, 29)
        Me.lblUserName4.TabIndex = 1546
        Me.lblUserName4.Text = "User Name"
        Me.lblUserName4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUserName4.Visible = False
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.SystemColors.WindowText
        Me.lblLine.Location = New System.Drawing.Point(9, 412)
        Me.lblLine.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(578, 4)
        Me.lblLine.TabIndex = 1549
        Me.lblLine.Text = "a"
        Me.lblLine.Visible = False
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany.Location = New System.Drawing.Point(218, 0)
        Me.lblCompany.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(275, 29)
        Me.lblCompany.TabIndex = 1550
        Me.lblCompany.Text = "Offline - Local Computer Database"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCompanyName
        '
        Me.lblCompanyName.BackColor = System.Drawing.SystemColors.Info
        Me.lblCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompanyName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompanyName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompanyName.Location = New System.Drawing.Point(168, 289)
        Me.lblCompanyName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompanyName.Size = New System.Drawing.Size(409, 24)
        Me.lblCompanyName.TabIndex = 1555
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCompanyName.Visible = False
        '
        'lblCompanyID
        '
        Me.lblCompanyID.BackColor = System.Drawing.SystemColors.Info
        Me.lblCompanyID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompanyID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompanyID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompanyID.Location = New System.Drawing.Point(0, 288)
        Me.lblCompanyID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompanyID.Name = "lblCompanyID"
        Me.lblCompanyID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompanyID.Size = New System.Drawing.Size(160, 24)
        Me.lblCompanyID.TabIndex = 1556
        Me.lblCompanyID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCompanyID.Visible = False
        '
        'chkResizerOn
        '
        Me.chkResizerOn.AutoSize = True
        Me.chkResizerOn.BackColor = System.Drawing.Color.Transparent
        Me.chkResizerOn.Checked = True
        Me.chkResizerOn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResizerOn.Location = New System.Drawing.Point(218, 176)
        Me.chkResizerOn.Margin = New System.Windows.Forms.Padding(4)
        Me.chkResizerOn.Name = "chkResizerOn"
        Me.chkResizerOn.Size = New System.Drawing.Size(288, 21)
        Me.chkResizerOn.TabIndex = 1557
        Me.chkResizerOn.Text = "Resize RecoveryPro to screen resolution"
        Me.chkResizerOn.UseVisualStyleBackColor = False
        Me.chkResizerOn.Visible = False
        '
        'picLogo
        '
        Me.picLogo.BackgroundImage = CType(resources.GetObject("picLogo.BackgroundImage"), System.Drawing.Image)
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(0, 289)
        Me.picLogo.Margin = New System.Windows.Forms.Padding(4)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(598, 280)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 1558
        Me.picLogo.TabStop = False
        Me.picLogo.Visible = False
        '
        'lstAccounts
        '
        Me.lstAccounts.BackColor = System.Drawing.SystemColors.Window
        Me.lstAccounts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAccounts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAccounts.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstAccounts.ItemHeight = 17
        Me.lstAccounts.Location = New System.Drawing.Point(469, 30)
        Me.lstAccounts.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAccounts.Name = "lstAccounts"
        Me.lstAccounts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstAccounts.Size = New System.Drawing.Size(116, 4)
        Me.lstAccounts.Sorted = True
        Me.lstAccounts.TabIndex = 1559
        Me.lstAccounts.TabStop = False
        Me.lstAccounts.Visible = False
        '
        'chkDisableLocal
        '
        Me.chkDisableLocal.AutoSize = True
        Me.chkDisableLocal.BackColor = System.Drawing.Color.Transparent
        Me.chkDisableLocal.Location = New System.Drawing.Point(218, 151)
        Me.chkDisableLocal.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDisableLocal.Name = "chkDisableLocal"
        Me.chkDisableLocal.Size = New System.Drawing.Size(154, 21)
        Me.chkDisableLocal.TabIndex = 1560
        Me.chkDisableLocal.Text = "Disable Local Login"
        Me.chkDisableLocal.UseVisualStyleBackColor = False
        Me.chkDisableLocal.Visible = False
        '
        'lstMain
        '
        Me.lstMain.BackColor = System.Drawing.SystemColors.Window
        Me.lstMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMain.Font = New System.Drawing.Font("Courier New", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMain.ItemHeight = 20
        Me.lstMain.Location = New System.Drawing.Point(5, 280)
        Me.lstMain.Margin = New System.Windows.Forms.Padding(4)
        Me.lstMain.Name = "lstMain"
        Me.lstMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMain.Size = New System.Drawing.Size(587, 164)
        Me.lstMain.Sorted = True
        Me.lstMain.TabIndex = 1562
        Me.lstMain.TabStop = False
        Me.lstMain.Visible = False
        '
        'chkMaster
        '
        Me.chkMaster.AutoSize = True
        Me.chkMaster.BackColor = System.Drawing.Color.Transparent
        Me.chkMaster.Location = New System.Drawing.Point(396, 85)
        Me.chkMaster.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMaster.Name = "chkMaster"
        Me.chkMaster.Size = New System.Drawing.Size(73, 21)
        Me.chkMaster.TabIndex = 1563
        Me.chkMaster.Text = "Master"
        Me.chkMaster.UseVisualStyleBackColor = False
        Me.chkMaster.Visible = False
        '
        'txtMasterID
        '
        Me.txtMasterID.Enabled = False
        Me.txtMasterID.Location = New System.Drawing.Point(498, 85)
        Me.txtMasterID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMasterID.MaxLength = 15
        Me.txtMasterID.Name = "txtMasterID"
        Me.txtMasterID.Size = New System.Drawing.Size(62, 22)
        Me.txtMasterID.TabIndex = 1564
        Me.txtMasterID.Visible = False
        '
        'frmRPLogin
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(599, 570)
        Me.Controls.Add(Me.txtMasterID)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.chkMaster)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.chkDisableLocal)
        Me.Controls.Add(Me.chkResizerOn)
        Me.Controls.Add(Me.lblCompanyID)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.lblCompany4)
        Me.Controls.Add(Me.txtPassword4)
        Me.Controls.Add(Me.txtUserName4)
        Me.Controls.Add(Me.lblPassword4)
        Me.Controls.Add(Me.lblUserName4)
        Me.Controls.Add(Me.lblCompany3)
        Me.Controls.Add(Me.txtPassword3)
        Me.Controls.Add(Me.txtUserName3)
        Me.Controls.Add(Me.lblPassword3)
        Me.Controls.Add(Me.lblUserName3)
        Me.Controls.Add(Me.lblCompany2)
        Me.Controls.Add(Me.txtPassword2)
        Me.Controls.Add(Me.txtUserName2)
        Me.Controls.Add(Me.lblPassword2)
        Me.Controls.Add(Me.lblUserName2)
        Me.Controls.Add(Me.lblCompany1)
        Me.Controls.Add(Me.txtPassword1)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.txtUserName1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblPassword1)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblUserName1)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.lstAccounts)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lstMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRPLogin"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RecoveryPro Login"
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
