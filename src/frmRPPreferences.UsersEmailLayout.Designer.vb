Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPPreferences))
        Me.cmdStatusDelete4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusDelete4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusDelete4.Location = New System.Drawing.Point(862, 221)
        Me.cmdStatusDelete4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusDelete4.Name = "cmdStatusDelete4"
        Me.cmdStatusDelete4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusDelete4.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusDelete4.TabIndex = 673
        Me.cmdStatusDelete4.TabStop = False
        Me.cmdStatusDelete4.Text = "Delete"
        Me.cmdStatusDelete4.UseVisualStyleBackColor = True
        '
        'cmdStatusDelete3
        '
        Me.cmdStatusDelete3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusDelete3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusDelete3.Enabled = False
        Me.cmdStatusDelete3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusDelete3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusDelete3.Location = New System.Drawing.Point(252, 221)
        Me.cmdStatusDelete3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusDelete3.Name = "cmdStatusDelete3"
        Me.cmdStatusDelete3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusDelete3.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusDelete3.TabIndex = 672
        Me.cmdStatusDelete3.TabStop = False
        Me.cmdStatusDelete3.Text = "Delete"
        Me.cmdStatusDelete3.UseVisualStyleBackColor = True
        '
        'cmdStatusNew4
        '
        Me.cmdStatusNew4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusNew4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusNew4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusNew4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusNew4.Location = New System.Drawing.Point(710, 221)
        Me.cmdStatusNew4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusNew4.Name = "cmdStatusNew4"
        Me.cmdStatusNew4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusNew4.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusNew4.TabIndex = 671
        Me.cmdStatusNew4.TabStop = False
        Me.cmdStatusNew4.Text = "New"
        Me.cmdStatusNew4.UseVisualStyleBackColor = True
        '
        'cmdStatusSave4
        '
        Me.cmdStatusSave4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusSave4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusSave4.Enabled = False
        Me.cmdStatusSave4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusSave4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusSave4.Location = New System.Drawing.Point(1015, 221)
        Me.cmdStatusSave4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusSave4.Name = "cmdStatusSave4"
        Me.cmdStatusSave4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusSave4.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusSave4.TabIndex = 670
        Me.cmdStatusSave4.TabStop = False
        Me.cmdStatusSave4.Text = "Save"
        Me.cmdStatusSave4.UseVisualStyleBackColor = True
        '
        'cmdStatusNew3
        '
        Me.cmdStatusNew3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusNew3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusNew3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusNew3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusNew3.Location = New System.Drawing.Point(100, 221)
        Me.cmdStatusNew3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusNew3.Name = "cmdStatusNew3"
        Me.cmdStatusNew3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusNew3.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusNew3.TabIndex = 669
        Me.cmdStatusNew3.TabStop = False
        Me.cmdStatusNew3.Text = "New"
        Me.cmdStatusNew3.UseVisualStyleBackColor = True
        '
        'cmdStatusSave3
        '
        Me.cmdStatusSave3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusSave3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusSave3.Enabled = False
        Me.cmdStatusSave3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusSave3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusSave3.Location = New System.Drawing.Point(405, 221)
        Me.cmdStatusSave3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusSave3.Name = "cmdStatusSave3"
        Me.cmdStatusSave3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusSave3.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusSave3.TabIndex = 668
        Me.cmdStatusSave3.TabStop = False
        Me.cmdStatusSave3.Text = "Save"
        Me.cmdStatusSave3.UseVisualStyleBackColor = True
        '
        'Label152
        '
        Me.Label152.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label152.Location = New System.Drawing.Point(610, 36)
        Me.Label152.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(4, 569)
        Me.Label152.TabIndex = 667
        '
        'Label153
        '
        Me.Label153.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label153.Location = New System.Drawing.Point(635, 18)
        Me.Label153.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(566, 139)
        Me.Label153.TabIndex = 666
        Me.Label153.Text = "Below is a list of ‘Collection Account Types’ that appear on the Account Screen " & _
    "(Debt/Exam/Print tab)."
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label207
        '
        Me.Label207.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label207.Location = New System.Drawing.Point(21, 18)
        Me.Label207.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(566, 139)
        Me.Label207.TabIndex = 665
        Me.Label207.Text = "Below is a list of ‘Judgment Types’ that appear on the Account Screen (Debt/Exam/" & _
    "Print tab)."
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstStatus4
        '
        Me.lstStatus4.BackColor = System.Drawing.SystemColors.Window
        Me.lstStatus4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstStatus4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstStatus4.ItemHeight = 20
        Me.lstStatus4.Location = New System.Drawing.Point(710, 275)
        Me.lstStatus4.Margin = New System.Windows.Forms.Padding(4)
        Me.lstStatus4.Name = "lstStatus4"
        Me.lstStatus4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus4.Size = New System.Drawing.Size(408, 324)
        Me.lstStatus4.Sorted = True
        Me.lstStatus4.TabIndex = 664
        Me.lstStatus4.TabStop = False
        '
        'lstStatus3
        '
        Me.lstStatus3.BackColor = System.Drawing.SystemColors.Window
        Me.lstStatus3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstStatus3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstStatus3.ItemHeight = 20
        Me.lstStatus3.Location = New System.Drawing.Point(100, 275)
        Me.lstStatus3.Margin = New System.Windows.Forms.Padding(4)
        Me.lstStatus3.Name = "lstStatus3"
        Me.lstStatus3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus3.Size = New System.Drawing.Size(408, 324)
        Me.lstStatus3.Sorted = True
        Me.lstStatus3.TabIndex = 663
        Me.lstStatus3.TabStop = False
        '
        'Label232
        '
        Me.Label232.BackColor = System.Drawing.Color.Transparent
        Me.Label232.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label232.ForeColor = System.Drawing.Color.Red
        Me.Label232.Location = New System.Drawing.Point(2, 295)
        Me.Label232.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(1218, 38)
        Me.Label232.TabIndex = 1681
        Me.Label232.Text = "You Need an Internet Connection to Use This Feature!"
        Me.Label232.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabArbLetters
        '
        Me.TabArbLetters.BackColor = System.Drawing.Color.Transparent
        Me.TabArbLetters.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabArbLetters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabArbLetters.Controls.Add(Me.panelcover)
        Me.TabArbLetters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabArbLetters.Location = New System.Drawing.Point(4, 125)
        Me.TabArbLetters.Margin = New System.Windows.Forms.Padding(4)
        Me.TabArbLetters.Name = "TabArbLetters"
        Me.TabArbLetters.Size = New System.Drawing.Size(1224, 640)
        Me.TabArbLetters.TabIndex = 6
        Me.TabArbLetters.Text = "  Email Settings  "
        Me.TabArbLetters.UseVisualStyleBackColor = True
        '
        'panelcover
        '
        Me.panelcover.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelcover.Controls.Add(Me.Label401)
        Me.panelcover.Controls.Add(Me.Label269)
        Me.panelcover.Controls.Add(Me.txtEmailOut)
        Me.panelcover.Controls.Add(Me.Label266)
        Me.panelcover.Controls.Add(Me.Label317)
        Me.panelcover.Controls.Add(Me.Label318)
        Me.panelcover.Controls.Add(Me.txtEmailPassword)
        Me.panelcover.Controls.Add(Me.Label267)
        Me.panelcover.Controls.Add(Me.txtSMPTPort)
        Me.panelcover.Controls.Add(Me.txtOutMail)
        Me.panelcover.Controls.Add(Me.Label268)
        Me.panelcover.Controls.Add(Me.lblPassword)
        Me.panelcover.Controls.Add(Me.Label316)
        Me.panelcover.Controls.Add(Me.txtReplyTo)
        Me.panelcover.Controls.Add(Me.Label270)
        Me.panelcover.Location = New System.Drawing.Point(1, 1)
        Me.panelcover.Margin = New System.Windows.Forms.Padding(4)
        Me.panelcover.Name = "panelcover"
        Me.panelcover.Size = New System.Drawing.Size(1212, 650)
        Me.panelcover.TabIndex = 3066
        '
        'Label401
        '
        Me.Label401.BackColor = System.Drawing.Color.Transparent
        Me.Label401.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label401.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label401.ForeColor = System.Drawing.Color.Red
        Me.Label401.Location = New System.Drawing.Point(24, 5)
        Me.Label401.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label401.Name = "Label401"
        Me.Label401.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label401.Size = New System.Drawing.Size(1162, 34)
        Me.Label401.TabIndex = 1524
        Me.Label401.Text = "These settings are for your local computer only!"
        Me.Label401.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label269
        '
        Me.Label269.BackColor = System.Drawing.Color.Transparent
        Me.Label269.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label269.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label269.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label269.Location = New System.Drawing.Point(158, 362)
        Me.Label269.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label269.Name = "Label269"
        Me.Label269.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label269.Size = New System.Drawing.Size(189, 21)
        Me.Label269.TabIndex = 1518
        Me.Label269.Text = "Outgoing Mail (SMTP):"
        Me.Label269.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmailOut
        '
        Me.txtEmailOut.AcceptsReturn = True
        Me.txtEmailOut.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmailOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmailOut.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmailOut.Location = New System.Drawing.Point(349, 460)
        Me.txtEmailOut.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmailOut.MaxLength = 75
        Me.txtEmailOut.Name = "txtEmailOut"
        Me.txtEmailOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmailOut.Size = New System.Drawing.Size(506, 26)
        Me.txtEmailOut.TabIndex = 3
        '
        'Label266
        '
        Me.Label266.BackColor = System.Drawing.Color.Transparent
        Me.Label266.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label266.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label266.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label266.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label266.Location = New System.Drawing.Point(24, 45)
        Me.Label266.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label266.Name = "Label266"
        Me.Label266.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label266.Size = New System.Drawing.Size(1162, 104)
        Me.Label266.TabIndex = 1507
        Me.Label266.Text = resources.GetString("Label266.Text")
        '
        'Label317
        '
        Me.Label317.BackColor = System.Drawing.Color.Transparent
        Me.Label317.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label317.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label317.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label317.Location = New System.Drawing.Point(148, 396)
        Me.Label317.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label317.Name = "Label317"
        Me.Label317.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label317.Size = New System.Drawing.Size(199, 21)
        Me.Label317.TabIndex = 1522
        Me.Label317.Text = "SMPT Port:"
        Me.Label317.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label318
        '
        Me.Label318.BackColor = System.Drawing.Color.Transparent
        Me.Label318.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label318.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label318.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label318.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label318.Location = New System.Drawing.Point(24, 182)
        Me.Label318.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label318.Name = "Label318"
        Me.Label318.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label318.Size = New System.Drawing.Size(1162, 104)
        Me.Label318.TabIndex = 1523
        Me.Label318.Text = "Your email provider MUST allow SMPT for your email account."
        '
        'txtEmailPassword
        '
        Me.txtEmailPassword.AcceptsReturn = True
        Me.txtEmailPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmailPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmailPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmailPassword.Location = New System.Drawing.Point(349, 494)
        Me.txtEmailPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmailPassword.MaxLength = 75
        Me.txtEmailPassword.Name = "txtEmailPassword"
        Me.txtEmailPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmailPassword.Size = New System.Drawing.Size(506, 26)
        Me.txtEmailPassword.TabIndex = 4
        '
        'Label267
        '
        Me.Label267.BackColor = System.Drawing.Color.Transparent
        Me.Label267.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label267.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label267.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label267.Location = New System.Drawing.Point(349, 321)
        Me.Label267.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label267.Name = "Label267"
        Me.Label267.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label267.Size = New System.Drawing.Size(508, 34)
        Me.Label267.TabIndex = 1516
        Me.Label267.Text = "Out Going Email Address and Password"
        Me.Label267.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSMPTPort
        '
        Me.txtSMPTPort.AcceptsReturn = True
        Me.txtSMPTPort.BackColor = System.Drawing.SystemColors.Window
        Me.txtSMPTPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSMPTPort.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMPTPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSMPTPort.Location = New System.Drawing.Point(349, 392)
        Me.txtSMPTPort.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSMPTPort.MaxLength = 5
        Me.txtSMPTPort.Name = "txtSMPTPort"
        Me.txtSMPTPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSMPTPort.Size = New System.Drawing.Size(53, 26)
        Me.txtSMPTPort.TabIndex = 1
        Me.txtSMPTPort.Text = "25"
        Me.txtSMPTPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOutMail
        '
        Me.txtOutMail.AcceptsReturn = True
        Me.txtOutMail.BackColor = System.Drawing.SystemColors.Window
        Me.txtOutMail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOutMail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutMail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOutMail.Location = New System.Drawing.Point(349, 359)
        Me.txtOutMail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOutMail.MaxLength = 75
        Me.txtOutMail.Name = "txtOutMail"
        Me.txtOutMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOutMail.Size = New System.Drawing.Size(506, 26)
        Me.txtOutMail.TabIndex = 0
        '
        'Label268
        '
        Me.Label268.BackColor = System.Drawing.Color.Transparent
        Me.Label268.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label268.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label268.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label268.Location = New System.Drawing.Point(161, 498)
        Me.Label268.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label268.Name = "Label268"
        Me.Label268.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label268.Size = New System.Drawing.Size(185, 21)
        Me.Label268.TabIndex = 1512
        Me.Label268.Text = "Password:"
        Me.Label268.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassword.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.ForeColor = System.Drawing.Color.Red
        Me.lblPassword.Location = New System.Drawing.Point(864, 498)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassword.Size = New System.Drawing.Size(129, 18)
        Me.lblPassword.TabIndex = 1515
        Me.lblPassword.Text = "Password on File"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPassword.Visible = False
        '
        'Label316
        '
        Me.Label316.BackColor = System.Drawing.Color.Transparent
        Me.Label316.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label316.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label316.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label316.Location = New System.Drawing.Point(148, 430)
        Me.Label316.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label316.Name = "Label316"
        Me.Label316.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label316.Size = New System.Drawing.Size(199, 21)
        Me.Label316.TabIndex = 1520
        Me.Label316.Text = "Reply To Address:"
        Me.Label316.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReplyTo
        '
        Me.txtReplyTo.AcceptsReturn = True
        Me.txtReplyTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtReplyTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReplyTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplyTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReplyTo.Location = New System.Drawing.Point(349, 426)
        Me.txtReplyTo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReplyTo.MaxLength = 75
        Me.txtReplyTo.Name = "txtReplyTo"
        Me.txtReplyTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReplyTo.Size = New System.Drawing.Size(506, 26)
        Me.txtReplyTo.TabIndex = 2
        '
        'Label270
        '
        Me.Label270.BackColor = System.Drawing.Color.Transparent
        Me.Label270.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label270.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label270.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label270.Location = New System.Drawing.Point(148, 464)
        Me.Label270.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label270.Name = "Label270"
        Me.Label270.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label270.Size = New System.Drawing.Size(199, 21)
        Me.Label270.TabIndex = 1514
        Me.Label270.Text = "Email User Name:"
        Me.Label270.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabUsers
        '
        Me.TabUsers.BackColor = System.Drawing.Color.Transparent
        Me.TabUsers.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabUsers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabUsers.Controls.Add(Me.pnlUsers)
        Me.TabUsers.Controls.Add(Me.Label345)
        Me.TabUsers.Location = New System.Drawing.Point(4, 125)
        Me.TabUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.TabUsers.Name = "TabUsers"
        Me.TabUsers.Size = New System.Drawing.Size(1224, 640)
        Me.TabUsers.TabIndex = 11
        Me.TabUsers.Text = "  Users  "
        Me.TabUsers.UseVisualStyleBackColor = True
        '
        'pnlUsers
        '
        Me.pnlUsers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlUsers.Controls.Add(Me.Panel46)
        Me.pnlUsers.Controls.Add(Me.chkLoanModification)
        Me.pnlUsers.Controls.Add(Me.chkPICases)
        Me.pnlUsers.Controls.Add(Me.chkProcessServing)
        Me.pnlUsers.Controls.Add(Me.Label144)
        Me.pnlUsers.Controls.Add(Me.chkRestrictedDoc)
        Me.pnlUsers.Controls.Add(Me.Label135)
        Me.pnlUsers.Controls.Add(Me.LinkLabel3)
        Me.pnlUsers.Controls.Add(Me.Label284)
        Me.pnlUsers.Controls.Add(Me.Label257)
        Me.pnlUsers.Controls.Add(Me.chkPrintScheduled)
        Me.pnlUsers.Controls.Add(Me.cmdSaveUser)
        Me.pnlUsers.Controls.Add(Me.Label331)
        Me.pnlUsers.Controls.Add(Me.lstUsers)
        Me.pnlUsers.Controls.Add(Me.chkSeeFind)
        Me.pnlUsers.Controls.Add(Me.cmdNewUser)
        Me.pnlUsers.Controls.Add(Me.Label330)
        Me.pnlUsers.Controls.Add(Me.cmdDeleteUser)
        Me.pnlUsers.Controls.Add(Me.Label329)
        Me.pnlUsers.Controls.Add(Me.Label251)
        Me.pnlUsers.Controls.Add(Me.Label328)
        Me.pnlUsers.Controls.Add(Me.txtUserName)
        Me.pnlUsers.Controls.Add(Me.chkDeleteRecord)
        Me.pnlUsers.Controls.Add(Me.Label250)
        Me.pnlUsers.Controls.Add(Me.Label325)
        Me.pnlUsers.Controls.Add(Me.txtUserPassword)
        Me.pnlUsers.Controls.Add(Me.Label324)
        Me.pnlUsers.Controls.Add(Me.cmdLogOut)
        Me.pnlUsers.Controls.Add(Me.Label323)
        Me.pnlUsers.Controls.Add(Me.chkAdmin)
        Me.pnlUsers.Controls.Add(Me.Label322)
        Me.pnlUsers.Controls.Add(Me.txtUserIdNumber)
        Me.pnlUsers.Controls.Add(Me.Label321)
        Me.pnlUsers.Controls.Add(Me.Label259)
        Me.pnlUsers.Controls.Add(Me.chkSeeRates)
        Me.pnlUsers.Controls.Add(Me.Label258)
        Me.pnlUsers.Controls.Add(Me.Label320)
        Me.pnlUsers.Controls.Add(Me.lstAssignDeleted)
        Me.pnlUsers.Controls.Add(Me.Label260)
        Me.pnlUsers.Controls.Add(Me.lstAssignDefault)
        Me.pnlUsers.Controls.Add(Me.lblAssignDefault)
        Me.pnlUsers.Controls.Add(Me.Label283)
        Me.pnlUsers.Controls.Add(Me.lblAssignDeleted)
        Me.pnlUsers.Controls.Add(Me.chkAssignAcc)
        Me.pnlUsers.Controls.Add(Me.chkViewCreditor)
        Me.pnlUsers.Controls.Add(Me.Label282)
        Me.pnlUsers.Controls.Add(Me.Label278)
        Me.pnlUsers.Controls.Add(Me.Label281)
        Me.pnlUsers.Controls.Add(Me.chkSeeMain)
        Me.pnlUsers.Controls.Add(Me.Label280)
        Me.pnlUsers.Controls.Add(Me.chkAddAcc)
        Me.pnlUsers.Controls.Add(Me.Label279)
        Me.pnlUsers.Controls.Add(Me.lblNotice)
        Me.pnlUsers.Location = New System.Drawing.Point(1, 1)
        Me.pnlUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlUsers.Name = "pnlUsers"
        Me.pnlUsers.Size = New System.Drawing.Size(1212, 650)
        Me.pnlUsers.TabIndex = 1540
        '
        'Panel46
        '
        Me.Panel46.BackColor = System.Drawing.Color.White
        Me.Panel46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel46.Controls.Add(Me.ProgressBar2)
        Me.Panel46.Controls.Add(Me.Label578)
        Me.Panel46.Controls.Add(Me.ProgressBar1)
        Me.Panel46.Location = New System.Drawing.Point(268, 260)
        Me.Panel46.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(672, 158)
        Me.Panel46.TabIndex = 1550
        Me.Panel46.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.BackColor = System.Drawing.Color.LightGray
        Me.ProgressBar2.Location = New System.Drawing.Point(4, 112)
        Me.ProgressBar2.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(659, 29)
        Me.ProgressBar2.Step = 1
        Me.ProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar2.TabIndex = 79
        Me.ProgressBar2.Visible = False
        '
        'Label578
        '
        Me.Label578.AutoSize = True
        Me.Label578.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label578.Location = New System.Drawing.Point(4, 26)
        Me.Label578.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label578.Name = "Label578"
        Me.Label578.Size = New System.Drawing.Size(655, 31)
        Me.Label578.TabIndex = 78
        Me.Label578.Text = "This can take a few minutes. Please be patient ..."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.LightGray
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 76)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(659, 29)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 77
        '
        'chkLoanModification
        '
        Me.chkLoanModification.AutoSize = True
        Me.chkLoanModification.Enabled = False
        Me.chkLoanModification.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLoanModification.Location = New System.Drawing.Point(694, 580)
        Me.chkLoanModification.Margin = New System.Windows.Forms.Padding(4)
        Me.chkLoanModification.Name = "chkLoanModification"
        Me.chkLoanModification.Size = New System.Drawing.Size(382, 24)
        Me.chkLoanModification.TabIndex = 1549
        Me.chkLoanModification.TabStop = False
        Me.chkLoanModification.Text = "Allow user to access Loan Modification Screen"
        Me.chkLoanModification.UseVisualStyleBackColor = True
        '
        'chkPICases
        '
        Me.chkPICases.AutoSize = True
        Me.chkPICases.Enabled = False
        Me.chkPICases.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPICases.Location = New System.Drawing.Point(694, 541)
        Me.chkPICases.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPICases.Name = "chkPICases"
        Me.chkPICases.Size = New System.Drawing.Size(265, 24)
        Me.chkPICases.TabIndex = 1548
        Me.chkPICases.TabStop = False
        Me.chkPICases.Text = "Allow user to access PI Screen"
        Me.chkPICases.UseVisualStyleBackColor = True
        '
        'chkProcessServing
        '
        Me.chkProcessServing.AutoSize = True
        Me.chkProcessServing.Enabled = False
        Me.chkProcessServing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProcessServing.Location = New System.Drawing.Point(694, 502)
        Me.chkProcessServing.Margin = New System.Windows.Forms.Padding(4)
        Me.chkProcessServing.Name = "chkProcessServing"
        Me.chkProcessServing.Size = New System.Drawing.Size(373, 24)
        Me.chkProcessServing.TabIndex = 1547
        Me.chkProcessServing.TabStop = False
        Me.chkProcessServing.Text = "Allow user to access Process Serving Screen"
        Me.chkProcessServing.UseVisualStyleBackColor = True
        '
        'Label144
        '
        Me.Label144.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label144.Location = New System.Drawing.Point(690, 572)
        Me.Label144.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(521, 1)
        Me.Label144.TabIndex = 1546
        '
        'chkRestrictedDoc
        '
        Me.chkRestrictedDoc.AutoSize = True
        Me.chkRestrictedDoc.Enabled = False
        Me.chkRestrictedDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRestrictedDoc.Location = New System.Drawing.Point(694, 464)
        Me.chkRestrictedDoc.Margin = New System.Windows.Forms.Padding(4)
        Me.chkRestrictedDoc.Name = "chkRestrictedDoc"
        Me.chkRestrictedDoc.Size = New System.Drawing.Size(412, 24)
        Me.chkRestrictedDoc.TabIndex = 1545
        Me.chkRestrictedDoc.TabStop = False
        Me.chkRestrictedDoc.Text = "Allow user to view 'Restricted' attached documents"
        Me.chkRestrictedDoc.UseVisualStyleBackColor = True
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.Color.Transparent
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.Location = New System.Drawing.Point(8, 369)
        Me.Label135.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(266, 20)
        Me.Label135.TabIndex = 1543
        Me.Label135.Text = "Pricing for Number of Users:"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(276, 368)
        Me.LinkLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(283, 20)
        Me.LinkLabel3.TabIndex = 1542
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "http://www.softwarevendor.example"
        '
        'Label284
        '
        Me.Label284.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label284.ForeColor = System.Drawing.Color.Red
        Me.Label284.Location = New System.Drawing.Point(48, 12)
        Me.Label284.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(629, 36)
        Me.Label284.TabIndex = 1524
        Me.Label284.Text = "Click to Select. Double Click to Update User Name and Password."
        Me.Label284.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label257
        '
        Me.Label257.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label257.Location = New System.Drawing.Point(684, 6)
        Me.Label257.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(528, 36)
        Me.Label257.TabIndex = 1502
        Me.Label257.Text = "Users and Passwords"
        Me.Label257.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPrintScheduled
        '
        Me.chkPrintScheduled.AutoSize = True
        Me.chkPrintScheduled.Enabled = False
        Me.chkPrintScheduled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintScheduled.Location = New System.Drawing.Point(694, 425)
        Me.chkPrintScheduled.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPrintScheduled.Name = "chkPrintScheduled"
        Me.chkPrintScheduled.Size = New System.Drawing.Size(498, 24)
        Me.chkPrintScheduled.TabIndex = 1539
        Me.chkPrintScheduled.TabStop = False
        Me.chkPrintScheduled.Text = "Allow User to print scheduled letters - Daily To Do List Screen"
        Me.chkPrintScheduled.UseVisualStyleBackColor = True
        '
        'cmdSaveUser
        '
        Me.cmdSaveUser.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveUser.Enabled = False
        Me.cmdSaveUser.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveUser.Location = New System.Drawing.Point(572, 305)
        Me.cmdSaveUser.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSaveUser.Name = "cmdSaveUser"
        Me.cmdSaveUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveUser.Size = New System.Drawing.Size(104, 39)
        Me.cmdSaveUser.TabIndex = 665
        Me.cmdSaveUser.TabStop = False
        Me.cmdSaveUser.Text = "Save"
        Me.cmdSaveUser.UseVisualStyleBackColor = True
        '
        'Label331
        '
        Me.Label331.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label331.Location = New System.Drawing.Point(690, 534)
        Me.Label331.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label331.Name = "Label331"
        Me.Label331.Size = New System.Drawing.Size(521, 1)
        Me.Label331.TabIndex = 1538
        '
        'lstUsers
        '
        Me.lstUsers.BackColor = System.Drawing.SystemColors.Window
        Me.lstUsers.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstUsers.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUsers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstUsers.ItemHeight = 27
        Me.lstUsers.Location = New System.Drawing.Point(48, 51)
        Me.lstUsers.Margin = New System.Windows.Forms.Padding(4)
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstUsers.Size = New System.Drawing.Size(628, 220)
        Me.lstUsers.Sorted = True
        Me.lstUsers.TabIndex = 666
        Me.lstUsers.TabStop = False
        '
        'chkSeeFind
        '
        Me.chkSeeFind.AutoSize = True
        Me.chkSeeFind.Enabled = False
        Me.chkSeeFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeeFind.Location = New System.Drawing.Point(694, 309)
        Me.chkSeeFind.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSeeFind.Name = "chkSeeFind"
        Me.chkSeeFind.Size = New System.Drawing.Size(445, 24)
        Me.chkSeeFind.TabIndex = 1537
        Me.chkSeeFind.TabStop = False
        Me.chkSeeFind.Text = "Allow User to ‘Find’ an account regardless of Debt Pool"
        Me.chkSeeFind.UseVisualStyleBackColor = True
        '
        'cmdNewUser
        '
        Me.cmdNewUser.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewUser.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewUser.Location = New System.Drawing.Point(398, 305)
        Me.cmdNewUser.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNewUser.Name = "cmdNewUser"
        Me.cmdNewUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewUser.Size = New System.Drawing.Size(104, 39)
        Me.cmdNewUser.TabIndex = 667
        Me.cmdNewUser.TabStop = False
        Me.cmdNewUser.Text = "New"
        Me.cmdNewUser.UseVisualStyleBackColor = True
        '
        'Label330
        '
        Me.Label330.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label330.Location = New System.Drawing.Point(690, 495)
        Me.Label330.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(521, 1)
        Me.Label330.TabIndex = 1536
        '
        'cmdDeleteUser
        '
        Me.cmdDeleteUser.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteUser.Enabled = False
        Me.cmdDeleteUser.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteUser.Location = New System.Drawing.Point(48, 305)
        Me.cmdDeleteUser.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDeleteUser.Name = "cmdDeleteUser"
        Me.cmdDeleteUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteUser.Size = New System.Drawing.Size(104, 39)
        Me.cmdDeleteUser.TabIndex = 668
        Me.cmdDeleteUser.TabStop = False
        Me.cmdDeleteUser.Text = "Delete"
        Me.cmdDeleteUser.UseVisualStyleBackColor = True
        '
        'Label329
        '
        Me.Label329.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label329.Location = New System.Drawing.Point(690, 456)
        Me.Label329.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(521, 1)
        Me.Label329.TabIndex = 1535
        '
        'Label251
        '
        Me.Label251.AutoSize = True
        Me.Label251.BackColor = System.Drawing.Color.Transparent
        Me.Label251.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label251.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label251.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label251.Location = New System.Drawing.Point(718, 49)
        Me.Label251.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label251.Name = "Label251"
        Me.Label251.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label251.Size = New System.Drawing.Size(86, 17)
        Me.Label251.TabIndex = 671
        Me.Label251.Text = "User Name:"
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label328
        '
        Me.Label328.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label328.Location = New System.Drawing.Point(690, 418)
        Me.Label328.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(521, 1)
        Me.Label328.TabIndex = 1534
        '
        'txtUserName
        '
        Me.txtUserName.AcceptsReturn = True
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserName.Enabled = False
        Me.txtUserName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserName.Location = New System.Drawing.Point(718, 74)
        Me.txtUserName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserName.MaxLength = 15
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserName.Size = New System.Drawing.Size(149, 26)
        Me.txtUserName.TabIndex = 669
        '
        'chkDeleteRecord
        '
        Me.chkDeleteRecord.AutoSize = True
        Me.chkDeleteRecord.Enabled = False
        Me.chkDeleteRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDeleteRecord.Location = New System.Drawing.Point(694, 386)
        Me.chkDeleteRecord.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDeleteRecord.Name = "chkDeleteRecord"
        Me.chkDeleteRecord.Size = New System.Drawing.Size(243, 24)
        Me.chkDeleteRecord.TabIndex = 1533
        Me.chkDeleteRecord.TabStop = False
        Me.chkDeleteRecord.Text = "Allow User to delete records"
        Me.chkDeleteRecord.UseVisualStyleBackColor = True
        '
        'Label250
        '
        Me.Label250.AutoSize = True
        Me.Label250.BackColor = System.Drawing.Color.Transparent
        Me.Label250.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label250.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label250.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label250.Location = New System.Drawing.Point(950, 49)
        Me.Label250.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label250.Name = "Label250"
        Me.Label250.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label250.Size = New System.Drawing.Size(113, 17)
        Me.Label250.TabIndex = 672
        Me.Label250.Text = "User Password:"
        Me.Label250.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label325
        '
        Me.Label325.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label325.Location = New System.Drawing.Point(690, 379)
        Me.Label325.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(521, 1)
        Me.Label325.TabIndex = 1532
        '
        'txtUserPassword
        '
        Me.txtUserPassword.AcceptsReturn = True
        Me.txtUserPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserPassword.Enabled = False
        Me.txtUserPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserPassword.Location = New System.Drawing.Point(950, 74)
        Me.txtUserPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserPassword.MaxLength = 15
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserPassword.Size = New System.Drawing.Size(149, 26)
        Me.txtUserPassword.TabIndex = 670
        '
        'Label324
        '
        Me.Label324.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label324.Location = New System.Drawing.Point(19, 606)
        Me.Label324.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(656, 4)
        Me.Label324.TabIndex = 1531
        '
        'cmdLogOut
        '
        Me.cmdLogOut.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLogOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLogOut.Enabled = False
        Me.cmdLogOut.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLogOut.Location = New System.Drawing.Point(222, 305)
        Me.cmdLogOut.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLogOut.Name = "cmdLogOut"
        Me.cmdLogOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLogOut.Size = New System.Drawing.Size(104, 39)
        Me.cmdLogOut.TabIndex = 673
        Me.cmdLogOut.TabStop = False
        Me.cmdLogOut.Text = "Log Out"
        Me.cmdLogOut.UseVisualStyleBackColor = True
        '
        'Label323
        '
        Me.Label323.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label323.Location = New System.Drawing.Point(19, 406)
        Me.Label323.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(4, 202)
        Me.Label323.TabIndex = 1530
        '
        'chkAdmin
        '
        Me.chkAdmin.AutoSize = True
        Me.chkAdmin.Enabled = False
        Me.chkAdmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdmin.Location = New System.Drawing.Point(694, 115)
        Me.chkAdmin.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(420, 24)
        Me.chkAdmin.TabIndex = 674
        Me.chkAdmin.TabStop = False
        Me.chkAdmin.Text = "Check this box to set this User as an 'Administrator'"
        Me.chkAdmin.UseVisualStyleBackColor = True
        '
        'Label322
        '
        Me.Label322.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label322.Location = New System.Drawing.Point(672, 406)
        Me.Label322.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(4, 202)
        Me.Label322.TabIndex = 1529
        '
        'txtUserIdNumber
        '
        Me.txtUserIdNumber.AcceptsReturn = True
        Me.txtUserIdNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserIdNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserIdNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserIdNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserIdNumber.Location = New System.Drawing.Point(569, 360)
        Me.txtUserIdNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserIdNumber.MaxLength = 50
        Me.txtUserIdNumber.Name = "txtUserIdNumber"
        Me.txtUserIdNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserIdNumber.Size = New System.Drawing.Size(106, 26)
        Me.txtUserIdNumber.TabIndex = 1501
        Me.txtUserIdNumber.Visible = False
        '
        'Label321
        '
        Me.Label321.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label321.Location = New System.Drawing.Point(346, 406)
        Me.Label321.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(1, 202)
        Me.Label321.TabIndex = 1528
        '
        'Label259
        '
        Me.Label259.BackColor = System.Drawing.Color.Transparent
        Me.Label259.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label259.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label259.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label259.Location = New System.Drawing.Point(359, 429)
        Me.Label259.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label259.Name = "Label259"
        Me.Label259.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label259.Size = New System.Drawing.Size(300, 39)
        Me.Label259.TabIndex = 1506
        Me.Label259.Text = "When a user is deleted, name of user where accounts are to be assigned:"
        Me.Label259.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkSeeRates
        '
        Me.chkSeeRates.AutoSize = True
        Me.chkSeeRates.Enabled = False
        Me.chkSeeRates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeeRates.Location = New System.Drawing.Point(694, 348)
        Me.chkSeeRates.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSeeRates.Name = "chkSeeRates"
        Me.chkSeeRates.Size = New System.Drawing.Size(426, 24)
        Me.chkSeeRates.TabIndex = 1527
        Me.chkSeeRates.TabStop = False
        Me.chkSeeRates.Text = "Allow User to see Creditor % rates - Account Screen"
        Me.chkSeeRates.UseVisualStyleBackColor = True
        '
        'Label258
        '
        Me.Label258.BackColor = System.Drawing.Color.Transparent
        Me.Label258.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label258.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label258.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label258.Location = New System.Drawing.Point(34, 429)
        Me.Label258.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label258.Name = "Label258"
        Me.Label258.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label258.Size = New System.Drawing.Size(300, 39)
        Me.Label258.TabIndex = 1507
        Me.Label258.Text = "Unassigned accounts to be assigned to:"
        Me.Label258.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label320
        '
        Me.Label320.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label320.Location = New System.Drawing.Point(690, 340)
        Me.Label320.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(521, 1)
        Me.Label320.TabIndex = 1526
        '
        'lstAssignDeleted
        '
        Me.lstAssignDeleted.BackColor = System.Drawing.SystemColors.Window
        Me.lstAssignDeleted.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAssignDeleted.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAssignDeleted.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstAssignDeleted.ItemHeight = 27
        Me.lstAssignDeleted.Location = New System.Drawing.Point(359, 515)
        Me.lstAssignDeleted.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAssignDeleted.Name = "lstAssignDeleted"
        Me.lstAssignDeleted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstAssignDeleted.Size = New System.Drawing.Size(299, 85)
        Me.lstAssignDeleted.Sorted = True
        Me.lstAssignDeleted.TabIndex = 1508
        Me.lstAssignDeleted.TabStop = False
        '
        'Label260
        '
        Me.Label260.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label260.Location = New System.Drawing.Point(690, 146)
        Me.Label260.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(521, 1)
        Me.Label260.TabIndex = 1509
        '
        'lstAssignDefault
        '
        Me.lstAssignDefault.BackColor = System.Drawing.SystemColors.Window
        Me.lstAssignDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAssignDefault.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAssignDefault.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstAssignDefault.ItemHeight = 27
        Me.lstAssignDefault.Location = New System.Drawing.Point(34, 515)
        Me.lstAssignDefault.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAssignDefault.Name = "lstAssignDefault"
        Me.lstAssignDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstAssignDefault.Size = New System.Drawing.Size(299, 85)
        Me.lstAssignDefault.Sorted = True
        Me.lstAssignDefault.TabIndex = 1510
        Me.lstAssignDefault.TabStop = False
        '
        'lblAssignDefault
        '
        Me.lblAssignDefault.BackColor = System.Drawing.SystemColors.Info
        Me.lblAssignDefault.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAssignDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAssignDefault.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAssignDefault.Location = New System.Drawing.Point(34, 478)
        Me.lblAssignDefault.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAssignDefault.Name = "lblAssignDefault"
        Me.lblAssignDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAssignDefault.Size = New System.Drawing.Size(300, 28)
        Me.lblAssignDefault.TabIndex = 1511
        Me.lblAssignDefault.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label283
        '
        Me.Label283.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label283.Location = New System.Drawing.Point(690, 301)
        Me.Label283.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(521, 1)
        Me.Label283.TabIndex = 1522
        '
        'lblAssignDeleted
        '
        Me.lblAssignDeleted.BackColor = System.Drawing.SystemColors.Info
        Me.lblAssignDeleted.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAssignDeleted.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAssignDeleted.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignDeleted.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAssignDeleted.Location = New System.Drawing.Point(359, 478)
        Me.lblAssignDeleted.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAssignDeleted.Name = "lblAssignDeleted"
        Me.lblAssignDeleted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAssignDeleted.Size = New System.Drawing.Size(300, 28)
        Me.lblAssignDeleted.TabIndex = 1512
        Me.lblAssignDeleted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAssignAcc
        '
        Me.chkAssignAcc.AutoSize = True
        Me.chkAssignAcc.Enabled = False
        Me.chkAssignAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAssignAcc.Location = New System.Drawing.Point(694, 270)
        Me.chkAssignAcc.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAssignAcc.Name = "chkAssignAcc"
        Me.chkAssignAcc.Size = New System.Drawing.Size(472, 24)
        Me.chkAssignAcc.TabIndex = 1521
        Me.chkAssignAcc.TabStop = False
        Me.chkAssignAcc.Text = "Allow User to Assign Accounts to Others - Account Screen"
        Me.chkAssignAcc.UseVisualStyleBackColor = True
        '
        'chkViewCreditor
        '
        Me.chkViewCreditor.AutoSize = True
        Me.chkViewCreditor.Enabled = False
        Me.chkViewCreditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkViewCreditor.Location = New System.Drawing.Point(694, 231)
        Me.chkViewCreditor.Margin = New System.Windows.Forms.Padding(4)
        Me.chkViewCreditor.Name = "chkViewCreditor"
        Me.chkViewCreditor.Size = New System.Drawing.Size(325, 24)
        Me.chkViewCreditor.TabIndex = 1513
        Me.chkViewCreditor.TabStop = False
        Me.chkViewCreditor.Text = "Allow User to View Creditor Information"
        Me.chkViewCreditor.UseVisualStyleBackColor = True
        '
        'Label282
        '
        Me.Label282.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label282.Location = New System.Drawing.Point(690, 262)
        Me.Label282.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(521, 1)
        Me.Label282.TabIndex = 1520
        '
        'Label278
        '
        Me.Label278.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label278.Location = New System.Drawing.Point(19, 406)
        Me.Label278.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(656, 4)
        Me.Label278.TabIndex = 1514
        '
        'Label281
        '
        Me.Label281.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label281.Location = New System.Drawing.Point(690, 108)
        Me.Label281.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    End Sub
#End Region
End Class
