Partial Class frmRPPreferences
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart16()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPPreferences))
		'
		'lblPayAsYouGo
		'
		Me.lblPayAsYouGo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPayAsYouGo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPayAsYouGo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPayAsYouGo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPayAsYouGo.Location = New System.Drawing.Point(21, 82)
		Me.lblPayAsYouGo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblPayAsYouGo.Name = "lblPayAsYouGo"
		Me.lblPayAsYouGo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPayAsYouGo.Size = New System.Drawing.Size(34, 28)
		Me.lblPayAsYouGo.TabIndex = 686
		Me.lblPayAsYouGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblPayAsYouGo.Visible = False
		'
		'txtVerifyDays
		'
		Me.txtVerifyDays.BackColor = System.Drawing.SystemColors.Window
		Me.txtVerifyDays.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtVerifyDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVerifyDays.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtVerifyDays.Location = New System.Drawing.Point(764, 548)
		Me.txtVerifyDays.Margin = New System.Windows.Forms.Padding(4)
		Me.txtVerifyDays.MaxLength = 3
		Me.txtVerifyDays.Name = "txtVerifyDays"
		Me.txtVerifyDays.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtVerifyDays.Size = New System.Drawing.Size(35, 26)
		Me.txtVerifyDays.TabIndex = 13
		Me.txtVerifyDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblJDStatementofAccount
		'
		Me.lblJDStatementofAccount.BackColor = System.Drawing.SystemColors.Info
		Me.lblJDStatementofAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblJDStatementofAccount.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJDStatementofAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJDStatementofAccount.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJDStatementofAccount.Location = New System.Drawing.Point(21, 82)
		Me.lblJDStatementofAccount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblJDStatementofAccount.Name = "lblJDStatementofAccount"
		Me.lblJDStatementofAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJDStatementofAccount.Size = New System.Drawing.Size(34, 28)
		Me.lblJDStatementofAccount.TabIndex = 693
		Me.lblJDStatementofAccount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblJDStatementofAccount.Visible = False
		'
		'Label171
		'
		Me.Label171.AutoSize = True
		Me.Label171.BackColor = System.Drawing.Color.Transparent
		Me.Label171.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label171.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label171.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label171.Location = New System.Drawing.Point(802, 552)
		Me.Label171.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label171.Name = "Label171"
		Me.Label171.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label171.Size = New System.Drawing.Size(288, 17)
		Me.Label171.TabIndex = 604
		Me.Label171.Text = "Days between Debtor Address Verifications"
		Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblJCMonthlyStatement
		'
		Me.lblJCMonthlyStatement.BackColor = System.Drawing.SystemColors.Info
		Me.lblJCMonthlyStatement.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblJCMonthlyStatement.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJCMonthlyStatement.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJCMonthlyStatement.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJCMonthlyStatement.Location = New System.Drawing.Point(21, 84)
		Me.lblJCMonthlyStatement.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblJCMonthlyStatement.Name = "lblJCMonthlyStatement"
		Me.lblJCMonthlyStatement.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJCMonthlyStatement.Size = New System.Drawing.Size(34, 28)
		Me.lblJCMonthlyStatement.TabIndex = 687
		Me.lblJCMonthlyStatement.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblJCMonthlyStatement.Visible = False
		'
		'Label175
		'
		Me.Label175.BackColor = System.Drawing.Color.Transparent
		Me.Label175.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label175.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label175.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label175.Location = New System.Drawing.Point(488, 292)
		Me.Label175.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label175.Name = "Label175"
		Me.Label175.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label175.Size = New System.Drawing.Size(260, 109)
		Me.Label175.TabIndex = 605
		Me.Label175.Text = "This sets the default list box on the main menu for the type of account you want to see when you go to the main menu."
		Me.Label175.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		'
		'Label242
		'
		Me.Label242.BackColor = System.Drawing.Color.Transparent
		Me.Label242.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label242.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label242.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label242.Location = New System.Drawing.Point(21, 251)
		Me.Label242.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label242.Name = "Label242"
		Me.Label242.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label242.Size = New System.Drawing.Size(425, 19)
		Me.Label242.TabIndex = 674
		Me.Label242.Text = "Creditor Statement of Account - One Account:"
		Me.Label242.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label252
		'
		Me.Label252.BackColor = System.Drawing.SystemColors.WindowText
		Me.Label252.Location = New System.Drawing.Point(472, 124)
		Me.Label252.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label252.Name = "Label252"
		Me.Label252.Size = New System.Drawing.Size(4, 481)
		Me.Label252.TabIndex = 697
		'
		'lblJCPayments
		'
		Me.lblJCPayments.BackColor = System.Drawing.SystemColors.Info
		Me.lblJCPayments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblJCPayments.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJCPayments.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJCPayments.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJCPayments.Location = New System.Drawing.Point(21, 82)
		Me.lblJCPayments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblJCPayments.Name = "lblJCPayments"
		Me.lblJCPayments.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJCPayments.Size = New System.Drawing.Size(34, 28)
		Me.lblJCPayments.TabIndex = 690
		Me.lblJCPayments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblJCPayments.Visible = False
		'
		'cmdDeleteAccounts
		'
		Me.cmdDeleteAccounts.AutoSize = True
		Me.cmdDeleteAccounts.Location = New System.Drawing.Point(491, 468)
		Me.cmdDeleteAccounts.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdDeleteAccounts.Name = "cmdDeleteAccounts"
		Me.cmdDeleteAccounts.Size = New System.Drawing.Size(214, 34)
		Me.cmdDeleteAccounts.TabIndex = 615
		Me.cmdDeleteAccounts.Text = "Delete Purged Accounts"
		Me.cmdDeleteAccounts.UseVisualStyleBackColor = True
		Me.cmdDeleteAccounts.Visible = False
		'
		'Label253
		'
		Me.Label253.BackColor = System.Drawing.SystemColors.WindowText
		Me.Label253.Location = New System.Drawing.Point(11, 124)
		Me.Label253.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label253.Name = "Label253"
		Me.Label253.Size = New System.Drawing.Size(461, 4)
		Me.Label253.TabIndex = 696
		'
		'lblJCStatusReport
		'
		Me.lblJCStatusReport.BackColor = System.Drawing.SystemColors.Info
		Me.lblJCStatusReport.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblJCStatusReport.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJCStatusReport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJCStatusReport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJCStatusReport.Location = New System.Drawing.Point(21, 86)
		Me.lblJCStatusReport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblJCStatusReport.Name = "lblJCStatusReport"
		Me.lblJCStatusReport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJCStatusReport.Size = New System.Drawing.Size(34, 28)
		Me.lblJCStatusReport.TabIndex = 689
		Me.lblJCStatusReport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblJCStatusReport.Visible = False
		'
		'cboJCStatusReport
		'
		Me.cboJCStatusReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboJCStatusReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboJCStatusReport.FormattingEnabled = True
		Me.cboJCStatusReport.Items.AddRange(New Object() {"Statement - Style 1", "Statement - Custom Header; Style 1"})
		Me.cboJCStatusReport.Location = New System.Drawing.Point(21, 330)
		Me.cboJCStatusReport.Margin = New System.Windows.Forms.Padding(4)
		Me.cboJCStatusReport.Name = "cboJCStatusReport"
		Me.cboJCStatusReport.Size = New System.Drawing.Size(424, 26)
		Me.cboJCStatusReport.TabIndex = 3018
		Me.cboJCStatusReport.TabStop = False
		'
		'txtExpiringAgreement
		'
		Me.txtExpiringAgreement.BackColor = System.Drawing.SystemColors.Window
		Me.txtExpiringAgreement.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtExpiringAgreement.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtExpiringAgreement.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtExpiringAgreement.Location = New System.Drawing.Point(764, 288)
		Me.txtExpiringAgreement.Margin = New System.Windows.Forms.Padding(4)
		Me.txtExpiringAgreement.MaxLength = 3
		Me.txtExpiringAgreement.Name = "txtExpiringAgreement"
		Me.txtExpiringAgreement.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtExpiringAgreement.Size = New System.Drawing.Size(35, 26)
		Me.txtExpiringAgreement.TabIndex = 6
		Me.txtExpiringAgreement.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdPathUser
		'
		Me.cmdPathUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPathUser.Location = New System.Drawing.Point(1011, 156)
		Me.cmdPathUser.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdPathUser.Name = "cmdPathUser"
		Me.cmdPathUser.Size = New System.Drawing.Size(160, 32)
		Me.cmdPathUser.TabIndex = 614
		Me.cmdPathUser.TabStop = False
		Me.cmdPathUser.Text = "Browse"
		Me.cmdPathUser.UseVisualStyleBackColor = True
		Me.cmdPathUser.Visible = False
		'
		'Label255
		'
		Me.Label255.BackColor = System.Drawing.SystemColors.WindowText
		Me.Label255.Location = New System.Drawing.Point(11, 124)
		Me.Label255.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label255.Name = "Label255"
		Me.Label255.Size = New System.Drawing.Size(4, 481)
		Me.Label255.TabIndex = 694
		'
		'cboJCStatementofAccount
		'
		Me.cboJCStatementofAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboJCStatementofAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboJCStatementofAccount.FormattingEnabled = True
		Me.cboJCStatementofAccount.Items.AddRange(New Object() {"Statement - Style 1", "Statement - Custom Header; Style 1"})
		Me.cboJCStatementofAccount.Location = New System.Drawing.Point(21, 271)
		Me.cboJCStatementofAccount.Margin = New System.Windows.Forms.Padding(4)
		Me.cboJCStatementofAccount.Name = "cboJCStatementofAccount"
		Me.cboJCStatementofAccount.Size = New System.Drawing.Size(424, 26)
		Me.cboJCStatementofAccount.TabIndex = 3017
		Me.cboJCStatementofAccount.TabStop = False
		'
		'Label177
		'
		Me.Label177.AutoSize = True
		Me.Label177.BackColor = System.Drawing.Color.Transparent
		Me.Label177.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label177.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label177.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label177.Location = New System.Drawing.Point(802, 292)
		Me.Label177.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label177.Name = "Label177"
		Me.Label177.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label177.Size = New System.Drawing.Size(223, 17)
		Me.Label177.TabIndex = 609
		Me.Label177.Text = "Days before expiring agreements"
		Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblJCStatementofAccount
		'
		Me.lblJCStatementofAccount.BackColor = System.Drawing.SystemColors.Info
		Me.lblJCStatementofAccount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblJCStatementofAccount.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblJCStatementofAccount.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblJCStatementofAccount.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblJCStatementofAccount.Location = New System.Drawing.Point(21, 82)
		Me.lblJCStatementofAccount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblJCStatementofAccount.Name = "lblJCStatementofAccount"
		Me.lblJCStatementofAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblJCStatementofAccount.Size = New System.Drawing.Size(34, 28)
		Me.lblJCStatementofAccount.TabIndex = 688
		Me.lblJCStatementofAccount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblJCStatementofAccount.Visible = False
		'
		'Label246
		'
		Me.Label246.BackColor = System.Drawing.Color.Transparent
		Me.Label246.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label246.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label246.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label246.Location = New System.Drawing.Point(21, 428)
		Me.Label246.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label246.Name = "Label246"
		Me.Label246.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label246.Size = New System.Drawing.Size(444, 19)
		Me.Label246.TabIndex = 691
		Me.Label246.Text = "Debtor Statement of Account - One Account:"
		Me.Label246.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtDBPathUsers
		'
		Me.txtDBPathUsers.AcceptsReturn = True
		Me.txtDBPathUsers.BackColor = System.Drawing.SystemColors.Window
		Me.txtDBPathUsers.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDBPathUsers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDBPathUsers.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDBPathUsers.Location = New System.Drawing.Point(582, 159)
		Me.txtDBPathUsers.Margin = New System.Windows.Forms.Padding(4)
		Me.txtDBPathUsers.MaxLength = 0
		Me.txtDBPathUsers.Name = "txtDBPathUsers"
		Me.txtDBPathUsers.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDBPathUsers.Size = New System.Drawing.Size(415, 26)
		Me.txtDBPathUsers.TabIndex = 3
		Me.txtDBPathUsers.Visible = False
		'
		'txtExpiringSOL
		'
		Me.txtExpiringSOL.BackColor = System.Drawing.SystemColors.Window
		Me.txtExpiringSOL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtExpiringSOL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtExpiringSOL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtExpiringSOL.Location = New System.Drawing.Point(764, 325)
		Me.txtExpiringSOL.Margin = New System.Windows.Forms.Padding(4)
		Me.txtExpiringSOL.MaxLength = 3
		Me.txtExpiringSOL.Name = "txtExpiringSOL"
		Me.txtExpiringSOL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtExpiringSOL.Size = New System.Drawing.Size(35, 26)
		Me.txtExpiringSOL.TabIndex = 7
		Me.txtExpiringSOL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label244
		'
		Me.Label244.BackColor = System.Drawing.Color.Transparent
		Me.Label244.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label244.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label244.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label244.Location = New System.Drawing.Point(21, 192)
		Me.Label244.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label244.Name = "Label244"
		Me.Label244.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label244.Size = New System.Drawing.Size(444, 19)
		Me.Label244.TabIndex = 680
		Me.Label244.Text = "Creditor Monthly Statement - All Payments Owed Creditor:"
		Me.Label244.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label245
		'
		Me.Label245.BackColor = System.Drawing.Color.Transparent
		Me.Label245.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label245.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label245.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label245.Location = New System.Drawing.Point(21, 369)
		Me.Label245.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label245.Name = "Label245"
		Me.Label245.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label245.Size = New System.Drawing.Size(444, 19)
		Me.Label245.TabIndex = 683
		Me.Label245.Text = "Payments Made To Creditor - One Account:"
		Me.Label245.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label256
		'
		Me.Label256.BackColor = System.Drawing.Color.Transparent
		Me.Label256.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label256.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label256.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label256.Location = New System.Drawing.Point(579, 190)
		Me.Label256.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label256.Name = "Label256"
		Me.Label256.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label256.Size = New System.Drawing.Size(352, 19)
		Me.Label256.TabIndex = 613
		Me.Label256.Text = "Path to Users Database: Users.mdb"
		Me.Label256.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Label256.Visible = False
		'
		'Label178
		'
		Me.Label178.AutoSize = True
		Me.Label178.BackColor = System.Drawing.Color.Transparent
		Me.Label178.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label178.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label178.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label178.Location = New System.Drawing.Point(802, 330)
		Me.Label178.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label178.Name = "Label178"
		Me.Label178.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label178.Size = New System.Drawing.Size(175, 17)
		Me.Label178.TabIndex = 611
		Me.Label178.Text = "Days before expiring SOL"
		Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cboJCMonthlyStatement
		'
		Me.cboJCMonthlyStatement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboJCMonthlyStatement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboJCMonthlyStatement.FormattingEnabled = True
		Me.cboJCMonthlyStatement.Items.AddRange(New Object() {"Statement - Style 1", "Statement - Custom Header; Style 1", "", "Statement - Style 2", "Statement - Custom Header; Style 2"})
		Me.cboJCMonthlyStatement.Location = New System.Drawing.Point(21, 212)
		Me.cboJCMonthlyStatement.Margin = New System.Windows.Forms.Padding(4)
		Me.cboJCMonthlyStatement.Name = "cboJCMonthlyStatement"
		Me.cboJCMonthlyStatement.Size = New System.Drawing.Size(424, 26)
		Me.cboJCMonthlyStatement.TabIndex = 3016
		Me.cboJCMonthlyStatement.TabStop = False
		'
		'Label403
		'
		Me.Label403.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label403.ForeColor = System.Drawing.Color.Red
		Me.Label403.Location = New System.Drawing.Point(190, 295)
		Me.Label403.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label403.Name = "Label403"
		Me.Label403.Size = New System.Drawing.Size(842, 79)
		Me.Label403.TabIndex = 3032
		Me.Label403.Text = "You Need an Internet Connection to Use This Feature!  Or You Have Logged In From a Remote Computer!"
		Me.Label403.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TabOtherScreens
		'
		Me.TabOtherScreens.BackColor = System.Drawing.Color.Transparent
		Me.TabOtherScreens.BackgroundImage = My.Resources.lgrey016
		Me.TabOtherScreens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabOtherScreens.Controls.Add(Me.pnlOtherScreens)
		Me.TabOtherScreens.Controls.Add(Me.Label145)
		Me.TabOtherScreens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabOtherScreens.Location = New System.Drawing.Point(4, 125)
		Me.TabOtherScreens.Margin = New System.Windows.Forms.Padding(4)
		Me.TabOtherScreens.Name = "TabOtherScreens"
		Me.TabOtherScreens.Size = New System.Drawing.Size(1224, 640)
		Me.TabOtherScreens.TabIndex = 20
		Me.TabOtherScreens.Text = "  Other Screens  "
		Me.TabOtherScreens.UseVisualStyleBackColor = True
		'
		'pnlOtherScreens
		'
		Me.pnlOtherScreens.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.pnlOtherScreens.Controls.Add(Me.chkActivateProcess)
		Me.pnlOtherScreens.Controls.Add(Me.chkActivatePI)
		Me.pnlOtherScreens.Controls.Add(Me.chkActivateLoanMod)
		Me.pnlOtherScreens.Controls.Add(Me.lblOtherScreens)
		Me.pnlOtherScreens.Controls.Add(Me.Label148)
		Me.pnlOtherScreens.Controls.Add(Me.Label147)
		Me.pnlOtherScreens.Controls.Add(Me.Label146)
		Me.pnlOtherScreens.Location = New System.Drawing.Point(1, 1)
		Me.pnlOtherScreens.Margin = New System.Windows.Forms.Padding(4)
		Me.pnlOtherScreens.Name = "pnlOtherScreens"
		Me.pnlOtherScreens.Size = New System.Drawing.Size(1212, 650)
		Me.pnlOtherScreens.TabIndex = 1682
		'
		'chkActivateProcess
		'
		Me.chkActivateProcess.AutoSize = True
		Me.chkActivateProcess.Enabled = False
		Me.chkActivateProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActivateProcess.Location = New System.Drawing.Point(379, 556)
		Me.chkActivateProcess.Margin = New System.Windows.Forms.Padding(4)
		Me.chkActivateProcess.Name = "chkActivateProcess"
		Me.chkActivateProcess.Size = New System.Drawing.Size(456, 24)
		Me.chkActivateProcess.TabIndex = 1616
		Me.chkActivateProcess.TabStop = False
		Me.chkActivateProcess.Text = "Activate Process Serving Screen (Feature Coming Soon)"
		Me.chkActivateProcess.UseVisualStyleBackColor = True
		'
		'chkActivatePI
		'
		Me.chkActivatePI.AutoSize = True
		Me.chkActivatePI.Enabled = False
		Me.chkActivatePI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActivatePI.Location = New System.Drawing.Point(369, 369)
		Me.chkActivatePI.Margin = New System.Windows.Forms.Padding(4)
		Me.chkActivatePI.Name = "chkActivatePI"
		Me.chkActivatePI.Size = New System.Drawing.Size(476, 24)
		Me.chkActivatePI.TabIndex = 1615
		Me.chkActivatePI.TabStop = False
		Me.chkActivatePI.Text = "Activate Private Investigator Screen (Feature Coming Soon)"
		Me.chkActivatePI.UseVisualStyleBackColor = True
		'
		'chkActivateLoanMod
		'
		Me.chkActivateLoanMod.AutoSize = True
		Me.chkActivateLoanMod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActivateLoanMod.Location = New System.Drawing.Point(450, 181)
		Me.chkActivateLoanMod.Margin = New System.Windows.Forms.Padding(4)
		Me.chkActivateLoanMod.Name = "chkActivateLoanMod"
		Me.chkActivateLoanMod.Size = New System.Drawing.Size(314, 24)
		Me.chkActivateLoanMod.TabIndex = 1614
		Me.chkActivateLoanMod.TabStop = False
		Me.chkActivateLoanMod.Text = "Activate the Loan Modification Screen"
		Me.chkActivateLoanMod.UseVisualStyleBackColor = True
		'
		'lblOtherScreens
		'
		Me.lblOtherScreens.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOtherScreens.ForeColor = System.Drawing.Color.Red
		Me.lblOtherScreens.Location = New System.Drawing.Point(4, 22)
		Me.lblOtherScreens.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblOtherScreens.Name = "lblOtherScreens"
		Me.lblOtherScreens.Size = New System.Drawing.Size(1200, 30)
		Me.lblOtherScreens.TabIndex = 1613
		Me.lblOtherScreens.Text = "Other Screens From the Main Menu"
		Me.lblOtherScreens.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label148
		'
		Me.Label148.BackColor = System.Drawing.Color.Transparent
		Me.Label148.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label148.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label148.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label148.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label148.Location = New System.Drawing.Point(212, 449)
		Me.Label148.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label148.Name = "Label148"
		Me.Label148.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label148.Size = New System.Drawing.Size(788, 99)
		Me.Label148.TabIndex = 1612
		Me.Label148.Text = resources.GetString("Label148.Text")
		Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label147
		'
		Me.Label147.BackColor = System.Drawing.Color.Transparent
		Me.Label147.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label147.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label147.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label147.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label147.Location = New System.Drawing.Point(212, 261)
		Me.Label147.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label147.Name = "Label147"
		Me.Label147.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label147.Size = New System.Drawing.Size(788, 99)
		Me.Label147.TabIndex = 1611
		Me.Label147.Text = resources.GetString("Label147.Text")
		Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label146
		'
		Me.Label146.BackColor = System.Drawing.Color.Transparent
		Me.Label146.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label146.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label146.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label146.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label146.Location = New System.Drawing.Point(212, 74)
		Me.Label146.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label146.Name = "Label146"
		Me.Label146.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label146.Size = New System.Drawing.Size(788, 99)
		Me.Label146.TabIndex = 1610
		Me.Label146.Text = resources.GetString("Label146.Text")
		Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label145
		'
		Me.Label145.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label145.ForeColor = System.Drawing.Color.Red
		Me.Label145.Location = New System.Drawing.Point(190, 295)
		Me.Label145.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label145.Name = "Label145"
		Me.Label145.Size = New System.Drawing.Size(842, 79)
		Me.Label145.TabIndex = 1681
		Me.Label145.Text = "You Need an Internet Connection to Use This Feature!  Or You Have Logged In From a Remote Computer!"
		Me.Label145.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TabPaidSearches
		'
		Me.TabPaidSearches.BackgroundImage = My.Resources.lgrey016
		Me.TabPaidSearches.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabPaidSearches.Controls.Add(Me.pnlSubPrime)
		Me.TabPaidSearches.Controls.Add(Me.Label261)
		Me.TabPaidSearches.Location = New System.Drawing.Point(4, 125)
		Me.TabPaidSearches.Margin = New System.Windows.Forms.Padding(4)
		Me.TabPaidSearches.Name = "TabPaidSearches"
		Me.TabPaidSearches.Size = New System.Drawing.Size(1224, 640)
		Me.TabPaidSearches.TabIndex = 23
		Me.TabPaidSearches.Text = "  Paid Searches  "
		Me.TabPaidSearches.UseVisualStyleBackColor = True
		'
		'pnlSubPrime
		'
		Me.pnlSubPrime.BackgroundImage = My.Resources.lgrey016
		Me.pnlSubPrime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.pnlSubPrime.Controls.Add(Me.TabControl2)
		Me.pnlSubPrime.Location = New System.Drawing.Point(1, 1)
		Me.pnlSubPrime.Margin = New System.Windows.Forms.Padding(4)
		Me.pnlSubPrime.Name = "pnlSubPrime"
		Me.pnlSubPrime.Size = New System.Drawing.Size(1212, 650)
		Me.pnlSubPrime.TabIndex = 1619
		'
		'TabControl2
		'
		Me.TabControl2.Appearance = System.Windows.Forms.TabAppearance.Buttons
		Me.TabControl2.Controls.Add(Me.TabSubprimeReports)
		Me.TabControl2.Controls.Add(Me.TabSubprimeReports2)
		Me.TabControl2.Controls.Add(Me.TabEmployment1)
		Me.TabControl2.Controls.Add(Me.TabEmployment2)
		Me.TabControl2.Controls.Add(Me.TabEmployment3)
		Me.TabControl2.Controls.Add(Me.TabEmployment4)
		Me.TabControl2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.TabControl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabControl2.Location = New System.Drawing.Point(4, 4)
		Me.TabControl2.Margin = New System.Windows.Forms.Padding(4)
		Me.TabControl2.Name = "TabControl2"
		Me.TabControl2.SelectedIndex = 0
		Me.TabControl2.Size = New System.Drawing.Size(1206, 616)
		Me.TabControl2.TabIndex = 1620
		'
		'TabSubprimeReports
		'
		Me.TabSubprimeReports.BackgroundImage = My.Resources.lgrey016
		Me.TabSubprimeReports.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabSubprimeReports.Controls.Add(Me.RichTextBox1)
		Me.TabSubprimeReports.Controls.Add(Me.Label379)
		Me.TabSubprimeReports.Controls.Add(Me.chkActivateSubPrime)
		Me.TabSubprimeReports.Controls.Add(Me.Label262)
		Me.TabSubprimeReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabSubprimeReports.Location = New System.Drawing.Point(4, 30)
		Me.TabSubprimeReports.Margin = New System.Windows.Forms.Padding(4)
		Me.TabSubprimeReports.Name = "TabSubprimeReports"
		Me.TabSubprimeReports.Padding = New System.Windows.Forms.Padding(4)
		Me.TabSubprimeReports.Size = New System.Drawing.Size(1198, 582)
		Me.TabSubprimeReports.TabIndex = 0
		Me.TabSubprimeReports.Text = "  Sub Prime Reports 1  "
		Me.TabSubprimeReports.UseVisualStyleBackColor = True
		'
		'RichTextBox1
		'
		Me.RichTextBox1.Cursor = System.Windows.Forms.Cursors.Default
		Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RichTextBox1.Location = New System.Drawing.Point(6, 124)
		Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(4)
		Me.RichTextBox1.Name = "RichTextBox1"
		Me.RichTextBox1.ReadOnly = True
		Me.RichTextBox1.Size = New System.Drawing.Size(1180, 443)
		Me.RichTextBox1.TabIndex = 1620
		Me.RichTextBox1.TabStop = False
		Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
		'
		'Label379
		'
		Me.Label379.BackColor = System.Drawing.Color.Transparent
		Me.Label379.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.Label379.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label379.ForeColor = System.Drawing.Color.Red
		Me.Label379.Location = New System.Drawing.Point(379, 14)
		Me.Label379.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label379.Name = "Label379"
		Me.Label379.Size = New System.Drawing.Size(450, 30)
		Me.Label379.TabIndex = 1619
		Me.Label379.Text = "Sub Prime Reports #1"
		Me.Label379.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkActivateSubPrime
		'
		Me.chkActivateSubPrime.AutoSize = True
		Me.chkActivateSubPrime.BackColor = System.Drawing.Color.Transparent
		Me.chkActivateSubPrime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActivateSubPrime.Location = New System.Drawing.Point(879, 18)
		Me.chkActivateSubPrime.Margin = New System.Windows.Forms.Padding(4)
		Me.chkActivateSubPrime.Name = "chkActivateSubPrime"
		Me.chkActivateSubPrime.Size = New System.Drawing.Size(241, 22)
		Me.chkActivateSubPrime.TabIndex = 1617
		Me.chkActivateSubPrime.TabStop = False
		Me.chkActivateSubPrime.Text = "Activate Sub Prime Searches #1"
		Me.chkActivateSubPrime.UseVisualStyleBackColor = False
		'
		'Label262
		'
		Me.Label262.BackColor = System.Drawing.Color.White
		Me.Label262.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label262.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label262.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label262.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label262.Location = New System.Drawing.Point(6, 51)
		Me.Label262.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label262.Name = "Label262"
		Me.Label262.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label262.Size = New System.Drawing.Size(1181, 68)
		Me.Label262.TabIndex = 1618
		Me.Label262.Text = resources.GetString("Label262.Text")
		'
		'TabSubprimeReports2
		'
		Me.TabSubprimeReports2.BackgroundImage = My.Resources.lgrey016
		Me.TabSubprimeReports2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabSubprimeReports2.Controls.Add(Me.RichTextBox6)
		Me.TabSubprimeReports2.Controls.Add(Me.Label410)
		Me.TabSubprimeReports2.Controls.Add(Me.chkActivateSubPrime2)
		Me.TabSubprimeReports2.Controls.Add(Me.Label411)
		Me.TabSubprimeReports2.Location = New System.Drawing.Point(4, 30)
		Me.TabSubprimeReports2.Name = "TabSubprimeReports2"
		Me.TabSubprimeReports2.Size = New System.Drawing.Size(1198, 582)
		Me.TabSubprimeReports2.TabIndex = 5
		Me.TabSubprimeReports2.Text = "  Sub Prime Reports 2  "
		Me.TabSubprimeReports2.UseVisualStyleBackColor = True
		'
		'RichTextBox6
		'
		Me.RichTextBox6.Cursor = System.Windows.Forms.Cursors.Default
		Me.RichTextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RichTextBox6.Location = New System.Drawing.Point(6, 124)
		Me.RichTextBox6.Margin = New System.Windows.Forms.Padding(4)
		Me.RichTextBox6.Name = "RichTextBox6"
		Me.RichTextBox6.ReadOnly = True
		Me.RichTextBox6.Size = New System.Drawing.Size(1180, 443)
		Me.RichTextBox6.TabIndex = 1632
		Me.RichTextBox6.TabStop = False
		Me.RichTextBox6.Text = ""
		'
		'Label410
		'
		Me.Label410.BackColor = System.Drawing.Color.Transparent
		Me.Label410.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label410.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label410.ForeColor = System.Drawing.Color.Red
		Me.Label410.Location = New System.Drawing.Point(379, 14)
		Me.Label410.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label410.Name = "Label410"
		Me.Label410.Size = New System.Drawing.Size(450, 30)
		Me.Label410.TabIndex = 1631
		Me.Label410.Text = "Sub Prime Reports #2"
		Me.Label410.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkActivateSubPrime2
		'
		Me.chkActivateSubPrime2.AutoSize = True
		Me.chkActivateSubPrime2.BackColor = System.Drawing.Color.Transparent
		Me.chkActivateSubPrime2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActivateSubPrime2.Location = New System.Drawing.Point(879, 18)
		Me.chkActivateSubPrime2.Margin = New System.Windows.Forms.Padding(4)
		Me.chkActivateSubPrime2.Name = "chkActivateSubPrime2"
		Me.chkActivateSubPrime2.Size = New System.Drawing.Size(241, 22)
		Me.chkActivateSubPrime2.TabIndex = 1629
		Me.chkActivateSubPrime2.TabStop = False
		Me.chkActivateSubPrime2.Text = "Activate Sub Prime Searches #2"
		Me.chkActivateSubPrime2.UseVisualStyleBackColor = False
		'
		'Label411
		'
		Me.Label411.BackColor = System.Drawing.Color.White
		Me.Label411.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label411.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label411.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label411.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label411.Location = New System.Drawing.Point(6, 51)
		Me.Label411.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label411.Name = "Label411"
		Me.Label411.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label411.Size = New System.Drawing.Size(1181, 68)
		Me.Label411.TabIndex = 1630
		Me.Label411.Text = "For Future Use"
		Me.Label411.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TabEmployment1
		'
		Me.TabEmployment1.BackgroundImage = My.Resources.lgrey016
		Me.TabEmployment1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabEmployment1.Controls.Add(Me.txtESearchCount1)
		Me.TabEmployment1.Controls.Add(Me.Label396)
		Me.TabEmployment1.Controls.Add(Me.RichTextBox2)
		Me.TabEmployment1.Controls.Add(Me.Label392)
		Me.TabEmployment1.Controls.Add(Me.chkActivateESearch1)
		Me.TabEmployment1.Controls.Add(Me.Label393)
		Me.TabEmployment1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabEmployment1.Location = New System.Drawing.Point(4, 30)
		Me.TabEmployment1.Margin = New System.Windows.Forms.Padding(4)
		Me.TabEmployment1.Name = "TabEmployment1"
		Me.TabEmployment1.Padding = New System.Windows.Forms.Padding(4)
		Me.TabEmployment1.Size = New System.Drawing.Size(1198, 582)
		Me.TabEmployment1.TabIndex = 1
		Me.TabEmployment1.Text = "  Employment Search 1  "
		Me.TabEmployment1.UseVisualStyleBackColor = True
		'
		'txtESearchCount1
		'
		Me.txtESearchCount1.BackColor = System.Drawing.SystemColors.Window
		Me.txtESearchCount1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtESearchCount1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtESearchCount1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtESearchCount1.Location = New System.Drawing.Point(6, 14)
		Me.txtESearchCount1.Margin = New System.Windows.Forms.Padding(4)
		Me.txtESearchCount1.MaxLength = 3
		Me.txtESearchCount1.Name = "txtESearchCount1"
		Me.txtESearchCount1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtESearchCount1.Size = New System.Drawing.Size(62, 26)
		Me.txtESearchCount1.TabIndex = 1626
		Me.txtESearchCount1.TabStop = False
		Me.txtESearchCount1.Text = "10"
		Me.txtESearchCount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label396
		'
		Me.Label396.AutoSize = True
		Me.Label396.BackColor = System.Drawing.Color.Transparent
		Me.Label396.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label396.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label396.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label396.Location = New System.Drawing.Point(76, 19)
		Me.Label396.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label396.Name = "Label396"
		Me.Label396.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label396.Size = New System.Drawing.Size(252, 17)
		Me.Label396.TabIndex = 1625
		Me.Label396.Text = "-  # of Debtors per search (999 for all)"
		Me.Label396.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'RichTextBox2
		'
		Me.RichTextBox2.Cursor = System.Windows.Forms.Cursors.Default
		Me.RichTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RichTextBox2.Location = New System.Drawing.Point(6, 124)
		Me.RichTextBox2.Margin = New System.Windows.Forms.Padding(4)
		Me.RichTextBox2.Name = "RichTextBox2"
		Me.RichTextBox2.ReadOnly = True
		Me.RichTextBox2.Size = New System.Drawing.Size(1180, 443)
		Me.RichTextBox2.TabIndex = 1624
		Me.RichTextBox2.TabStop = False
		Me.RichTextBox2.Text = resources.GetString("RichTextBox2.Text")
		'
		'Label392
		'
		Me.Label392.BackColor = System.Drawing.Color.Transparent
		Me.Label392.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label392.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label392.ForeColor = System.Drawing.Color.Red
		Me.Label392.Location = New System.Drawing.Point(379, 14)
		Me.Label392.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label392.Name = "Label392"
		Me.Label392.Size = New System.Drawing.Size(450, 30)
		Me.Label392.TabIndex = 1623
		Me.Label392.Text = "Verified Employment Search #1"
		Me.Label392.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkActivateESearch1
		'
		Me.chkActivateESearch1.AutoSize = True
		Me.chkActivateESearch1.BackColor = System.Drawing.Color.Transparent
		Me.chkActivateESearch1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActivateESearch1.Location = New System.Drawing.Point(879, 18)
		Me.chkActivateESearch1.Margin = New System.Windows.Forms.Padding(4)
		Me.chkActivateESearch1.Name = "chkActivateESearch1"
		Me.chkActivateESearch1.Size = New System.Drawing.Size(239, 22)
		Me.chkActivateESearch1.TabIndex = 1621
		Me.chkActivateESearch1.TabStop = False
		Me.chkActivateESearch1.Text = "Activate Employment Search #1"
		Me.chkActivateESearch1.UseVisualStyleBackColor = False
		'
		'Label393
		'
		Me.Label393.BackColor = System.Drawing.Color.White
		Me.Label393.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label393.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label393.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label393.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label393.Location = New System.Drawing.Point(6, 51)
		Me.Label393.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label393.Name = "Label393"
		Me.Label393.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label393.Size = New System.Drawing.Size(1181, 68)
		Me.Label393.TabIndex = 1622
		Me.Label393.Text = resources.GetString("Label393.Text")
		'
		'TabEmployment2
		'
		Me.TabEmployment2.BackgroundImage = My.Resources.lgrey016
		Me.TabEmployment2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabEmployment2.Controls.Add(Me.txtESearchCount2)
		Me.TabEmployment2.Controls.Add(Me.Label397)
		Me.TabEmployment2.Controls.Add(Me.RichTextBox3)
		Me.TabEmployment2.Controls.Add(Me.Label394)
		Me.TabEmployment2.Controls.Add(Me.chkActivateESearch2)
		Me.TabEmployment2.Controls.Add(Me.Label395)
		Me.TabEmployment2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabEmployment2.Location = New System.Drawing.Point(4, 30)
		Me.TabEmployment2.Margin = New System.Windows.Forms.Padding(4)
		Me.TabEmployment2.Name = "TabEmployment2"
		Me.TabEmployment2.Size = New System.Drawing.Size(1198, 582)
		Me.TabEmployment2.TabIndex = 2
		Me.TabEmployment2.Text = "  Employment Search 2  "
		Me.TabEmployment2.UseVisualStyleBackColor = True
		'
		'txtESearchCount2
		'
		Me.txtESearchCount2.BackColor = System.Drawing.SystemColors.Window
		Me.txtESearchCount2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtESearchCount2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtESearchCount2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtESearchCount2.Location = New System.Drawing.Point(6, 14)
		Me.txtESearchCount2.Margin = New System.Windows.Forms.Padding(4)
		Me.txtESearchCount2.MaxLength = 3
		Me.txtESearchCount2.Name = "txtESearchCount2"
		Me.txtESearchCount2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtESearchCount2.Size = New System.Drawing.Size(62, 26)
		Me.txtESearchCount2.TabIndex = 1628
		Me.txtESearchCount2.TabStop = False
		Me.txtESearchCount2.Text = "10"
		Me.txtESearchCount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label397
		'
		Me.Label397.AutoSize = True
		Me.Label397.BackColor = System.Drawing.Color.Transparent
		Me.Label397.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label397.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label397.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label397.Location = New System.Drawing.Point(76, 19)
		Me.Label397.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label397.Name = "Label397"
		Me.Label397.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label397.Size = New System.Drawing.Size(252, 17)
		Me.Label397.TabIndex = 1627
		Me.Label397.Text = "-  # of Debtors per search (999 for all)"
		Me.Label397.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'RichTextBox3
		'
		Me.RichTextBox3.Cursor = System.Windows.Forms.Cursors.Default
		Me.RichTextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RichTextBox3.Location = New System.Drawing.Point(6, 124)
		Me.RichTextBox3.Margin = New System.Windows.Forms.Padding(4)
		Me.RichTextBox3.Name = "RichTextBox3"
		Me.RichTextBox3.ReadOnly = True
		Me.RichTextBox3.Size = New System.Drawing.Size(1180, 443)
		Me.RichTextBox3.TabIndex = 1624
		Me.RichTextBox3.TabStop = False
		Me.RichTextBox3.Text = resources.GetString("RichTextBox3.Text")
		'
		'Label394
		'
		Me.Label394.BackColor = System.Drawing.Color.Transparent
		Me.Label394.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label394.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label394.ForeColor = System.Drawing.Color.Red
		Me.Label394.Location = New System.Drawing.Point(379, 14)
		Me.Label394.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label394.Name = "Label394"
		Me.Label394.Size = New System.Drawing.Size(450, 30)
		Me.Label394.TabIndex = 1623
		Me.Label394.Text = "Verified Employment Search #2"
		Me.Label394.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkActivateESearch2
		'
		Me.chkActivateESearch2.AutoSize = True
		Me.chkActivateESearch2.BackColor = System.Drawing.Color.Transparent
		Me.chkActivateESearch2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActivateESearch2.Location = New System.Drawing.Point(879, 18)
		Me.chkActivateESearch2.Margin = New System.Windows.Forms.Padding(4)
		Me.chkActivateESearch2.Name = "chkActivateESearch2"
		Me.chkActivateESearch2.Size = New System.Drawing.Size(239, 22)
		Me.chkActivateESearch2.TabIndex = 1621
		Me.chkActivateESearch2.TabStop = False
		Me.chkActivateESearch2.Text = "Activate Employment Search #2"
		Me.chkActivateESearch2.UseVisualStyleBackColor = False
		'
		'Label395
		'
		Me.Label395.BackColor = System.Drawing.Color.White
		Me.Label395.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label395.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label395.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label395.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label395.Location = New System.Drawing.Point(6, 51)
		Me.Label395.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label395.Name = "Label395"
		Me.Label395.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label395.Size = New System.Drawing.Size(1181, 68)
		Me.Label395.TabIndex = 1622
		Me.Label395.Text = resources.GetString("Label395.Text")
		'
		'TabEmployment3
		'
		Me.TabEmployment3.BackgroundImage = My.Resources.lgrey016
		Me.TabEmployment3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabEmployment3.Controls.Add(Me.txtESearchCount3)
		Me.TabEmployment3.Controls.Add(Me.Label176)
		Me.TabEmployment3.Controls.Add(Me.RichTextBox4)
		Me.TabEmployment3.Controls.Add(Me.Label398)
		Me.TabEmployment3.Controls.Add(Me.chkActivateESearch3)
		Me.TabEmployment3.Controls.Add(Me.Label405)
		Me.TabEmployment3.Location = New System.Drawing.Point(4, 30)
		Me.TabEmployment3.Name = "TabEmployment3"
		Me.TabEmployment3.Size = New System.Drawing.Size(1198, 582)
		Me.TabEmployment3.TabIndex = 3
		Me.TabEmployment3.Text = "  Employment Search 3  "
		Me.TabEmployment3.UseVisualStyleBackColor = True
		'
		'txtESearchCount3
		'
		Me.txtESearchCount3.BackColor = System.Drawing.SystemColors.Window
		Me.txtESearchCount3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtESearchCount3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtESearchCount3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtESearchCount3.Location = New System.Drawing.Point(6, 14)
		Me.txtESearchCount3.Margin = New System.Windows.Forms.Padding(4)
		Me.txtESearchCount3.MaxLength = 3
		Me.txtESearchCount3.Name = "txtESearchCount3"
		Me.txtESearchCount3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtESearchCount3.Size = New System.Drawing.Size(62, 26)
		Me.txtESearchCount3.TabIndex = 1634
		Me.txtESearchCount3.TabStop = False
		Me.txtESearchCount3.Text = "10"
		Me.txtESearchCount3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label176
		'
		Me.Label176.AutoSize = True
		Me.Label176.BackColor = System.Drawing.Color.Transparent
		Me.Label176.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label176.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label176.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label176.Location = New System.Drawing.Point(76, 19)
		Me.Label176.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label176.Name = "Label176"
		Me.Label176.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label176.Size = New System.Drawing.Size(252, 17)
		Me.Label176.TabIndex = 1633
		Me.Label176.Text = "-  # of Debtors per search (999 for all)"
		Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'RichTextBox4
		'
		Me.RichTextBox4.Cursor = System.Windows.Forms.Cursors.Default
		Me.RichTextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RichTextBox4.Location = New System.Drawing.Point(6, 124)
		Me.RichTextBox4.Margin = New System.Windows.Forms.Padding(4)
		Me.RichTextBox4.Name = "RichTextBox4"
		Me.RichTextBox4.ReadOnly = True
		Me.RichTextBox4.Size = New System.Drawing.Size(1180, 443)
		Me.RichTextBox4.TabIndex = 1632
		Me.RichTextBox4.TabStop = False
		Me.RichTextBox4.Text = ""
		'
		'Label398
		'
		Me.Label398.BackColor = System.Drawing.Color.Transparent
		Me.Label398.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label398.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label398.ForeColor = System.Drawing.Color.Red
		Me.Label398.Location = New System.Drawing.Point(379, 14)
		Me.Label398.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label398.Name = "Label398"
		Me.Label398.Size = New System.Drawing.Size(450, 30)
		Me.Label398.TabIndex = 1631
		Me.Label398.Text = "Employment Search #3"
		Me.Label398.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'chkActivateESearch3
		'
		Me.chkActivateESearch3.AutoSize = True
		Me.chkActivateESearch3.BackColor = System.Drawing.Color.Transparent
		Me.chkActivateESearch3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkActivateESearch3.Location = New System.Drawing.Point(879, 18)
		Me.chkActivateESearch3.Margin = New System.Windows.Forms.Padding(4)
		Me.chkActivateESearch3.Name = "chkActivateESearch3"
		Me.chkActivateESearch3.Size = New System.Drawing.Size(239, 22)
		Me.chkActivateESearch3.TabIndex = 1629
		Me.chkActivateESearch3.TabStop = False
		Me.chkActivateESearch3.Text = "Activate Employment Search #3"
		Me.chkActivateESearch3.UseVisualStyleBackColor = False
		'
		'Label405
		'
		Me.Label405.BackColor = System.Drawing.Color.White
		Me.Label405.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label405.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label405.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label405.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label405.Location = New System.Drawing.Point(6, 51)
		Me.Label405.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label405.Name = "Label405"
		Me.Label405.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label405.Size = New System.Drawing.Size(1181, 68)
		Me.Label405.TabIndex = 1630
		Me.Label405.Text = "For Future Use"
		Me.Label405.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TabEmployment4
		'
		Me.TabEmployment4.BackgroundImage = My.Resources.lgrey016
		Me.TabEmployment4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabEmployment4.Controls.Add(Me.txtESearchCount4)
		Me.TabEmployment4.Controls.Add(Me.Label406)
		Me.TabEmployment4.Controls.Add(Me.RichTextBox5)
		Me.TabEmployment4.Controls.Add(Me.Label407)
		Me.TabEmployment4.Controls.Add(Me.chkActivateESearch4)
		Me.TabEmployment4.Controls.Add(Me.Label408)
		Me.TabEmployment4.Location = New System.Drawing.Point(4, 30)
		Me.TabEmployment4.Name = "TabEmployment4"
		Me.TabEmployment4.Size = New System.Drawing.Size(1198, 582)
		Me.TabEmployment4.TabIndex = 4
		Me.TabEmployment4.Text = "  Employment Search 4  "
		Me.TabEmployment4.UseVisualStyleBackColor = True
	End Sub
#End Region 
End Class
