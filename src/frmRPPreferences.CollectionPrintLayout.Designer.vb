Partial Class frmRPPreferences
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart3()
		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.
		'Do not modify it using the code editor.
		'UPGRADE_WARNING: (2080) VB.Label property Label165.TextAlign was changed from  to MiddleRight.
		Label165.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.txtPassword.AcceptsReturn = True
		Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
		Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPassword.Location = New System.Drawing.Point(140, 541)
		Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
		Me.txtPassword.MaxLength = 30
		Me.txtPassword.Name = "txtPassword"
		Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPassword.Size = New System.Drawing.Size(396, 26)
		Me.txtPassword.TabIndex = 11
		Me.Label164.BackColor = System.Drawing.Color.Transparent
		Me.Label164.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label164.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label164.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label164.Location = New System.Drawing.Point(14, 368)
		Me.Label164.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label164.Name = "Label164"
		Me.Label164.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label164.Size = New System.Drawing.Size(121, 19)
		Me.Label164.TabIndex = 369
		Me.Label164.Text = "Web Site:"
		'UPGRADE_WARNING: (2080) VB.Label property Label164.TextAlign was changed from  to MiddleRight.
		Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.txtCompanyWebSite.AcceptsReturn = True
		Me.txtCompanyWebSite.BackColor = System.Drawing.SystemColors.Window
		Me.txtCompanyWebSite.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCompanyWebSite.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCompanyWebSite.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCompanyWebSite.Location = New System.Drawing.Point(140, 365)
		Me.txtCompanyWebSite.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCompanyWebSite.MaxLength = 40
		Me.txtCompanyWebSite.Name = "txtCompanyWebSite"
		Me.txtCompanyWebSite.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCompanyWebSite.Size = New System.Drawing.Size(462, 26)
		Me.txtCompanyWebSite.TabIndex = 8
		Me.Label174.AutoSize = True
		Me.Label174.BackColor = System.Drawing.Color.Transparent
		Me.Label174.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label174.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label174.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label174.Location = New System.Drawing.Point(34, 508)
		Me.Label174.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label174.Name = "Label174"
		Me.Label174.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label174.Size = New System.Drawing.Size(545, 17)
		Me.Label174.TabIndex = 516
		Me.Label174.Text = "This Password is used to get into the Preferences, Stats, and some other screens."
		'UPGRADE_WARNING: (2080) VB.Label property Label174.TextAlign was changed from  to MiddleRight.
		Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.TabCollectionLetters.BackColor = System.Drawing.Color.Transparent
		Me.TabCollectionLetters.BackgroundImage = Global.GalteVan.My.Resources.Resources.lgrey016
		Me.TabCollectionLetters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC13)
		Me.TabCollectionLetters.Controls.Add(Me.Label326)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC13)
		Me.TabCollectionLetters.Controls.Add(Me.cboC13)
		Me.TabCollectionLetters.Controls.Add(Me.linkLetter2)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC2)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC3)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC4)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC5)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC6)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC7)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC8)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC9)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC10)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC11)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC12)
		Me.TabCollectionLetters.Controls.Add(Me.LinkCboC1)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC1)
		Me.TabCollectionLetters.Controls.Add(Me.Label8)
		Me.TabCollectionLetters.Controls.Add(Me.Label129)
		Me.TabCollectionLetters.Controls.Add(Me.Panel13)
		Me.TabCollectionLetters.Controls.Add(Me.Panel14)
		Me.TabCollectionLetters.Controls.Add(Me.Panel15)
		Me.TabCollectionLetters.Controls.Add(Me.Panel16)
		Me.TabCollectionLetters.Controls.Add(Me.Panel17)
		Me.TabCollectionLetters.Controls.Add(Me.Panel18)
		Me.TabCollectionLetters.Controls.Add(Me.Panel19)
		Me.TabCollectionLetters.Controls.Add(Me.Panel20)
		Me.TabCollectionLetters.Controls.Add(Me.Panel21)
		Me.TabCollectionLetters.Controls.Add(Me.Panel22)
		Me.TabCollectionLetters.Controls.Add(Me.Panel23)
		Me.TabCollectionLetters.Controls.Add(Me.Label208)
		Me.TabCollectionLetters.Controls.Add(Me.Label209)
		Me.TabCollectionLetters.Controls.Add(Me.Label210)
		Me.TabCollectionLetters.Controls.Add(Me.Panel24)
		Me.TabCollectionLetters.Controls.Add(Me.Label211)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC12)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC11)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC10)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC9)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC8)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC7)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC6)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC5)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC4)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC3)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC2)
		Me.TabCollectionLetters.Controls.Add(Me.txtCopiesC1)
		Me.TabCollectionLetters.Controls.Add(Me.Label108)
		Me.TabCollectionLetters.Controls.Add(Me.lblStatementC)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathJ2)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathJ4)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathJ6)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathJ8)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathJ10)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathJ12)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC2)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC3)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC5)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC6)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC7)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC8)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC10)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC9)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC12)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC11)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC5)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC6)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC7)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC8)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC9)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC10)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC11)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC12)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC3)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC4)
		Me.TabCollectionLetters.Controls.Add(Me.txtDaysC2)
		Me.TabCollectionLetters.Controls.Add(Me.Label105)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC3)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC4)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC5)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC6)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC7)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC8)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC9)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC10)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC11)
		Me.TabCollectionLetters.Controls.Add(Me.chkActivateC2)
		Me.TabCollectionLetters.Controls.Add(Me.lblDemandC)
		Me.TabCollectionLetters.Controls.Add(Me.Label101)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC11)
		Me.TabCollectionLetters.Controls.Add(Me.Label100)
		Me.TabCollectionLetters.Controls.Add(Me.Label99)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC2)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC3)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC4)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC5)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC6)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC7)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC8)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC9)
		Me.TabCollectionLetters.Controls.Add(Me.txtNameC10)
		Me.TabCollectionLetters.Controls.Add(Me.Line4)
		Me.TabCollectionLetters.Controls.Add(Me.Line3)
		Me.TabCollectionLetters.Controls.Add(Me.Line2)
		Me.TabCollectionLetters.Controls.Add(Me.Line1)
		Me.TabCollectionLetters.Controls.Add(Me.Label46)
		Me.TabCollectionLetters.Controls.Add(Me.Label45)
		Me.TabCollectionLetters.Controls.Add(Me.Label44)
		Me.TabCollectionLetters.Controls.Add(Me.Label43)
		Me.TabCollectionLetters.Controls.Add(Me.Label41)
		Me.TabCollectionLetters.Controls.Add(Me.Label40)
		Me.TabCollectionLetters.Controls.Add(Me.Label39)
		Me.TabCollectionLetters.Controls.Add(Me.Label38)
		Me.TabCollectionLetters.Controls.Add(Me.Label37)
		Me.TabCollectionLetters.Controls.Add(Me.Label35)
		Me.TabCollectionLetters.Controls.Add(Me.Label42)
		Me.TabCollectionLetters.Controls.Add(Me.txtPathC4)
		Me.TabCollectionLetters.Controls.Add(Me.cboC1)
		Me.TabCollectionLetters.Controls.Add(Me.cboC2)
		Me.TabCollectionLetters.Controls.Add(Me.cboC3)
		Me.TabCollectionLetters.Controls.Add(Me.cboC4)
		Me.TabCollectionLetters.Controls.Add(Me.cboC5)
		Me.TabCollectionLetters.Controls.Add(Me.cboC6)
		Me.TabCollectionLetters.Controls.Add(Me.cboC7)
		Me.TabCollectionLetters.Controls.Add(Me.cboC8)
		Me.TabCollectionLetters.Controls.Add(Me.cboC9)
		Me.TabCollectionLetters.Controls.Add(Me.cboC10)
		Me.TabCollectionLetters.Controls.Add(Me.cboC11)
		Me.TabCollectionLetters.Controls.Add(Me.cboC12)
		Me.TabCollectionLetters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabCollectionLetters.Location = New System.Drawing.Point(4, 125)
		Me.TabCollectionLetters.Margin = New System.Windows.Forms.Padding(4)
		Me.TabCollectionLetters.Name = "TabCollectionLetters"
		Me.TabCollectionLetters.Size = New System.Drawing.Size(1224, 640)
		Me.TabCollectionLetters.TabIndex = 2
		Me.TabCollectionLetters.Text = "  Collection Letters  "
		Me.TabCollectionLetters.UseVisualStyleBackColor = True
		Me.txtPathC13.AcceptsReturn = True
		Me.txtPathC13.BackColor = System.Drawing.SystemColors.Window
		Me.txtPathC13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPathC13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPathC13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPathC13.Location = New System.Drawing.Point(424, 4)
		Me.txtPathC13.Margin = New System.Windows.Forms.Padding(4)
		Me.txtPathC13.MaxLength = 0
		Me.txtPathC13.Name = "txtPathC13"
		Me.txtPathC13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPathC13.Size = New System.Drawing.Size(62, 26)
		Me.txtPathC13.TabIndex = 3070
		Me.txtPathC13.Visible = False
		Me.Label326.BackColor = System.Drawing.Color.Transparent
		Me.Label326.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label326.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label326.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label326.Location = New System.Drawing.Point(428, 535)
		Me.Label326.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label326.Name = "Label326"
		Me.Label326.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label326.Size = New System.Drawing.Size(296, 21)
		Me.Label326.TabIndex = 3069
		Me.Label326.Text = "Voluntary Payroll Deduction Form:"
		'UPGRADE_WARNING: (2080) VB.Label property Label326.TextAlign was changed from  to MiddleRight.
		Me.Label326.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.LinkCboC13.AutoSize = True
		Me.LinkCboC13.Location = New System.Drawing.Point(1160, 538)
		Me.LinkCboC13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC13.Name = "LinkCboC13"
		Me.LinkCboC13.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC13.TabIndex = 3068
		Me.LinkCboC13.TabStop = True
		Me.LinkCboC13.Text = "View"
		Me.cboC13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboC13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboC13.FormattingEnabled = True
		Me.cboC13.Items.AddRange(New Object(){"Payroll Deduction - Style 1", "Payroll Deduction - Custom Header; Style 1", "", "Payroll Deduction - Style 2", "Payroll Deduction - Custom Header; Style 2"})
		Me.cboC13.Location = New System.Drawing.Point(731, 531)
		Me.cboC13.Margin = New System.Windows.Forms.Padding(4)
		Me.cboC13.Name = "cboC13"
		Me.cboC13.Size = New System.Drawing.Size(424, 26)
		Me.cboC13.TabIndex = 3067
		Me.cboC13.TabStop = False
		Me.linkLetter2.AutoSize = True
		Me.linkLetter2.Location = New System.Drawing.Point(812, 80)
		Me.linkLetter2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.linkLetter2.Name = "linkLetter2"
		Me.linkLetter2.Size = New System.Drawing.Size(342, 17)
		Me.linkLetter2.TabIndex = 3066
		Me.linkLetter2.TabStop = True
		Me.linkLetter2.Text = "Instructions for Custom Letter Heads / Signature Line"
		Me.LinkCboC2.AutoSize = True
		Me.LinkCboC2.Location = New System.Drawing.Point(1160, 180)
		Me.LinkCboC2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC2.Name = "LinkCboC2"
		Me.LinkCboC2.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC2.TabIndex = 3040
		Me.LinkCboC2.TabStop = True
		Me.LinkCboC2.Text = "View"
		Me.LinkCboC3.AutoSize = True
		Me.LinkCboC3.Location = New System.Drawing.Point(1160, 212)
		Me.LinkCboC3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC3.Name = "LinkCboC3"
		Me.LinkCboC3.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC3.TabIndex = 3039
		Me.LinkCboC3.TabStop = True
		Me.LinkCboC3.Text = "View"
		Me.LinkCboC4.AutoSize = True
		Me.LinkCboC4.Location = New System.Drawing.Point(1160, 245)
		Me.LinkCboC4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC4.Name = "LinkCboC4"
		Me.LinkCboC4.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC4.TabIndex = 3038
		Me.LinkCboC4.TabStop = True
		Me.LinkCboC4.Text = "View"
		Me.LinkCboC5.AutoSize = True
		Me.LinkCboC5.Location = New System.Drawing.Point(1160, 278)
		Me.LinkCboC5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC5.Name = "LinkCboC5"
		Me.LinkCboC5.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC5.TabIndex = 3037
		Me.LinkCboC5.TabStop = True
		Me.LinkCboC5.Text = "View"
		Me.LinkCboC6.AutoSize = True
		Me.LinkCboC6.Location = New System.Drawing.Point(1160, 310)
		Me.LinkCboC6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC6.Name = "LinkCboC6"
		Me.LinkCboC6.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC6.TabIndex = 3036
		Me.LinkCboC6.TabStop = True
		Me.LinkCboC6.Text = "View"
		Me.LinkCboC7.AutoSize = True
		Me.LinkCboC7.Location = New System.Drawing.Point(1160, 342)
		Me.LinkCboC7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC7.Name = "LinkCboC7"
		Me.LinkCboC7.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC7.TabIndex = 3035
		Me.LinkCboC7.TabStop = True
		Me.LinkCboC7.Text = "View"
		Me.LinkCboC8.AutoSize = True
		Me.LinkCboC8.Location = New System.Drawing.Point(1160, 375)
		Me.LinkCboC8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC8.Name = "LinkCboC8"
		Me.LinkCboC8.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC8.TabIndex = 3034
		Me.LinkCboC8.TabStop = True
		Me.LinkCboC8.Text = "View"
		Me.LinkCboC9.AutoSize = True
		Me.LinkCboC9.Location = New System.Drawing.Point(1160, 408)
		Me.LinkCboC9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC9.Name = "LinkCboC9"
		Me.LinkCboC9.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC9.TabIndex = 3033
		Me.LinkCboC9.TabStop = True
		Me.LinkCboC9.Text = "View"
		Me.LinkCboC10.AutoSize = True
		Me.LinkCboC10.Location = New System.Drawing.Point(1160, 440)
		Me.LinkCboC10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC10.Name = "LinkCboC10"
		Me.LinkCboC10.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC10.TabIndex = 3032
		Me.LinkCboC10.TabStop = True
		Me.LinkCboC10.Text = "View"
		Me.LinkCboC11.AutoSize = True
		Me.LinkCboC11.Location = New System.Drawing.Point(1160, 472)
		Me.LinkCboC11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC11.Name = "LinkCboC11"
		Me.LinkCboC11.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC11.TabIndex = 3031
		Me.LinkCboC11.TabStop = True
		Me.LinkCboC11.Text = "View"
		Me.LinkCboC12.AutoSize = True
		Me.LinkCboC12.Location = New System.Drawing.Point(1160, 505)
		Me.LinkCboC12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC12.Name = "LinkCboC12"
		Me.LinkCboC12.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC12.TabIndex = 3030
		Me.LinkCboC12.TabStop = True
		Me.LinkCboC12.Text = "View"
		Me.LinkCboC1.AutoSize = True
		Me.LinkCboC1.Location = New System.Drawing.Point(1160, 148)
		Me.LinkCboC1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LinkCboC1.Name = "LinkCboC1"
		Me.LinkCboC1.Size = New System.Drawing.Size(37, 17)
		Me.LinkCboC1.TabIndex = 3026
		Me.LinkCboC1.TabStop = True
		Me.LinkCboC1.Text = "View"
		Me.txtPathC1.AcceptsReturn = True
		Me.txtPathC1.BackColor = System.Drawing.SystemColors.Window
		Me.txtPathC1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPathC1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPathC1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPathC1.Location = New System.Drawing.Point(4, 4)
		Me.txtPathC1.Margin = New System.Windows.Forms.Padding(4)
		Me.txtPathC1.MaxLength = 0
		Me.txtPathC1.Name = "txtPathC1"
		Me.txtPathC1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPathC1.Size = New System.Drawing.Size(62, 26)
		Me.txtPathC1.TabIndex = 485
		Me.txtPathC1.Visible = False
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(4, 28)
		Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(1206, 42)
		Me.Label8.TabIndex = 388
		Me.Label8.Text = "Names of Collection Letters"
		'UPGRADE_WARNING: (2080) VB.Label property Label8.TextAlign was changed from  to MiddleCenter.
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label129.Location = New System.Drawing.Point(731, 106)
		Me.Label129.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label129.Name = "Label129"
		Me.Label129.Size = New System.Drawing.Size(425, 25)
		Me.Label129.TabIndex = 3013
		Me.Label129.Text = "Select Letter From Pulldown"
		Me.Label129.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel13.Controls.Add(Me.chkOtherC10)
		Me.Panel13.Controls.Add(Me.chkPerfC10)
		Me.Panel13.Controls.Add(Me.rdoRegC10)
		Me.Panel13.Location = New System.Drawing.Point(528, 434)
		Me.Panel13.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel13.Name = "Panel13"
		Me.Panel13.Size = New System.Drawing.Size(190, 26)
		Me.Panel13.TabIndex = 1255
		Me.chkOtherC10.AutoSize = True
		Me.chkOtherC10.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC10.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC10.Name = "chkOtherC10"
		Me.chkOtherC10.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC10.TabIndex = 588
		Me.chkOtherC10.UseVisualStyleBackColor = True
		Me.chkPerfC10.AutoSize = True
		Me.chkPerfC10.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC10.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC10.Name = "chkPerfC10"
		Me.chkPerfC10.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC10.TabIndex = 587
		Me.chkPerfC10.UseVisualStyleBackColor = True
		Me.rdoRegC10.AutoSize = True
		Me.rdoRegC10.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC10.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC10.Name = "rdoRegC10"
		Me.rdoRegC10.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC10.TabIndex = 0
		Me.rdoRegC10.UseVisualStyleBackColor = True
		Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel14.Controls.Add(Me.chkOtherC9)
		Me.Panel14.Controls.Add(Me.chkPerfC9)
		Me.Panel14.Controls.Add(Me.rdoRegC9)
		Me.Panel14.Location = New System.Drawing.Point(528, 401)
		Me.Panel14.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel14.Name = "Panel14"
		Me.Panel14.Size = New System.Drawing.Size(190, 26)
		Me.Panel14.TabIndex = 1254
		Me.chkOtherC9.AutoSize = True
		Me.chkOtherC9.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC9.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC9.Name = "chkOtherC9"
		Me.chkOtherC9.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC9.TabIndex = 588
		Me.chkOtherC9.UseVisualStyleBackColor = True
		Me.chkPerfC9.AutoSize = True
		Me.chkPerfC9.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC9.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC9.Name = "chkPerfC9"
		Me.chkPerfC9.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC9.TabIndex = 587
		Me.chkPerfC9.UseVisualStyleBackColor = True
		Me.rdoRegC9.AutoSize = True
		Me.rdoRegC9.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC9.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC9.Name = "rdoRegC9"
		Me.rdoRegC9.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC9.TabIndex = 0
		Me.rdoRegC9.UseVisualStyleBackColor = True
		Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel15.Controls.Add(Me.chkOtherC8)
		Me.Panel15.Controls.Add(Me.chkPerfC8)
		Me.Panel15.Controls.Add(Me.rdoRegC8)
		Me.Panel15.Location = New System.Drawing.Point(528, 369)
		Me.Panel15.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel15.Name = "Panel15"
		Me.Panel15.Size = New System.Drawing.Size(190, 26)
		Me.Panel15.TabIndex = 1253
		Me.chkOtherC8.AutoSize = True
		Me.chkOtherC8.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC8.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC8.Name = "chkOtherC8"
		Me.chkOtherC8.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC8.TabIndex = 588
		Me.chkOtherC8.UseVisualStyleBackColor = True
		Me.chkPerfC8.AutoSize = True
		Me.chkPerfC8.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC8.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC8.Name = "chkPerfC8"
		Me.chkPerfC8.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC8.TabIndex = 587
		Me.chkPerfC8.UseVisualStyleBackColor = True
		Me.rdoRegC8.AutoSize = True
		Me.rdoRegC8.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC8.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC8.Name = "rdoRegC8"
		Me.rdoRegC8.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC8.TabIndex = 0
		Me.rdoRegC8.UseVisualStyleBackColor = True
		Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel16.Controls.Add(Me.chkOtherC7)
		Me.Panel16.Controls.Add(Me.chkPerfC7)
		Me.Panel16.Controls.Add(Me.rdoRegC7)
		Me.Panel16.Location = New System.Drawing.Point(528, 336)
		Me.Panel16.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel16.Name = "Panel16"
		Me.Panel16.Size = New System.Drawing.Size(190, 26)
		Me.Panel16.TabIndex = 1252
		Me.chkOtherC7.AutoSize = True
		Me.chkOtherC7.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC7.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC7.Name = "chkOtherC7"
		Me.chkOtherC7.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC7.TabIndex = 588
		Me.chkOtherC7.UseVisualStyleBackColor = True
		Me.chkPerfC7.AutoSize = True
		Me.chkPerfC7.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC7.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC7.Name = "chkPerfC7"
		Me.chkPerfC7.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC7.TabIndex = 587
		Me.chkPerfC7.UseVisualStyleBackColor = True
		Me.rdoRegC7.AutoSize = True
		Me.rdoRegC7.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC7.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC7.Name = "rdoRegC7"
		Me.rdoRegC7.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC7.TabIndex = 0
		Me.rdoRegC7.UseVisualStyleBackColor = True
		Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel17.Controls.Add(Me.chkOtherC6)
		Me.Panel17.Controls.Add(Me.chkPerfC6)
		Me.Panel17.Controls.Add(Me.rdoRegC6)
		Me.Panel17.Location = New System.Drawing.Point(528, 304)
		Me.Panel17.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel17.Name = "Panel17"
		Me.Panel17.Size = New System.Drawing.Size(190, 26)
		Me.Panel17.TabIndex = 1251
		Me.chkOtherC6.AutoSize = True
		Me.chkOtherC6.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC6.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC6.Name = "chkOtherC6"
		Me.chkOtherC6.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC6.TabIndex = 588
		Me.chkOtherC6.UseVisualStyleBackColor = True
		Me.chkPerfC6.AutoSize = True
		Me.chkPerfC6.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC6.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC6.Name = "chkPerfC6"
		Me.chkPerfC6.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC6.TabIndex = 587
		Me.chkPerfC6.UseVisualStyleBackColor = True
		Me.rdoRegC6.AutoSize = True
		Me.rdoRegC6.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC6.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC6.Name = "rdoRegC6"
		Me.rdoRegC6.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC6.TabIndex = 0
		Me.rdoRegC6.UseVisualStyleBackColor = True
		Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel18.Controls.Add(Me.chkOtherC11)
		Me.Panel18.Controls.Add(Me.chkPerfC11)
		Me.Panel18.Controls.Add(Me.rdoRegC11)
		Me.Panel18.Location = New System.Drawing.Point(528, 466)
		Me.Panel18.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel18.Name = "Panel18"
		Me.Panel18.Size = New System.Drawing.Size(190, 26)
		Me.Panel18.TabIndex = 1250
		Me.chkOtherC11.AutoSize = True
		Me.chkOtherC11.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC11.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC11.Name = "chkOtherC11"
		Me.chkOtherC11.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC11.TabIndex = 588
		Me.chkOtherC11.UseVisualStyleBackColor = True
		Me.chkPerfC11.AutoSize = True
		Me.chkPerfC11.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC11.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC11.Name = "chkPerfC11"
		Me.chkPerfC11.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC11.TabIndex = 587
		Me.chkPerfC11.UseVisualStyleBackColor = True
		Me.rdoRegC11.AutoSize = True
		Me.rdoRegC11.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC11.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC11.Name = "rdoRegC11"
		Me.rdoRegC11.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC11.TabIndex = 0
		Me.rdoRegC11.UseVisualStyleBackColor = True
		Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel19.Controls.Add(Me.chkOtherC12)
		Me.Panel19.Controls.Add(Me.chkPerfC12)
		Me.Panel19.Controls.Add(Me.rdoRegC12)
		Me.Panel19.Location = New System.Drawing.Point(528, 499)
		Me.Panel19.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel19.Name = "Panel19"
		Me.Panel19.Size = New System.Drawing.Size(190, 26)
		Me.Panel19.TabIndex = 1249
		Me.chkOtherC12.AutoSize = True
		Me.chkOtherC12.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC12.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC12.Name = "chkOtherC12"
		Me.chkOtherC12.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC12.TabIndex = 588
		Me.chkOtherC12.UseVisualStyleBackColor = True
		Me.chkPerfC12.AutoSize = True
		Me.chkPerfC12.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC12.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC12.Name = "chkPerfC12"
		Me.chkPerfC12.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC12.TabIndex = 587
		Me.chkPerfC12.UseVisualStyleBackColor = True
		Me.rdoRegC12.AutoSize = True
		Me.rdoRegC12.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC12.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC12.Name = "rdoRegC12"
		Me.rdoRegC12.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC12.TabIndex = 0
		Me.rdoRegC12.UseVisualStyleBackColor = True
		Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel20.Controls.Add(Me.chkOtherC5)
		Me.Panel20.Controls.Add(Me.chkPerfC5)
		Me.Panel20.Controls.Add(Me.rdoRegC5)
		Me.Panel20.Location = New System.Drawing.Point(528, 271)
		Me.Panel20.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel20.Name = "Panel20"
		Me.Panel20.Size = New System.Drawing.Size(190, 26)
		Me.Panel20.TabIndex = 1248
		Me.chkOtherC5.AutoSize = True
		Me.chkOtherC5.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC5.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC5.Name = "chkOtherC5"
		Me.chkOtherC5.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC5.TabIndex = 588
		Me.chkOtherC5.UseVisualStyleBackColor = True
		Me.chkPerfC5.AutoSize = True
		Me.chkPerfC5.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC5.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC5.Name = "chkPerfC5"
		Me.chkPerfC5.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC5.TabIndex = 587
		Me.chkPerfC5.UseVisualStyleBackColor = True
		Me.rdoRegC5.AutoSize = True
		Me.rdoRegC5.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC5.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC5.Name = "rdoRegC5"
		Me.rdoRegC5.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC5.TabIndex = 0
		Me.rdoRegC5.UseVisualStyleBackColor = True
		Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel21.Controls.Add(Me.chkOtherC4)
		Me.Panel21.Controls.Add(Me.chkPerfC4)
		Me.Panel21.Controls.Add(Me.rdoRegC4)
		Me.Panel21.Location = New System.Drawing.Point(528, 239)
		Me.Panel21.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel21.Name = "Panel21"
		Me.Panel21.Size = New System.Drawing.Size(190, 26)
		Me.Panel21.TabIndex = 1247
		Me.chkOtherC4.AutoSize = True
		Me.chkOtherC4.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC4.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC4.Name = "chkOtherC4"
		Me.chkOtherC4.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC4.TabIndex = 588
		Me.chkOtherC4.UseVisualStyleBackColor = True
		Me.chkPerfC4.AutoSize = True
		Me.chkPerfC4.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC4.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC4.Name = "chkPerfC4"
		Me.chkPerfC4.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC4.TabIndex = 587
		Me.chkPerfC4.UseVisualStyleBackColor = True
		Me.rdoRegC4.AutoSize = True
		Me.rdoRegC4.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC4.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC4.Name = "rdoRegC4"
		Me.rdoRegC4.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC4.TabIndex = 0
		Me.rdoRegC4.UseVisualStyleBackColor = True
		Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel22.Controls.Add(Me.chkOtherC3)
		Me.Panel22.Controls.Add(Me.chkPerfC3)
		Me.Panel22.Controls.Add(Me.rdoRegC3)
		Me.Panel22.Location = New System.Drawing.Point(528, 206)
		Me.Panel22.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel22.Name = "Panel22"
		Me.Panel22.Size = New System.Drawing.Size(190, 26)
		Me.Panel22.TabIndex = 1246
		Me.chkOtherC3.AutoSize = True
		Me.chkOtherC3.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC3.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC3.Name = "chkOtherC3"
		Me.chkOtherC3.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC3.TabIndex = 588
		Me.chkOtherC3.UseVisualStyleBackColor = True
		Me.chkPerfC3.AutoSize = True
		Me.chkPerfC3.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC3.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC3.Name = "chkPerfC3"
		Me.chkPerfC3.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC3.TabIndex = 587
		Me.chkPerfC3.UseVisualStyleBackColor = True
		Me.rdoRegC3.AutoSize = True
		Me.rdoRegC3.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC3.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC3.Name = "rdoRegC3"
		Me.rdoRegC3.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC3.TabIndex = 0
		Me.rdoRegC3.UseVisualStyleBackColor = True
		Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel23.Controls.Add(Me.chkOtherC2)
		Me.Panel23.Controls.Add(Me.chkPerfC2)
		Me.Panel23.Controls.Add(Me.rdoRegC2)
		Me.Panel23.Location = New System.Drawing.Point(528, 174)
		Me.Panel23.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel23.Name = "Panel23"
		Me.Panel23.Size = New System.Drawing.Size(190, 26)
		Me.Panel23.TabIndex = 1245
		Me.chkOtherC2.AutoSize = True
		Me.chkOtherC2.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC2.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC2.Name = "chkOtherC2"
		Me.chkOtherC2.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC2.TabIndex = 588
		Me.chkOtherC2.UseVisualStyleBackColor = True
		Me.chkPerfC2.AutoSize = True
		Me.chkPerfC2.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC2.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC2.Name = "chkPerfC2"
		Me.chkPerfC2.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC2.TabIndex = 587
		Me.chkPerfC2.UseVisualStyleBackColor = True
		Me.rdoRegC2.AutoSize = True
		Me.rdoRegC2.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC2.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC2.Name = "rdoRegC2"
		Me.rdoRegC2.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC2.TabIndex = 0
		Me.rdoRegC2.UseVisualStyleBackColor = True
		Me.Label208.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label208.Location = New System.Drawing.Point(528, 88)
		Me.Label208.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label208.Name = "Label208"
		Me.Label208.Size = New System.Drawing.Size(191, 25)
		Me.Label208.TabIndex = 1244
		Me.Label208.Text = "Paper Type"
		'UPGRADE_WARNING: (2080) VB.Label property Label208.TextAlign was changed from  to MiddleCenter.
		Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label209.AutoSize = True
		Me.Label209.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label209.Location = New System.Drawing.Point(678, 115)
		Me.Label209.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label209.Name = "Label209"
		Me.Label209.Size = New System.Drawing.Size(44, 17)
		Me.Label209.TabIndex = 1243
		Me.Label209.Text = "Other"
		'UPGRADE_WARNING: (2080) VB.Label property Label209.TextAlign was changed from  to MiddleCenter.
		Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label210.AutoSize = True
		Me.Label210.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label210.Location = New System.Drawing.Point(595, 115)
		Me.Label210.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label210.Name = "Label210"
		Me.Label210.Size = New System.Drawing.Size(75, 17)
		Me.Label210.TabIndex = 1242
		Me.Label210.Text = "Perforated"
		'UPGRADE_WARNING: (2080) VB.Label property Label210.TextAlign was changed from  to MiddleCenter.
		Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Panel24.Controls.Add(Me.chkOtherC1)
		Me.Panel24.Controls.Add(Me.chkPerfC1)
		Me.Panel24.Controls.Add(Me.rdoRegC1)
		Me.Panel24.Location = New System.Drawing.Point(528, 141)
		Me.Panel24.Margin = New System.Windows.Forms.Padding(4)
		Me.Panel24.Name = "Panel24"
		Me.Panel24.Size = New System.Drawing.Size(190, 26)
		Me.Panel24.TabIndex = 1241
		Me.chkOtherC1.AutoSize = True
		Me.chkOtherC1.Location = New System.Drawing.Point(161, 5)
		Me.chkOtherC1.Margin = New System.Windows.Forms.Padding(4)
		Me.chkOtherC1.Name = "chkOtherC1"
		Me.chkOtherC1.Size = New System.Drawing.Size(17, 16)
		Me.chkOtherC1.TabIndex = 588
		Me.chkOtherC1.UseVisualStyleBackColor = True
		Me.chkPerfC1.AutoSize = True
		Me.chkPerfC1.Location = New System.Drawing.Point(90, 5)
		Me.chkPerfC1.Margin = New System.Windows.Forms.Padding(4)
		Me.chkPerfC1.Name = "chkPerfC1"
		Me.chkPerfC1.Size = New System.Drawing.Size(17, 16)
		Me.chkPerfC1.TabIndex = 587
		Me.chkPerfC1.UseVisualStyleBackColor = True
		Me.rdoRegC1.AutoSize = True
		Me.rdoRegC1.Location = New System.Drawing.Point(19, 5)
		Me.rdoRegC1.Margin = New System.Windows.Forms.Padding(4)
		Me.rdoRegC1.Name = "rdoRegC1"
		Me.rdoRegC1.Size = New System.Drawing.Size(17, 16)
		Me.rdoRegC1.TabIndex = 0
		Me.rdoRegC1.UseVisualStyleBackColor = True
		Me.Label211.AutoSize = True
		Me.Label211.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label211.Location = New System.Drawing.Point(528, 115)
		Me.Label211.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label211.Name = "Label211"
		Me.Label211.Size = New System.Drawing.Size(58, 17)
		Me.Label211.TabIndex = 1240
		Me.Label211.Text = "Regular"
		'UPGRADE_WARNING: (2080) VB.Label property Label211.TextAlign was changed from  to MiddleCenter.
		Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.txtCopiesC12.AcceptsReturn = True
		Me.txtCopiesC12.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC12.Location = New System.Drawing.Point(471, 499)
		Me.txtCopiesC12.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC12.MaxLength = 1
		Me.txtCopiesC12.Name = "txtCopiesC12"
		Me.txtCopiesC12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC12.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC12.TabIndex = 1239
		Me.txtCopiesC12.TabStop = False
		Me.txtCopiesC12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC11.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC11.Location = New System.Drawing.Point(471, 466)
		Me.txtCopiesC11.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC11.MaxLength = 1
		Me.txtCopiesC11.Name = "txtCopiesC11"
		Me.txtCopiesC11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC11.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC11.TabIndex = 1238
		Me.txtCopiesC11.TabStop = False
		Me.txtCopiesC11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC10.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC10.Location = New System.Drawing.Point(471, 434)
		Me.txtCopiesC10.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC10.MaxLength = 1
		Me.txtCopiesC10.Name = "txtCopiesC10"
		Me.txtCopiesC10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC10.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC10.TabIndex = 1237
		Me.txtCopiesC10.TabStop = False
		Me.txtCopiesC10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC9.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC9.Location = New System.Drawing.Point(471, 401)
		Me.txtCopiesC9.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC9.MaxLength = 1
		Me.txtCopiesC9.Name = "txtCopiesC9"
		Me.txtCopiesC9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC9.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC9.TabIndex = 1236
		Me.txtCopiesC9.TabStop = False
		Me.txtCopiesC9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC8.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC8.Location = New System.Drawing.Point(471, 369)
		Me.txtCopiesC8.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC8.MaxLength = 1
		Me.txtCopiesC8.Name = "txtCopiesC8"
		Me.txtCopiesC8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC8.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC8.TabIndex = 1235
		Me.txtCopiesC8.TabStop = False
		Me.txtCopiesC8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC7.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC7.Location = New System.Drawing.Point(471, 336)
		Me.txtCopiesC7.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC7.MaxLength = 1
		Me.txtCopiesC7.Name = "txtCopiesC7"
		Me.txtCopiesC7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC7.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC7.TabIndex = 1234
		Me.txtCopiesC7.TabStop = False
		Me.txtCopiesC7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC6.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC6.Location = New System.Drawing.Point(471, 304)
		Me.txtCopiesC6.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC6.MaxLength = 1
		Me.txtCopiesC6.Name = "txtCopiesC6"
		Me.txtCopiesC6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC6.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC6.TabIndex = 1233
		Me.txtCopiesC6.TabStop = False
		Me.txtCopiesC6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC5.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC5.Location = New System.Drawing.Point(471, 271)
		Me.txtCopiesC5.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC5.MaxLength = 1
		Me.txtCopiesC5.Name = "txtCopiesC5"
		Me.txtCopiesC5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC5.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC5.TabIndex = 1232
		Me.txtCopiesC5.TabStop = False
		Me.txtCopiesC5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC4.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC4.Location = New System.Drawing.Point(471, 239)
		Me.txtCopiesC4.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC4.MaxLength = 1
		Me.txtCopiesC4.Name = "txtCopiesC4"
		Me.txtCopiesC4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC4.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC4.TabIndex = 1231
		Me.txtCopiesC4.TabStop = False
		Me.txtCopiesC4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC3.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC3.Location = New System.Drawing.Point(471, 206)
		Me.txtCopiesC3.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC3.MaxLength = 1
		Me.txtCopiesC3.Name = "txtCopiesC3"
		Me.txtCopiesC3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC3.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC3.TabIndex = 1230
		Me.txtCopiesC3.TabStop = False
		Me.txtCopiesC3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC2.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC2.Location = New System.Drawing.Point(471, 174)
		Me.txtCopiesC2.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC2.MaxLength = 1
		Me.txtCopiesC2.Name = "txtCopiesC2"
		Me.txtCopiesC2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC2.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC2.TabIndex = 1229
		Me.txtCopiesC2.TabStop = False
		Me.txtCopiesC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtCopiesC1.BackColor = System.Drawing.SystemColors.Window
		Me.txtCopiesC1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCopiesC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCopiesC1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCopiesC1.Location = New System.Drawing.Point(471, 141)
		Me.txtCopiesC1.Margin = New System.Windows.Forms.Padding(4)
		Me.txtCopiesC1.MaxLength = 1
		Me.txtCopiesC1.Name = "txtCopiesC1"
		Me.txtCopiesC1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCopiesC1.Size = New System.Drawing.Size(24, 26)
		Me.txtCopiesC1.TabIndex = 1227
		Me.txtCopiesC1.TabStop = False
		Me.txtCopiesC1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Label108.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label108.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label108.Location = New System.Drawing.Point(440, 100)
		Me.Label108.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label108.Name = "Label108"
		Me.Label108.Size = New System.Drawing.Size(88, 38)
		Me.Label108.TabIndex = 1228
		Me.Label108.Text = "Number of Copies"
		'UPGRADE_WARNING: (2080) VB.Label property Label108.TextAlign was changed from  to MiddleCenter.
		Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblStatementC.BackColor = System.Drawing.SystemColors.Info
		Me.lblStatementC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblStatementC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblStatementC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStatementC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblStatementC.Location = New System.Drawing.Point(98, 499)
		Me.lblStatementC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblStatementC.Name = "lblStatementC"
		Me.lblStatementC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblStatementC.Size = New System.Drawing.Size(175, 28)
		Me.lblStatementC.TabIndex = 584
		Me.lblStatementC.Text = "Payment Statement"
		'UPGRADE_WARNING: (2080) VB.Label property lblStatementC.TextAlign was changed from  to MiddleCenter.
		Me.lblStatementC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.txtPathJ2.AcceptsReturn = True
		Me.txtPathJ2.BackColor = System.Drawing.SystemColors.Window
		Me.txtPathJ2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPathJ2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPathJ2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPathJ2.Location = New System.Drawing.Point(441, 39)
		Me.txtPathJ2.Margin = New System.Windows.Forms.Padding(4)
		Me.txtPathJ2.MaxLength = 0
		Me.txtPathJ2.Name = "txtPathJ2"
		Me.txtPathJ2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPathJ2.Size = New System.Drawing.Size(62, 26)
		Me.txtPathJ2.TabIndex = 533
		Me.txtPathJ2.Visible = False
		Me.txtPathJ4.AcceptsReturn = True
		Me.txtPathJ4.BackColor = System.Drawing.SystemColors.Window
		Me.txtPathJ4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPathJ4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPathJ4.ForeColor = System.Drawing.SystemColors.WindowText
	End Sub
#End Region 
End Class
