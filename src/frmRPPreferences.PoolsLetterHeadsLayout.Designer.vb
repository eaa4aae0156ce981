Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart17()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPPreferences))
        Me.txtESearchCount4.BackColor = System.Drawing.SystemColors.Window
        Me.txtESearchCount4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtESearchCount4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtESearchCount4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtESearchCount4.Location = New System.Drawing.Point(6, 14)
        Me.txtESearchCount4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtESearchCount4.MaxLength = 3
        Me.txtESearchCount4.Name = "txtESearchCount4"
        Me.txtESearchCount4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtESearchCount4.Size = New System.Drawing.Size(62, 26)
        Me.txtESearchCount4.TabIndex = 1634
        Me.txtESearchCount4.TabStop = False
        Me.txtESearchCount4.Text = "10"
        Me.txtESearchCount4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label406
        '
        Me.Label406.AutoSize = True
        Me.Label406.BackColor = System.Drawing.Color.Transparent
        Me.Label406.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label406.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label406.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label406.Location = New System.Drawing.Point(76, 19)
        Me.Label406.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label406.Name = "Label406"
        Me.Label406.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label406.Size = New System.Drawing.Size(252, 17)
        Me.Label406.TabIndex = 1633
        Me.Label406.Text = "-  # of Debtors per search (999 for all)"
        Me.Label406.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RichTextBox5
        '
        Me.RichTextBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.RichTextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox5.Location = New System.Drawing.Point(6, 124)
        Me.RichTextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.ReadOnly = True
        Me.RichTextBox5.Size = New System.Drawing.Size(1180, 443)
        Me.RichTextBox5.TabIndex = 1632
        Me.RichTextBox5.TabStop = False
        Me.RichTextBox5.Text = resources.GetString("RichTextBox5.Text")
        '
        'Label407
        '
        Me.Label407.BackColor = System.Drawing.Color.Transparent
        Me.Label407.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label407.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label407.ForeColor = System.Drawing.Color.Red
        Me.Label407.Location = New System.Drawing.Point(379, 14)
        Me.Label407.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label407.Name = "Label407"
        Me.Label407.Size = New System.Drawing.Size(450, 30)
        Me.Label407.TabIndex = 1631
        Me.Label407.Text = "NOT Verified Employment Search #4"
        Me.Label407.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkActivateESearch4
        '
        Me.chkActivateESearch4.AutoSize = True
        Me.chkActivateESearch4.BackColor = System.Drawing.Color.Transparent
        Me.chkActivateESearch4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActivateESearch4.Location = New System.Drawing.Point(879, 18)
        Me.chkActivateESearch4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateESearch4.Name = "chkActivateESearch4"
        Me.chkActivateESearch4.Size = New System.Drawing.Size(239, 22)
        Me.chkActivateESearch4.TabIndex = 1629
        Me.chkActivateESearch4.TabStop = False
        Me.chkActivateESearch4.Text = "Activate Employment Search #4"
        Me.chkActivateESearch4.UseVisualStyleBackColor = False
        '
        'Label408
        '
        Me.Label408.BackColor = System.Drawing.Color.White
        Me.Label408.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label408.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label408.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label408.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label408.Location = New System.Drawing.Point(6, 51)
        Me.Label408.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label408.Name = "Label408"
        Me.Label408.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label408.Size = New System.Drawing.Size(1181, 68)
        Me.Label408.TabIndex = 1630
        Me.Label408.Text = resources.GetString("Label408.Text")
        '
        'Label261
        '
        Me.Label261.BackColor = System.Drawing.Color.Transparent
        Me.Label261.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label261.ForeColor = System.Drawing.Color.Red
        Me.Label261.Location = New System.Drawing.Point(190, 295)
        Me.Label261.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(842, 79)
        Me.Label261.TabIndex = 1679
        Me.Label261.Text = "You Need an Internet Connection to Use This Feature!  Or You Have Logged In From" &
        " a Remote Computer!"
        Me.Label261.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabUserPools
        '
        Me.TabUserPools.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabUserPools.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabUserPools.Controls.Add(Me.pnlUserPools)
        Me.TabUserPools.Controls.Add(Me.Label344)
        Me.TabUserPools.Controls.Add(Me.Label348)
        Me.TabUserPools.Location = New System.Drawing.Point(4, 125)
        Me.TabUserPools.Margin = New System.Windows.Forms.Padding(4)
        Me.TabUserPools.Name = "TabUserPools"
        Me.TabUserPools.Size = New System.Drawing.Size(1224, 640)
        Me.TabUserPools.TabIndex = 18
        Me.TabUserPools.Text = "  User Pools  "
        Me.TabUserPools.UseVisualStyleBackColor = True
        '
        'pnlUserPools
        '
        Me.pnlUserPools.BackColor = System.Drawing.Color.Transparent
        Me.pnlUserPools.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlUserPools.Controls.Add(Me.Panel39)
        Me.pnlUserPools.Controls.Add(Me.Label335)
        Me.pnlUserPools.Controls.Add(Me.Label334)
        Me.pnlUserPools.Controls.Add(Me.txtNotes)
        Me.pnlUserPools.Controls.Add(Me.TextBox31)
        Me.pnlUserPools.Controls.Add(Me.Button4)
        Me.pnlUserPools.Controls.Add(Me.Button3)
        Me.pnlUserPools.Controls.Add(Me.Label333)
        Me.pnlUserPools.Controls.Add(Me.txtGroupName)
        Me.pnlUserPools.Controls.Add(Me.lblGroupName)
        Me.pnlUserPools.Controls.Add(Me.cboUserGroups)
        Me.pnlUserPools.Controls.Add(Me.Label332)
        Me.pnlUserPools.Controls.Add(Me.chkIndy)
        Me.pnlUserPools.Controls.Add(Me.lblIndyUser)
        Me.pnlUserPools.Controls.Add(Me.cmdCloseIndy)
        Me.pnlUserPools.Location = New System.Drawing.Point(1, 1)
        Me.pnlUserPools.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlUserPools.Name = "pnlUserPools"
        Me.pnlUserPools.Size = New System.Drawing.Size(1212, 650)
        Me.pnlUserPools.TabIndex = 1541
        Me.pnlUserPools.Visible = False
        '
        'Panel39
        '
        Me.Panel39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel39.Controls.Add(Me.RadioButton1)
        Me.Panel39.Controls.Add(Me.RadioButton2)
        Me.Panel39.Controls.Add(Me.RadioButton3)
        Me.Panel39.Location = New System.Drawing.Point(345, 314)
        Me.Panel39.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(190, 26)
        Me.Panel39.TabIndex = 1546
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(161, 5)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(17, 16)
        Me.RadioButton1.TabIndex = 588
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(90, 5)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(17, 16)
        Me.RadioButton2.TabIndex = 587
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(19, 5)
        Me.RadioButton3.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(17, 16)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Label335
        '
        Me.Label335.AutoSize = True
        Me.Label335.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label335.Location = New System.Drawing.Point(4, 278)
        Me.Label335.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(246, 20)
        Me.Label335.TabIndex = 1545
        Me.Label335.Text = "Enter a new User Group Below:"
        Me.Label335.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label334
        '
        Me.Label334.AutoSize = True
        Me.Label334.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label334.Location = New System.Drawing.Point(695, 245)
        Me.Label334.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(58, 20)
        Me.Label334.TabIndex = 1544
        Me.Label334.Text = "Notes:"
        Me.Label334.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(695, 269)
        Me.txtNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(499, 94)
        Me.txtNotes.TabIndex = 1543
        Me.txtNotes.Text = ""
        '
        'TextBox31
        '
        Me.TextBox31.AcceptsReturn = True
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox31.Enabled = False
        Me.TextBox31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox31.Location = New System.Drawing.Point(255, 410)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.MaxLength = 3
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox31.Size = New System.Drawing.Size(53, 26)
        Me.TextBox31.TabIndex = 1542
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Location = New System.Drawing.Point(421, 121)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button4.Size = New System.Drawing.Size(138, 39)
        Me.Button4.TabIndex = 1541
        Me.Button4.Text = "Delete Group"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(59, 380)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(104, 39)
        Me.Button3.TabIndex = 1540
        Me.Button3.Text = "Add New"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label333
        '
        Me.Label333.AutoSize = True
        Me.Label333.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label333.Location = New System.Drawing.Point(695, 178)
        Me.Label333.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New System.Drawing.Size(246, 20)
        Me.Label333.TabIndex = 1539
        Me.Label333.Text = "Enter a new User Group Below:"
        Me.Label333.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGroupName
        '
        Me.txtGroupName.AcceptsReturn = True
        Me.txtGroupName.BackColor = System.Drawing.SystemColors.Window
        Me.txtGroupName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGroupName.Enabled = False
        Me.txtGroupName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroupName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGroupName.Location = New System.Drawing.Point(695, 206)
        Me.txtGroupName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGroupName.MaxLength = 60
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGroupName.Size = New System.Drawing.Size(499, 26)
        Me.txtGroupName.TabIndex = 1538
        '
        'lblGroupName
        '
        Me.lblGroupName.BackColor = System.Drawing.SystemColors.Info
        Me.lblGroupName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGroupName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGroupName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroupName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGroupName.Location = New System.Drawing.Point(41, 178)
        Me.lblGroupName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroupName.Size = New System.Drawing.Size(610, 24)
        Me.lblGroupName.TabIndex = 1537
        Me.lblGroupName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboUserGroups
        '
        Me.cboUserGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUserGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUserGroups.FormattingEnabled = True
        Me.cboUserGroups.Location = New System.Drawing.Point(41, 206)
        Me.cboUserGroups.Margin = New System.Windows.Forms.Padding(4)
        Me.cboUserGroups.Name = "cboUserGroups"
        Me.cboUserGroups.Size = New System.Drawing.Size(609, 25)
        Me.cboUserGroups.Sorted = True
        Me.cboUserGroups.TabIndex = 1421
        Me.cboUserGroups.TabStop = False
        '
        'Label332
        '
        Me.Label332.AutoSize = True
        Me.Label332.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label332.Location = New System.Drawing.Point(41, 152)
        Me.Label332.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(338, 20)
        Me.Label332.TabIndex = 1422
        Me.Label332.Text = "Select an Existing User Group for this User:"
        Me.Label332.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkIndy
        '
        Me.chkIndy.AutoSize = True
        Me.chkIndy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIndy.Location = New System.Drawing.Point(256, 378)
        Me.chkIndy.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIndy.Name = "chkIndy"
        Me.chkIndy.Size = New System.Drawing.Size(393, 24)
        Me.chkIndy.TabIndex = 629
        Me.chkIndy.TabStop = False
        Me.chkIndy.Text = "Set this User Group as an Independent Collector"
        Me.chkIndy.UseVisualStyleBackColor = True
        '
        'lblIndyUser
        '
        Me.lblIndyUser.AutoSize = True
        Me.lblIndyUser.BackColor = System.Drawing.Color.Transparent
        Me.lblIndyUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIndyUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndyUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIndyUser.Location = New System.Drawing.Point(38, 36)
        Me.lblIndyUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIndyUser.Name = "lblIndyUser"
        Me.lblIndyUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIndyUser.Size = New System.Drawing.Size(52, 19)
        Me.lblIndyUser.TabIndex = 364
        Me.lblIndyUser.Text = "User:"
        Me.lblIndyUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCloseIndy
        '
        Me.cmdCloseIndy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCloseIndy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCloseIndy.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCloseIndy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCloseIndy.Location = New System.Drawing.Point(1058, 49)
        Me.cmdCloseIndy.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCloseIndy.Name = "cmdCloseIndy"
        Me.cmdCloseIndy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCloseIndy.Size = New System.Drawing.Size(148, 58)
        Me.cmdCloseIndy.TabIndex = 1
        Me.cmdCloseIndy.Text = "Close Panel"
        Me.cmdCloseIndy.UseVisualStyleBackColor = True
        '
        'Label344
        '
        Me.Label344.BackColor = System.Drawing.Color.Transparent
        Me.Label344.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label344.ForeColor = System.Drawing.Color.Red
        Me.Label344.Location = New System.Drawing.Point(1, 299)
        Me.Label344.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(1218, 38)
        Me.Label344.TabIndex = 1679
        Me.Label344.Text = "You Need an Internet Connection to Use This Feature!"
        Me.Label344.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label348
        '
        Me.Label348.BackColor = System.Drawing.Color.Transparent
        Me.Label348.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label348.ForeColor = System.Drawing.Color.Red
        Me.Label348.Location = New System.Drawing.Point(1, 162)
        Me.Label348.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(1218, 38)
        Me.Label348.TabIndex = 1680
        Me.Label348.Text = "Feature Comming Soon!"
        Me.Label348.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabDebtPools
        '
        Me.TabDebtPools.BackColor = System.Drawing.Color.Transparent
        Me.TabDebtPools.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabDebtPools.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabDebtPools.Controls.Add(Me.pnlDebtPools)
        Me.TabDebtPools.Controls.Add(Me.Label347)
        Me.TabDebtPools.Location = New System.Drawing.Point(4, 125)
        Me.TabDebtPools.Margin = New System.Windows.Forms.Padding(4)
        Me.TabDebtPools.Name = "TabDebtPools"
        Me.TabDebtPools.Size = New System.Drawing.Size(1224, 640)
        Me.TabDebtPools.TabIndex = 12
        Me.TabDebtPools.Text = "  Debt Pools  "
        Me.TabDebtPools.UseVisualStyleBackColor = True
        '
        'pnlDebtPools
        '
        Me.pnlDebtPools.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDebtPools.Controls.Add(Me.Label391)
        Me.pnlDebtPools.Controls.Add(Me.Label390)
        Me.pnlDebtPools.Controls.Add(Me.cboHeaderName)
        Me.pnlDebtPools.Controls.Add(Me.Label346)
        Me.pnlDebtPools.Controls.Add(Me.Label387)
        Me.pnlDebtPools.Controls.Add(Me.cboDefaultPool)
        Me.pnlDebtPools.Controls.Add(Me.Label388)
        Me.pnlDebtPools.Controls.Add(Me.txtDebtPool)
        Me.pnlDebtPools.Controls.Add(Me.cmdSavePool)
        Me.pnlDebtPools.Controls.Add(Me.lstDebtPools)
        Me.pnlDebtPools.Controls.Add(Me.cmdNewPool)
        Me.pnlDebtPools.Controls.Add(Me.cmdDeletePool)
        Me.pnlDebtPools.Controls.Add(Me.Label389)
        Me.pnlDebtPools.Location = New System.Drawing.Point(1, 1)
        Me.pnlDebtPools.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlDebtPools.Name = "pnlDebtPools"
        Me.pnlDebtPools.Size = New System.Drawing.Size(1212, 650)
        Me.pnlDebtPools.TabIndex = 0
        '
        'Label391
        '
        Me.Label391.AutoSize = True
        Me.Label391.BackColor = System.Drawing.Color.Transparent
        Me.Label391.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label391.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label391.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label391.Location = New System.Drawing.Point(25, 104)
        Me.Label391.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label391.Name = "Label391"
        Me.Label391.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label391.Size = New System.Drawing.Size(203, 17)
        Me.Label391.TabIndex = 1279
        Me.Label391.Text = "Letter Head for this Debt Pool:"
        Me.Label391.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label390
        '
        Me.Label390.BackColor = System.Drawing.Color.Transparent
        Me.Label390.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label390.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label390.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label390.ForeColor = System.Drawing.Color.Red
        Me.Label390.Location = New System.Drawing.Point(24, 375)
        Me.Label390.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label390.Name = "Label390"
        Me.Label390.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label390.Size = New System.Drawing.Size(469, 51)
        Me.Label390.TabIndex = 1278
        Me.Label390.Text = "More Debt Pool options comming soon!"
        Me.Label390.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboHeaderName
        '
        Me.cboHeaderName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHeaderName.FormattingEnabled = True
        Me.cboHeaderName.Location = New System.Drawing.Point(25, 126)
        Me.cboHeaderName.Margin = New System.Windows.Forms.Padding(4)
        Me.cboHeaderName.Name = "cboHeaderName"
        Me.cboHeaderName.Size = New System.Drawing.Size(315, 28)
        Me.cboHeaderName.Sorted = True
        Me.cboHeaderName.TabIndex = 1277
        Me.cboHeaderName.TabStop = False
        '
        'Label346
        '
        Me.Label346.BackColor = System.Drawing.Color.Transparent
        Me.Label346.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label346.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label346.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label346.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label346.Location = New System.Drawing.Point(25, 501)
        Me.Label346.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label346.Name = "Label346"
        Me.Label346.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label346.Size = New System.Drawing.Size(1161, 109)
        Me.Label346.TabIndex = 1276
        Me.Label346.Text = resources.GetString("Label346.Text")
        Me.Label346.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label387
        '
        Me.Label387.AutoSize = True
        Me.Label387.BackColor = System.Drawing.Color.Transparent
        Me.Label387.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label387.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label387.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label387.Location = New System.Drawing.Point(678, 398)
        Me.Label387.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label387.Name = "Label387"
        Me.Label387.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label387.Size = New System.Drawing.Size(422, 17)
        Me.Label387.TabIndex = 1275
        Me.Label387.Text = "If you delete a Debt Pool, this is the Debt Pool that will replace it."
        Me.Label387.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDefaultPool
        '
        Me.cboDefaultPool.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultPool.FormattingEnabled = True
        Me.cboDefaultPool.Location = New System.Drawing.Point(678, 428)
        Me.cboDefaultPool.Margin = New System.Windows.Forms.Padding(4)
        Me.cboDefaultPool.Name = "cboDefaultPool"
        Me.cboDefaultPool.Size = New System.Drawing.Size(315, 28)
        Me.cboDefaultPool.Sorted = True
        Me.cboDefaultPool.TabIndex = 1274
        Me.cboDefaultPool.TabStop = False
        '
        'Label388
        '
        Me.Label388.AutoSize = True
        Me.Label388.BackColor = System.Drawing.Color.Transparent
        Me.Label388.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label388.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label388.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label388.Location = New System.Drawing.Point(25, 41)
        Me.Label388.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label388.Name = "Label388"
        Me.Label388.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label388.Size = New System.Drawing.Size(119, 17)
        Me.Label388.TabIndex = 1273
        Me.Label388.Text = "Debt Pool Name:"
        Me.Label388.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDebtPool
        '
        Me.txtDebtPool.BackColor = System.Drawing.SystemColors.Window
        Me.txtDebtPool.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDebtPool.Enabled = False
        Me.txtDebtPool.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebtPool.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebtPool.Location = New System.Drawing.Point(25, 64)
        Me.txtDebtPool.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDebtPool.MaxLength = 30
        Me.txtDebtPool.Name = "txtDebtPool"
        Me.txtDebtPool.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDebtPool.Size = New System.Drawing.Size(506, 26)
        Me.txtDebtPool.TabIndex = 1253
        '
        'cmdSavePool
        '
        Me.cmdSavePool.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSavePool.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSavePool.Enabled = False
        Me.cmdSavePool.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSavePool.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSavePool.Location = New System.Drawing.Point(1031, 316)
        Me.cmdSavePool.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSavePool.Name = "cmdSavePool"
        Me.cmdSavePool.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSavePool.Size = New System.Drawing.Size(104, 39)
        Me.cmdSavePool.TabIndex = 1269
        Me.cmdSavePool.TabStop = False
        Me.cmdSavePool.Text = "Save"
        Me.cmdSavePool.UseVisualStyleBackColor = True
        '
        'lstDebtPools
        '
        Me.lstDebtPools.BackColor = System.Drawing.SystemColors.Window
        Me.lstDebtPools.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDebtPools.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDebtPools.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstDebtPools.ItemHeight = 27
        Me.lstDebtPools.Location = New System.Drawing.Point(681, 62)
        Me.lstDebtPools.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDebtPools.Name = "lstDebtPools"
        Me.lstDebtPools.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstDebtPools.Size = New System.Drawing.Size(453, 220)
        Me.lstDebtPools.Sorted = True
        Me.lstDebtPools.TabIndex = 1270
        Me.lstDebtPools.TabStop = False
        '
        'cmdNewPool
        '
        Me.cmdNewPool.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewPool.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewPool.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewPool.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewPool.Location = New System.Drawing.Point(856, 316)
        Me.cmdNewPool.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNewPool.Name = "cmdNewPool"
        Me.cmdNewPool.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewPool.Size = New System.Drawing.Size(104, 39)
        Me.cmdNewPool.TabIndex = 1271
        Me.cmdNewPool.TabStop = False
        Me.cmdNewPool.Text = "New"
        Me.cmdNewPool.UseVisualStyleBackColor = True
        '
        'cmdDeletePool
        '
        Me.cmdDeletePool.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeletePool.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeletePool.Enabled = False
        Me.cmdDeletePool.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeletePool.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeletePool.Location = New System.Drawing.Point(681, 316)
        Me.cmdDeletePool.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDeletePool.Name = "cmdDeletePool"
        Me.cmdDeletePool.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeletePool.Size = New System.Drawing.Size(104, 39)
        Me.cmdDeletePool.TabIndex = 1272
        Me.cmdDeletePool.TabStop = False
        Me.cmdDeletePool.Text = "Delete"
        Me.cmdDeletePool.UseVisualStyleBackColor = True
        '
        'Label389
        '
        Me.Label389.BackColor = System.Drawing.Color.Transparent
        Me.Label389.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label389.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label389.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label389.Location = New System.Drawing.Point(681, 18)
        Me.Label389.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label389.Name = "Label389"
        Me.Label389.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label389.Size = New System.Drawing.Size(454, 41)
        Me.Label389.TabIndex = 1268
        Me.Label389.Text = "Debt Pools"
        Me.Label389.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label347
        '
        Me.Label347.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label347.ForeColor = System.Drawing.Color.Red
        Me.Label347.Location = New System.Drawing.Point(1, 299)
        Me.Label347.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(1212, 38)
        Me.Label347.TabIndex = 1680
        Me.Label347.Text = "You Need an Internet Connection to Use This Feature!"
        Me.Label347.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabLetterHead
        '
        Me.TabLetterHead.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabLetterHead.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabLetterHead.Controls.Add(Me.pnlLetterHeads)
        Me.TabLetterHead.Controls.Add(Me.Label399)
        Me.TabLetterHead.Location = New System.Drawing.Point(4, 125)
        Me.TabLetterHead.Margin = New System.Windows.Forms.Padding(4)
        Me.TabLetterHead.Name = "TabLetterHead"
        Me.TabLetterHead.Size = New System.Drawing.Size(1224, 640)
        Me.TabLetterHead.TabIndex = 24
        Me.TabLetterHead.Text = "  Letter Headers  "
        Me.TabLetterHead.UseVisualStyleBackColor = True
        '
        'pnlLetterHeads
        '
        Me.pnlLetterHeads.BackColor = System.Drawing.Color.Transparent
        Me.pnlLetterHeads.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlLetterHeads.Controls.Add(Me.Label384)
        Me.pnlLetterHeads.Controls.Add(Me.Label386)
        Me.pnlLetterHeads.Controls.Add(Me.txtAddress1LH)
        Me.pnlLetterHeads.Controls.Add(Me.Label385)
        Me.pnlLetterHeads.Controls.Add(Me.txtAddress2LH)
        Me.pnlLetterHeads.Controls.Add(Me.cboDefaultHeader)
        Me.pnlLetterHeads.Controls.Add(Me.Label288)
        Me.pnlLetterHeads.Controls.Add(Me.txtContactLH)
        Me.pnlLetterHeads.Controls.Add(Me.txtHeaderName)
        Me.pnlLetterHeads.Controls.Add(Me.txtPhoneLH)
        Me.pnlLetterHeads.Controls.Add(Me.cmdSaveHeader)
        Me.pnlLetterHeads.Controls.Add(Me.txtWebsiteLH)
        Me.pnlLetterHeads.Controls.Add(Me.lstLetterHeaders)
        Me.pnlLetterHeads.Controls.Add(Me.Label289)
        Me.pnlLetterHeads.Controls.Add(Me.cmdNewHeader)
        Me.pnlLetterHeads.Controls.Add(Me.txtCoNameLH)
        Me.pnlLetterHeads.Controls.Add(Me.cmdDeleteHeader)
        Me.pnlLetterHeads.Controls.Add(Me.Label291)
        Me.pnlLetterHeads.Controls.Add(Me.Label286)
        Me.pnlLetterHeads.Controls.Add(Me.Label287)
        Me.pnlLetterHeads.Controls.Add(Me.Label292)
        Me.pnlLetterHeads.Controls.Add(Me.Label290)
        Me.pnlLetterHeads.Controls.Add(Me.txtEnvelopeReturnName)
        Me.pnlLetterHeads.Controls.Add(Me.Label249)
        Me.pnlLetterHeads.Location = New System.Drawing.Point(1, 1)
        Me.pnlLetterHeads.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlLetterHeads.Name = "pnlLetterHeads"
        Me.pnlLetterHeads.Size = New System.Drawing.Size(1212, 650)
        Me.pnlLetterHeads.TabIndex = 1253
        '
        'Label384
        '
        Me.Label384.AutoSize = True
        Me.Label384.BackColor = System.Drawing.Color.Transparent
        Me.Label384.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label384.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label384.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label384.Location = New System.Drawing.Point(15, 19)
        Me.Label384.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label384.Name = "Label384"
        Me.Label384.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label384.Size = New System.Drawing.Size(143, 17)
        Me.Label384.TabIndex = 674
        Me.Label384.Text = "Letter Header Name:"
        Me.Label384.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label386
        '
        Me.Label386.BackColor = System.Drawing.Color.Transparent
        Me.Label386.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label386.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label386.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label386.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label386.Location = New System.Drawing.Point(15, 532)
        Me.Label386.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label386.Name = "Label386"
        Me.Label386.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label386.Size = New System.Drawing.Size(1161, 82)
        Me.Label386.TabIndex = 1252
        Me.Label386.Text = resources.GetString("Label386.Text")
        Me.Label386.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAddress1LH
        '
        Me.txtAddress1LH.AcceptsReturn = True
        Me.txtAddress1LH.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress1LH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddress1LH.Enabled = False
        Me.txtAddress1LH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1LH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddress1LH.Location = New System.Drawing.Point(15, 241)
        Me.txtAddress1LH.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress1LH.MaxLength = 60
        Me.txtAddress1LH.Name = "txtAddress1LH"
        Me.txtAddress1LH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddress1LH.Size = New System.Drawing.Size(506, 26)
        Me.txtAddress1LH.TabIndex = 3
        '
        'Label385
        '
        Me.Label385.AutoSize = True
        Me.Label385.BackColor = System.Drawing.Color.Transparent
        Me.Label385.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label385.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label385.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label385.Location = New System.Drawing.Point(668, 402)
        Me.Label385.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label385.Name = "Label385"
        Me.Label385.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label385.Size = New System.Drawing.Size(393, 17)
        Me.Label385.TabIndex = 1251
        Me.Label385.Text = "If you delete a Letter Head, this is the one that will replace it."
        Me.Label385.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddress2LH
        '
        Me.txtAddress2LH.AcceptsReturn = True
        Me.txtAddress2LH.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress2LH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddress2LH.Enabled = False
        Me.txtAddress2LH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2LH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddress2LH.Location = New System.Drawing.Point(15, 304)
        Me.txtAddress2LH.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress2LH.MaxLength = 50
        Me.txtAddress2LH.Name = "txtAddress2LH"
        Me.txtAddress2LH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddress2LH.Size = New System.Drawing.Size(506, 26)
        Me.txtAddress2LH.TabIndex = 4
        '
        'cboDefaultHeader
        '
        Me.cboDefaultHeader.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultHeader.FormattingEnabled = True
        Me.cboDefaultHeader.Location = New System.Drawing.Point(668, 432)
        Me.cboDefaultHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.cboDefaultHeader.Name = "cboDefaultHeader"
        Me.cboDefaultHeader.Size = New System.Drawing.Size(315, 28)
        Me.cboDefaultHeader.Sorted = True
        Me.cboDefaultHeader.TabIndex = 1250
        Me.cboDefaultHeader.TabStop = False
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.BackColor = System.Drawing.Color.Transparent
        Me.Label288.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label288.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label288.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label288.Location = New System.Drawing.Point(15, 344)
        Me.Label288.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label288.Name = "Label288"
        Me.Label288.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label288.Size = New System.Drawing.Size(110, 17)
        Me.Label288.TabIndex = 646
        Me.Label288.Text = "Phone Number:"
        Me.Label288.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtContactLH
        '
        Me.txtContactLH.AcceptsReturn = True
        Me.txtContactLH.BackColor = System.Drawing.SystemColors.Window
        Me.txtContactLH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtContactLH.Enabled = False
        Me.txtContactLH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactLH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtContactLH.Location = New System.Drawing.Point(15, 179)
        Me.txtContactLH.Margin = New System.Windows.Forms.Padding(4)
        Me.txtContactLH.MaxLength = 50
        Me.txtContactLH.Name = "txtContactLH"
        Me.txtContactLH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtContactLH.Size = New System.Drawing.Size(506, 26)
        Me.txtContactLH.TabIndex = 2
        '
        'txtHeaderName
        '
        Me.txtHeaderName.AcceptsReturn = True
        Me.txtHeaderName.BackColor = System.Drawing.SystemColors.Window
        Me.txtHeaderName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHeaderName.Enabled = False
        Me.txtHeaderName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeaderName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHeaderName.Location = New System.Drawing.Point(15, 41)
        Me.txtHeaderName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHeaderName.MaxLength = 30
        Me.txtHeaderName.Name = "txtHeaderName"
        Me.txtHeaderName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHeaderName.Size = New System.Drawing.Size(506, 26)
        Me.txtHeaderName.TabIndex = 0
        '
        'txtPhoneLH
        '
        Me.txtPhoneLH.AcceptsReturn = True
        Me.txtPhoneLH.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhoneLH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhoneLH.Enabled = False
        Me.txtPhoneLH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneLH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPhoneLH.Location = New System.Drawing.Point(15, 366)
        Me.txtPhoneLH.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhoneLH.MaxLength = 25
        Me.txtPhoneLH.Name = "txtPhoneLH"
        Me.txtPhoneLH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhoneLH.Size = New System.Drawing.Size(162, 26)
        Me.txtPhoneLH.TabIndex = 5
        '
        'cmdSaveHeader
        '
        Me.cmdSaveHeader.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveHeader.Enabled = False
        Me.cmdSaveHeader.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveHeader.Location = New System.Drawing.Point(1021, 321)
        Me.cmdSaveHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSaveHeader.Name = "cmdSaveHeader"
        Me.cmdSaveHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveHeader.Size = New System.Drawing.Size(104, 39)
        Me.cmdSaveHeader.TabIndex = 669
        Me.cmdSaveHeader.TabStop = False
        Me.cmdSaveHeader.Text = "Save"
        Me.cmdSaveHeader.UseVisualStyleBackColor = True
        '
        'txtWebsiteLH
        '
        Me.txtWebsiteLH.AcceptsReturn = True
        Me.txtWebsiteLH.BackColor = System.Drawing.SystemColors.Window
        Me.txtWebsiteLH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWebsiteLH.Enabled = False
        Me.txtWebsiteLH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebsiteLH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWebsiteLH.Location = New System.Drawing.Point(15, 429)
        Me.txtWebsiteLH.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWebsiteLH.MaxLength = 75
        Me.txtWebsiteLH.Name = "txtWebsiteLH"
        Me.txtWebsiteLH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWebsiteLH.Size = New System.Drawing.Size(462, 26)
        Me.txtWebsiteLH.TabIndex = 6
        '
        'lstLetterHeaders
        '
        Me.lstLetterHeaders.BackColor = System.Drawing.SystemColors.Window
        Me.lstLetterHeaders.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstLetterHeaders.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLetterHeaders.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstLetterHeaders.ItemHeight = 27
        Me.lstLetterHeaders.Location = New System.Drawing.Point(671, 68)
        Me.lstLetterHeaders.Margin = New System.Windows.Forms.Padding(4)
        Me.lstLetterHeaders.Name = "lstLetterHeaders"
        Me.lstLetterHeaders.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstLetterHeaders.Size = New System.Drawing.Size(453, 220)
        Me.lstLetterHeaders.Sorted = True
        Me.lstLetterHeaders.TabIndex = 670
        Me.lstLetterHeaders.TabStop = False
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.BackColor = System.Drawing.Color.Transparent
        Me.Label289.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label289.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label289.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label289.Location = New System.Drawing.Point(15, 281)
        Me.Label289.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label289.Name = "Label289"
        Me.Label289.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label289.Size = New System.Drawing.Size(105, 17)
        Me.Label289.TabIndex = 647
        Me.Label289.Text = "City, State, Zip:"
        Me.Label289.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdNewHeader
        '
        Me.cmdNewHeader.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewHeader.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewHeader.Location = New System.Drawing.Point(846, 321)
        Me.cmdNewHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNewHeader.Name = "cmdNewHeader"
        Me.cmdNewHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewHeader.Size = New System.Drawing.Size(104, 39)
        Me.cmdNewHeader.TabIndex = 671
        Me.cmdNewHeader.TabStop = False
        Me.cmdNewHeader.Text = "New"
        Me.cmdNewHeader.UseVisualStyleBackColor = True
        '
        'txtCoNameLH
        '
        Me.txtCoNameLH.AcceptsReturn = True
        Me.txtCoNameLH.BackColor = System.Drawing.SystemColors.Window
        Me.txtCoNameLH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCoNameLH.Enabled = False
        Me.txtCoNameLH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoNameLH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCoNameLH.Location = New System.Drawing.Point(15, 116)
        Me.txtCoNameLH.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCoNameLH.MaxLength = 50
        Me.txtCoNameLH.Name = "txtCoNameLH"
        Me.txtCoNameLH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCoNameLH.Size = New System.Drawing.Size(506, 26)
        Me.txtCoNameLH.TabIndex = 1
        '
        'cmdDeleteHeader
        '
        Me.cmdDeleteHeader.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteHeader.Enabled = False
        Me.cmdDeleteHeader.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteHeader.Location = New System.Drawing.Point(671, 321)
        Me.cmdDeleteHeader.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDeleteHeader.Name = "cmdDeleteHeader"
        Me.cmdDeleteHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteHeader.Size = New System.Drawing.Size(104, 39)
        Me.cmdDeleteHeader.TabIndex = 672
        Me.cmdDeleteHeader.TabStop = False
        Me.cmdDeleteHeader.Text = "Delete"
        Me.cmdDeleteHeader.UseVisualStyleBackColor = True
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.BackColor = System.Drawing.Color.Transparent
        Me.Label291.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label291.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label291.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label291.Location = New System.Drawing.Point(15, 156)
        Me.Label291.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label291.Name = "Label291"
        Me.Label291.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label291.Size = New System.Drawing.Size(63, 17)
        Me.Label291.TabIndex = 649
        Me.Label291.Text = "Contact:"
        Me.Label291.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label286
        '
        Me.Label286.BackColor = System.Drawing.Color.Transparent
        Me.Label286.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label286.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label286.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label286.Location = New System.Drawing.Point(671, 22)
        Me.Label286.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label286.Name = "Label286"
        Me.Label286.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label286.Size = New System.Drawing.Size(454, 41)
        Me.Label286.TabIndex = 652
        Me.Label286.Text = "Letter Head"
        Me.Label286.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.BackColor = System.Drawing.Color.Transparent
        Me.Label287.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label287.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label287.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label287.Location = New System.Drawing.Point(15, 406)
        Me.Label287.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label287.Name = "Label287"
        Me.Label287.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label287.Size = New System.Drawing.Size(187, 17)
        Me.Label287.TabIndex = 651
        Me.Label287.Text = "Web Site or Email Address:"
        Me.Label287.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.BackColor = System.Drawing.Color.Transparent
        Me.Label292.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label292.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label292.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label292.Location = New System.Drawing.Point(15, 94)
        Me.Label292.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label292.Name = "Label292"
        Me.Label292.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label292.Size = New System.Drawing.Size(373, 17)
        Me.Label292.TabIndex = 650
        Me.Label292.Text = "Company Name:      * This section is for your letter Head"
        Me.Label292.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.BackColor = System.Drawing.Color.Transparent
        Me.Label290.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label290.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label290.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label290.Location = New System.Drawing.Point(15, 219)
        Me.Label290.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label290.Name = "Label290"
        Me.Label290.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label290.Size = New System.Drawing.Size(66, 17)
        Me.Label290.TabIndex = 14
        Me.Label290.Text = "Address:"
        Me.Label290.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEnvelopeReturnName
        '
        Me.txtEnvelopeReturnName.AcceptsReturn = True
        Me.txtEnvelopeReturnName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnvelopeReturnName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnvelopeReturnName.Enabled = False
        Me.txtEnvelopeReturnName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnvelopeReturnName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnvelopeReturnName.Location = New System.Drawing.Point(15, 491)
        Me.txtEnvelopeReturnName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEnvelopeReturnName.MaxLength = 50
        Me.txtEnvelopeReturnName.Name = "txtEnvelopeReturnName"
        Me.txtEnvelopeReturnName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnvelopeReturnName.Size = New System.Drawing.Size(483, 26)
        Me.txtEnvelopeReturnName.TabIndex = 7
        '
        'Label249
        '
        Me.Label249.AutoSize = True
        Me.Label249.BackColor = System.Drawing.Color.Transparent
        Me.Label249.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label249.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label249.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label249.Location = New System.Drawing.Point(15, 469)
        Me.Label249.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label249.Name = "Label249"
        Me.Label249.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label249.Size = New System.Drawing.Size(466, 17)
        Me.Label249.TabIndex = 630
        Me.Label249.Text = "This is your return address name that debtors will see on the envelope."
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label399
        '
        Me.Label399.BackColor = System.Drawing.Color.Transparent
        Me.Label399.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label399.ForeColor = System.Drawing.Color.Red
        Me.Label399.Location = New System.Drawing.Point(1, 292)
        Me.Label399.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label399.Name = "Label399"
        Me.Label399.Size = New System.Drawing.Size(1212, 38)
        Me.Label399.TabIndex = 1681
        Me.Label399.Text = "You Need an Internet Connection to Use This Feature!"
        Me.Label399.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(6, 68)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 787)
        Me.Label1.TabIndex = 371
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(6, 851)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1246, 4)
        Me.Label2.TabIndex = 372
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(6, 68)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1248, 4)
        Me.Label3.TabIndex = 373
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(1250, 68)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(4, 787)
        Me.Label4.TabIndex = 374
        '
        'CheckBox53
        '
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.Location = New System.Drawing.Point(738, 320)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox53.TabIndex = 617
        Me.CheckBox53.TabStop = False
        Me.CheckBox53.UseVisualStyleBackColor = True
        '
        'CheckBox67
        '
        Me.CheckBox67.AutoSize = True
        Me.CheckBox67.Location = New System.Drawing.Point(738, 372)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox67.TabIndex = 616
        Me.CheckBox67.TabStop = False
        Me.CheckBox67.UseVisualStyleBackColor = True
        '
        'CheckBox68
        '
        Me.CheckBox68.AutoSize = True
        Me.CheckBox68.Location = New System.Drawing.Point(738, 295)
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox68.TabIndex = 615
        Me.CheckBox68.TabStop = False
    End Sub
#End Region
End Class
