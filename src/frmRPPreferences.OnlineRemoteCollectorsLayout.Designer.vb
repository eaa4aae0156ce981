Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart14()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPPreferences))
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(521, 1)
        Me.Label281.TabIndex = 1519
        '
        'chkSeeMain
        '
        Me.chkSeeMain.AutoSize = True
        Me.chkSeeMain.Enabled = False
        Me.chkSeeMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeeMain.Location = New System.Drawing.Point(694, 154)
        Me.chkSeeMain.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSeeMain.Name = "chkSeeMain"
        Me.chkSeeMain.Size = New System.Drawing.Size(478, 24)
        Me.chkSeeMain.TabIndex = 1515
        Me.chkSeeMain.TabStop = False
        Me.chkSeeMain.Text = "Check if this User can see all accounts from the main menu"
        Me.chkSeeMain.UseVisualStyleBackColor = True
        '
        'Label280
        '
        Me.Label280.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label280.Location = New System.Drawing.Point(690, 224)
        Me.Label280.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(521, 1)
        Me.Label280.TabIndex = 1518
        '
        'chkAddAcc
        '
        Me.chkAddAcc.AutoSize = True
        Me.chkAddAcc.Enabled = False
        Me.chkAddAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddAcc.Location = New System.Drawing.Point(694, 192)
        Me.chkAddAcc.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddAcc.Name = "chkAddAcc"
        Me.chkAddAcc.Size = New System.Drawing.Size(435, 24)
        Me.chkAddAcc.TabIndex = 1516
        Me.chkAddAcc.TabStop = False
        Me.chkAddAcc.Text = "Check if this User can add new accounts - Main Menu"
        Me.chkAddAcc.UseVisualStyleBackColor = True
        '
        'Label279
        '
        Me.Label279.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label279.Location = New System.Drawing.Point(690, 185)
        Me.Label279.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(521, 1)
        Me.Label279.TabIndex = 1517
        '
        'lblNotice
        '
        Me.lblNotice.BackColor = System.Drawing.Color.Transparent
        Me.lblNotice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNotice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNotice.Location = New System.Drawing.Point(350, 305)
        Me.lblNotice.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNotice.Name = "lblNotice"
        Me.lblNotice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNotice.Size = New System.Drawing.Size(208, 46)
        Me.lblNotice.TabIndex = 1544
        Me.lblNotice.Text = "Users with Free Accounts can only have one user"
        Me.lblNotice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNotice.Visible = False
        '
        'Label345
        '
        Me.Label345.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label345.ForeColor = System.Drawing.Color.Red
        Me.Label345.Location = New System.Drawing.Point(1, 299)
        Me.Label345.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label345.Name = "Label345"
        Me.Label345.Size = New System.Drawing.Size(1218, 38)
        Me.Label345.TabIndex = 1679
        Me.Label345.Text = "You Need an Internet Connection to Use This Feature!"
        Me.Label345.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabOnlineDB
        '
        Me.TabOnlineDB.BackColor = System.Drawing.Color.Transparent
        Me.TabOnlineDB.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabOnlineDB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabOnlineDB.Controls.Add(Me.pnlOnlineDB)
        Me.TabOnlineDB.Controls.Add(Me.Label343)
        Me.TabOnlineDB.Location = New System.Drawing.Point(4, 125)
        Me.TabOnlineDB.Margin = New System.Windows.Forms.Padding(4)
        Me.TabOnlineDB.Name = "TabOnlineDB"
        Me.TabOnlineDB.Size = New System.Drawing.Size(1224, 640)
        Me.TabOnlineDB.TabIndex = 16
        Me.TabOnlineDB.Text = "  Online Database   "
        Me.TabOnlineDB.UseVisualStyleBackColor = True
        '
        'pnlOnlineDB
        '
        Me.pnlOnlineDB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOnlineDB.Controls.Add(Me.Label370)
        Me.pnlOnlineDB.Controls.Add(Me.chkRPSData)
        Me.pnlOnlineDB.Controls.Add(Me.chkHostMibelio)
        Me.pnlOnlineDB.Controls.Add(Me.Label369)
        Me.pnlOnlineDB.Controls.Add(Me.Label368)
        Me.pnlOnlineDB.Controls.Add(Me.Label367)
        Me.pnlOnlineDB.Controls.Add(Me.Label366)
        Me.pnlOnlineDB.Controls.Add(Me.txtFTPPassword)
        Me.pnlOnlineDB.Controls.Add(Me.txtFTPUsername)
        Me.pnlOnlineDB.Controls.Add(Me.txtFTPServer)
        Me.pnlOnlineDB.Controls.Add(Me.Label365)
        Me.pnlOnlineDB.Controls.Add(Me.Label364)
        Me.pnlOnlineDB.Controls.Add(Me.Label363)
        Me.pnlOnlineDB.Controls.Add(Me.LinkLabel2)
        Me.pnlOnlineDB.Controls.Add(Me.Label362)
        Me.pnlOnlineDB.Controls.Add(Me.Label361)
        Me.pnlOnlineDB.Controls.Add(Me.Label360)
        Me.pnlOnlineDB.Controls.Add(Me.chkHasOnline)
        Me.pnlOnlineDB.Controls.Add(Me.Label359)
        Me.pnlOnlineDB.Controls.Add(Me.Panel41)
        Me.pnlOnlineDB.Controls.Add(Me.Label358)
        Me.pnlOnlineDB.Controls.Add(Me.Label357)
        Me.pnlOnlineDB.Controls.Add(Me.Label356)
        Me.pnlOnlineDB.Controls.Add(Me.Label355)
        Me.pnlOnlineDB.Controls.Add(Me.Label354)
        Me.pnlOnlineDB.Controls.Add(Me.Label353)
        Me.pnlOnlineDB.Controls.Add(Me.cmdCreate)
        Me.pnlOnlineDB.Controls.Add(Me.Label352)
        Me.pnlOnlineDB.Controls.Add(Me.Label351)
        Me.pnlOnlineDB.Controls.Add(Me.Label350)
        Me.pnlOnlineDB.Controls.Add(Me.txtConnectionString)
        Me.pnlOnlineDB.Location = New System.Drawing.Point(1, 1)
        Me.pnlOnlineDB.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlOnlineDB.Name = "pnlOnlineDB"
        Me.pnlOnlineDB.Size = New System.Drawing.Size(1212, 650)
        Me.pnlOnlineDB.TabIndex = 618
        '
        'Label370
        '
        Me.Label370.AutoSize = True
        Me.Label370.BackColor = System.Drawing.Color.Transparent
        Me.Label370.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label370.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label370.ForeColor = System.Drawing.Color.Red
        Me.Label370.Location = New System.Drawing.Point(548, 470)
        Me.Label370.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label370.Name = "Label370"
        Me.Label370.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label370.Size = New System.Drawing.Size(98, 29)
        Me.Label370.TabIndex = 3081
        Me.Label370.Text = "Step #4"
        Me.Label370.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRPSData
        '
        Me.chkRPSData.AutoSize = True
        Me.chkRPSData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRPSData.Location = New System.Drawing.Point(635, 588)
        Me.chkRPSData.Margin = New System.Windows.Forms.Padding(4)
        Me.chkRPSData.Name = "chkRPSData"
        Me.chkRPSData.Size = New System.Drawing.Size(67, 21)
        Me.chkRPSData.TabIndex = 3080
        Me.chkRPSData.Text = "2 (R)"
        Me.chkRPSData.UseVisualStyleBackColor = True
        Me.chkRPSData.Visible = False
        '
        'chkHostMibelio
        '
        Me.chkHostMibelio.AutoSize = True
        Me.chkHostMibelio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHostMibelio.Location = New System.Drawing.Point(548, 588)
        Me.chkHostMibelio.Margin = New System.Windows.Forms.Padding(4)
        Me.chkHostMibelio.Name = "chkHostMibelio"
        Me.chkHostMibelio.Size = New System.Drawing.Size(62, 21)
        Me.chkHostMibelio.TabIndex = 3079
        Me.chkHostMibelio.Text = "Mibelio"
        Me.chkHostMibelio.UseVisualStyleBackColor = True
        Me.chkHostMibelio.Visible = False
        '
        'Label369
        '
        Me.Label369.BackColor = System.Drawing.Color.Transparent
        Me.Label369.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label369.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label369.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label369.Location = New System.Drawing.Point(725, 385)
        Me.Label369.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label369.Name = "Label369"
        Me.Label369.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label369.Size = New System.Drawing.Size(456, 56)
        Me.Label369.TabIndex = 3078
        Me.Label369.Text = "This is where your documents will be stored online. Leave blank if you want VALMEMEX t" &
    "o host your documents. If using your own - this does not work on GoDaddy's gen 4" &
    " platform."
        '
        'Label368
        '
        Me.Label368.AutoSize = True
        Me.Label368.BackColor = System.Drawing.Color.Transparent
        Me.Label368.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label368.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label368.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label368.Location = New System.Drawing.Point(738, 565)
        Me.Label368.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label368.Name = "Label368"
        Me.Label368.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label368.Size = New System.Drawing.Size(428, 16)
        Me.Label368.TabIndex = 3077
        Me.Label368.Text = "FTP Password:     The password used to get on your website"
        Me.Label368.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label367
        '
        Me.Label367.AutoSize = True
        Me.Label367.BackColor = System.Drawing.Color.Transparent
        Me.Label367.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label367.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label367.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label367.Location = New System.Drawing.Point(738, 506)
        Me.Label367.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label367.Name = "Label367"
        Me.Label367.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label367.Size = New System.Drawing.Size(403, 16)
        Me.Label367.TabIndex = 3076
        Me.Label367.Text = "FTP User Name:     The user name to get on your website"
        Me.Label367.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label366
        '
        Me.Label366.AutoSize = True
        Me.Label366.BackColor = System.Drawing.Color.Transparent
        Me.Label366.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label366.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label366.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label366.Location = New System.Drawing.Point(738, 448)
        Me.Label366.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label366.Name = "Label366"
        Me.Label366.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label366.Size = New System.Drawing.Size(360, 16)
        Me.Label366.TabIndex = 3075
        Me.Label366.Text = "FTP Server:     ftp://ftp.yourdomain.com/yourfolder/"
        Me.Label366.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFTPPassword
        '
        Me.txtFTPPassword.AcceptsReturn = True
        Me.txtFTPPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtFTPPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFTPPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFTPPassword.Location = New System.Drawing.Point(738, 588)
        Me.txtFTPPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFTPPassword.MaxLength = 60
        Me.txtFTPPassword.Name = "txtFTPPassword"
        Me.txtFTPPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFTPPassword.Size = New System.Drawing.Size(440, 26)
        Me.txtFTPPassword.TabIndex = 2
        '
        'txtFTPUsername
        '
        Me.txtFTPUsername.AcceptsReturn = True
        Me.txtFTPUsername.BackColor = System.Drawing.SystemColors.Window
        Me.txtFTPUsername.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFTPUsername.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPUsername.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFTPUsername.Location = New System.Drawing.Point(738, 529)
        Me.txtFTPUsername.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFTPUsername.MaxLength = 60
        Me.txtFTPUsername.Name = "txtFTPUsername"
        Me.txtFTPUsername.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFTPUsername.Size = New System.Drawing.Size(440, 26)
        Me.txtFTPUsername.TabIndex = 1
        '
        'txtFTPServer
        '
        Me.txtFTPServer.AcceptsReturn = True
        Me.txtFTPServer.BackColor = System.Drawing.SystemColors.Window
        Me.txtFTPServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFTPServer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPServer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFTPServer.Location = New System.Drawing.Point(738, 470)
        Me.txtFTPServer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFTPServer.MaxLength = 255
        Me.txtFTPServer.Name = "txtFTPServer"
        Me.txtFTPServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFTPServer.Size = New System.Drawing.Size(440, 26)
        Me.txtFTPServer.TabIndex = 0
        '
        'Label365
        '
        Me.Label365.BackColor = System.Drawing.Color.Transparent
        Me.Label365.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label365.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label365.ForeColor = System.Drawing.Color.Red
        Me.Label365.Location = New System.Drawing.Point(738, 352)
        Me.Label365.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label365.Name = "Label365"
        Me.Label365.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label365.Size = New System.Drawing.Size(441, 31)
        Me.Label365.TabIndex = 3070
        Me.Label365.Text = "Step #3"
        Me.Label365.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label364
        '
        Me.Label364.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label364.Location = New System.Drawing.Point(715, 346)
        Me.Label364.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label364.Name = "Label364"
        Me.Label364.Size = New System.Drawing.Size(476, 2)
        Me.Label364.TabIndex = 3069
        '
        'Label363
        '
        Me.Label363.BackColor = System.Drawing.Color.Transparent
        Me.Label363.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label363.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label363.ForeColor = System.Drawing.Color.Red
        Me.Label363.Location = New System.Drawing.Point(738, 225)
        Me.Label363.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label363.Name = "Label363"
        Me.Label363.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label363.Size = New System.Drawing.Size(441, 31)
        Me.Label363.TabIndex = 3068
        Me.Label363.Text = "Step #2"
        Me.Label363.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(738, 69)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(441, 16)
        Me.LinkLabel2.TabIndex = 3067
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Click for Online Database Instructions"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label362
        '
        Me.Label362.BackColor = System.Drawing.Color.Transparent
        Me.Label362.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label362.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label362.ForeColor = System.Drawing.Color.Red
        Me.Label362.Location = New System.Drawing.Point(738, 28)
        Me.Label362.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label362.Name = "Label362"
        Me.Label362.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label362.Size = New System.Drawing.Size(441, 31)
        Me.Label362.TabIndex = 1622
        Me.Label362.Text = "Step #1"
        Me.Label362.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label361
        '
        Me.Label361.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label361.Location = New System.Drawing.Point(1190, 19)
        Me.Label361.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label361.Name = "Label361"
        Me.Label361.Size = New System.Drawing.Size(4, 606)
        Me.Label361.TabIndex = 1621
        '
        'Label360
        '
        Me.Label360.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label360.Location = New System.Drawing.Point(715, 219)
        Me.Label360.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label360.Name = "Label360"
        Me.Label360.Size = New System.Drawing.Size(476, 2)
        Me.Label360.TabIndex = 1620
        '
        'chkHasOnline
        '
        Me.chkHasOnline.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.chkHasOnline.FlatAppearance.BorderSize = 3
        Me.chkHasOnline.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHasOnline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHasOnline.Location = New System.Drawing.Point(738, 94)
        Me.chkHasOnline.Margin = New System.Windows.Forms.Padding(4)
        Me.chkHasOnline.Name = "chkHasOnline"
        Me.chkHasOnline.Size = New System.Drawing.Size(441, 116)
        Me.chkHasOnline.TabIndex = 1607
        Me.chkHasOnline.TabStop = False
        Me.chkHasOnline.Text = resources.GetString("chkHasOnline.Text")
        Me.chkHasOnline.UseVisualStyleBackColor = True
        '
        'Label359
        '
        Me.Label359.BackColor = System.Drawing.Color.Transparent
        Me.Label359.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label359.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label359.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label359.Location = New System.Drawing.Point(731, 262)
        Me.Label359.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label359.Name = "Label359"
        Me.Label359.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label359.Size = New System.Drawing.Size(150, 75)
        Me.Label359.TabIndex = 1619
        Me.Label359.Text = "Choose who is hosting your online database:"
        Me.Label359.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel41
        '
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel41.Controls.Add(Me.rdoVALMEMEX)
        Me.Panel41.Controls.Add(Me.rdoToggle)
        Me.Panel41.Location = New System.Drawing.Point(888, 262)
        Me.Panel41.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(286, 74)
        Me.Panel41.TabIndex = 1618
        '
        'rdoVALMEMEX
        '
        Me.rdoVALMEMEX.AutoSize = True
        Me.rdoVALMEMEX.Enabled = False
        Me.rdoVALMEMEX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoVALMEMEX.Location = New System.Drawing.Point(19, 38)
        Me.rdoVALMEMEX.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoVALMEMEX.Name = "rdoVALMEMEX"
        Me.rdoVALMEMEX.Size = New System.Drawing.Size(256, 21)
        Me.rdoVALMEMEX.TabIndex = 587
        Me.rdoVALMEMEX.Text = "Have VALMEMEX host my online database."
        Me.rdoVALMEMEX.UseVisualStyleBackColor = True
        '
        'rdoToggle
        '
        Me.rdoToggle.AutoSize = True
        Me.rdoToggle.Enabled = False
        Me.rdoToggle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoToggle.Location = New System.Drawing.Point(19, 5)
        Me.rdoToggle.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoToggle.Name = "rdoToggle"
        Me.rdoToggle.Size = New System.Drawing.Size(245, 21)
        Me.rdoToggle.TabIndex = 0
        Me.rdoToggle.Text = "I will host my own online database."
        Me.rdoToggle.UseVisualStyleBackColor = True
        '
        'Label358
        '
        Me.Label358.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label358.Location = New System.Drawing.Point(6, 459)
        Me.Label358.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label358.Name = "Label358"
        Me.Label358.Size = New System.Drawing.Size(712, 1)
        Me.Label358.TabIndex = 1615
        '
        'Label357
        '
        Me.Label357.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label357.Location = New System.Drawing.Point(6, 72)
        Me.Label357.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label357.Name = "Label357"
        Me.Label357.Size = New System.Drawing.Size(712, 1)
        Me.Label357.TabIndex = 1614
        '
        'Label356
        '
        Me.Label356.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label356.Location = New System.Drawing.Point(6, 621)
        Me.Label356.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label356.Name = "Label356"
        Me.Label356.Size = New System.Drawing.Size(1188, 4)
        Me.Label356.TabIndex = 1613
        '
        'Label355
        '
        Me.Label355.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label355.Location = New System.Drawing.Point(715, 19)
        Me.Label355.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label355.Name = "Label355"
        Me.Label355.Size = New System.Drawing.Size(4, 606)
        Me.Label355.TabIndex = 1612
        '
        'Label354
        '
        Me.Label354.BackColor = System.Drawing.Color.Transparent
        Me.Label354.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label354.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label354.ForeColor = System.Drawing.Color.Red
        Me.Label354.Location = New System.Drawing.Point(15, 29)
        Me.Label354.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label354.Name = "Label354"
        Me.Label354.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label354.Size = New System.Drawing.Size(688, 38)
        Me.Label354.TabIndex = 1611
        Me.Label354.Text = "Hosting your own online database - Instructions"
        Me.Label354.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label353
        '
        Me.Label353.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label353.Location = New System.Drawing.Point(6, 19)
        Me.Label353.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label353.Name = "Label353"
        Me.Label353.Size = New System.Drawing.Size(4, 606)
        Me.Label353.TabIndex = 1610
        '
        'cmdCreate
        '
        Me.cmdCreate.Enabled = False
        Me.cmdCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreate.Location = New System.Drawing.Point(548, 506)
        Me.cmdCreate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(155, 66)
        Me.cmdCreate.TabIndex = 375
        Me.cmdCreate.Text = "Create Online Database"
        Me.cmdCreate.UseVisualStyleBackColor = True
        '
        'Label352
        '
        Me.Label352.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label352.Location = New System.Drawing.Point(6, 19)
        Me.Label352.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label352.Name = "Label352"
        Me.Label352.Size = New System.Drawing.Size(1188, 4)
        Me.Label352.TabIndex = 1609
        '
        'Label351
        '
        Me.Label351.BackColor = System.Drawing.Color.Transparent
        Me.Label351.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label351.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label351.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label351.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label351.Location = New System.Drawing.Point(15, 81)
        Me.Label351.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label351.Name = "Label351"
        Me.Label351.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label351.Size = New System.Drawing.Size(688, 372)
        Me.Label351.TabIndex = 1608
        Me.Label351.Text = resources.GetString("Label351.Text")
        '
        'Label350
        '
        Me.Label350.BackColor = System.Drawing.Color.Transparent
        Me.Label350.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label350.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label350.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label350.Location = New System.Drawing.Point(15, 464)
        Me.Label350.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label350.Name = "Label350"
        Me.Label350.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label350.Size = New System.Drawing.Size(512, 38)
        Me.Label350.TabIndex = 1607
        Me.Label350.Text = "Enter your connection string in the box below."
        Me.Label350.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtConnectionString
        '
        Me.txtConnectionString.AcceptsReturn = True
        Me.txtConnectionString.AcceptsTab = True
        Me.txtConnectionString.BackColor = System.Drawing.SystemColors.Window
        Me.txtConnectionString.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConnectionString.Enabled = False
        Me.txtConnectionString.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConnectionString.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConnectionString.Location = New System.Drawing.Point(15, 506)
        Me.txtConnectionString.Margin = New System.Windows.Forms.Padding(4)
        Me.txtConnectionString.MaxLength = 255
        Me.txtConnectionString.Multiline = True
        Me.txtConnectionString.Name = "txtConnectionString"
        Me.txtConnectionString.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConnectionString.Size = New System.Drawing.Size(512, 103)
        Me.txtConnectionString.TabIndex = 617
        Me.txtConnectionString.TabStop = False
        '
        'Label343
        '
        Me.Label343.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label343.ForeColor = System.Drawing.Color.Red
        Me.Label343.Location = New System.Drawing.Point(190, 295)
        Me.Label343.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label343.Name = "Label343"
        Me.Label343.Size = New System.Drawing.Size(842, 79)
        Me.Label343.TabIndex = 1678
        Me.Label343.Text = "You Need an Internet Connection to Use This Feature!  Or You Have Logged In From " &
    "a Remote Computer!"
        Me.Label343.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabRemoteCollectors
        '
        Me.TabRemoteCollectors.BackColor = System.Drawing.Color.Transparent
        Me.TabRemoteCollectors.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabRemoteCollectors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabRemoteCollectors.Controls.Add(Me.pnlRemote)
        Me.TabRemoteCollectors.Controls.Add(Me.Label341)
        Me.TabRemoteCollectors.Location = New System.Drawing.Point(4, 125)
        Me.TabRemoteCollectors.Margin = New System.Windows.Forms.Padding(4)
        Me.TabRemoteCollectors.Name = "TabRemoteCollectors"
        Me.TabRemoteCollectors.Size = New System.Drawing.Size(1224, 640)
        Me.TabRemoteCollectors.TabIndex = 15
        Me.TabRemoteCollectors.Text = "  Remote Collectors  "
        Me.TabRemoteCollectors.UseVisualStyleBackColor = True
        '
        'pnlRemote
        '
        Me.pnlRemote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRemote.Controls.Add(Me.lblRemoteWarning)
        Me.pnlRemote.Controls.Add(Me.Label310)
        Me.pnlRemote.Controls.Add(Me.txtCompanyId)
        Me.pnlRemote.Controls.Add(Me.Label309)
        Me.pnlRemote.Controls.Add(Me.Label295)
        Me.pnlRemote.Controls.Add(Me.Label308)
        Me.pnlRemote.Controls.Add(Me.Label299)
        Me.pnlRemote.Controls.Add(Me.Label307)
        Me.pnlRemote.Controls.Add(Me.Label298)
        Me.pnlRemote.Controls.Add(Me.Label306)
        Me.pnlRemote.Controls.Add(Me.Label297)
        Me.pnlRemote.Controls.Add(Me.Label305)
        Me.pnlRemote.Controls.Add(Me.Label296)
        Me.pnlRemote.Controls.Add(Me.Label304)
        Me.pnlRemote.Controls.Add(Me.lstRemote)
        Me.pnlRemote.Controls.Add(Me.Label303)
        Me.pnlRemote.Controls.Add(Me.lblCount)
        Me.pnlRemote.Controls.Add(Me.Label302)
        Me.pnlRemote.Controls.Add(Me.txtNewID)
        Me.pnlRemote.Controls.Add(Me.Label300)
        Me.pnlRemote.Controls.Add(Me.Label301)
        Me.pnlRemote.Controls.Add(Me.cmdEnter)
        Me.pnlRemote.Controls.Add(Me.cmdRemove)
        Me.pnlRemote.Controls.Add(Me.lblNewID)
        Me.pnlRemote.Controls.Add(Me.lblCompanyName)
        Me.pnlRemote.Location = New System.Drawing.Point(1, 1)
        Me.pnlRemote.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlRemote.Name = "pnlRemote"
        Me.pnlRemote.Size = New System.Drawing.Size(1212, 616)
        Me.pnlRemote.TabIndex = 1617
        '
        'lblRemoteWarning
        '
        Me.lblRemoteWarning.BackColor = System.Drawing.Color.Transparent
        Me.lblRemoteWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemoteWarning.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemoteWarning.ForeColor = System.Drawing.Color.Red
        Me.lblRemoteWarning.Location = New System.Drawing.Point(25, 21)
        Me.lblRemoteWarning.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRemoteWarning.Name = "lblRemoteWarning"
        Me.lblRemoteWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemoteWarning.Size = New System.Drawing.Size(582, 95)
        Me.lblRemoteWarning.TabIndex = 1617
        Me.lblRemoteWarning.Text = "You have to have an Online Database to have Remote Collectors. Go to the Online D" &
    "atabase Tab."
        Me.lblRemoteWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblRemoteWarning.Visible = False
        '
        'Label310
        '
        Me.Label310.BackColor = System.Drawing.Color.Transparent
        Me.Label310.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label310.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label310.ForeColor = System.Drawing.Color.Red
        Me.Label310.Location = New System.Drawing.Point(35, 404)
        Me.Label310.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label310.Name = "Label310"
        Me.Label310.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label310.Size = New System.Drawing.Size(608, 28)
        Me.Label310.TabIndex = 1616
        Me.Label310.Text = "Enter New Remote Users Here - You Must Have Their Database Id Number"
        Me.Label310.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCompanyId
        '
        Me.txtCompanyId.BackColor = System.Drawing.Color.White
        Me.txtCompanyId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyId.Location = New System.Drawing.Point(736, 174)
        Me.txtCompanyId.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyId.MaxLength = 34
        Me.txtCompanyId.Name = "txtCompanyId"
        Me.txtCompanyId.ReadOnly = True
        Me.txtCompanyId.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.txtCompanyId.Size = New System.Drawing.Size(368, 26)
        Me.txtCompanyId.TabIndex = 1587
        Me.txtCompanyId.Text = ""
        '
        'Label309
        '
        Me.Label309.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label309.Location = New System.Drawing.Point(30, 518)
        Me.Label309.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(625, 4)
        Me.Label309.TabIndex = 1615
        '
        'Label295
        '
        Me.Label295.BackColor = System.Drawing.Color.Transparent
        Me.Label295.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label295.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label295.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label295.Location = New System.Drawing.Point(644, 26)
        Me.Label295.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label295.Name = "Label295"
        Me.Label295.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label295.Size = New System.Drawing.Size(554, 135)
        Me.Label295.TabIndex = 1588
        Me.Label295.Text = resources.GetString("Label295.Text")
        Me.Label295.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label308
        '
        Me.Label308.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label308.Location = New System.Drawing.Point(30, 386)
        Me.Label308.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(625, 4)
        Me.Label308.TabIndex = 1614
        '
        'Label299
        '
        Me.Label299.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label299.Location = New System.Drawing.Point(639, 18)
        Me.Label299.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(566, 4)
        Me.Label299.TabIndex = 1591
        '
        'Label307
        '
        Me.Label307.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label307.Location = New System.Drawing.Point(651, 386)
        Me.Label307.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(4, 135)
        Me.Label307.TabIndex = 1613
        '
        'Label298
        '
        Me.Label298.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label298.Location = New System.Drawing.Point(1201, 18)
        Me.Label298.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(4, 200)
        Me.Label298.TabIndex = 1590
        '
        'Label306
        '
        Me.Label306.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label306.Location = New System.Drawing.Point(30, 386)
        Me.Label306.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(4, 135)
        Me.Label306.TabIndex = 1612
        '
        'Label297
        '
        Me.Label297.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label297.Location = New System.Drawing.Point(639, 214)
        Me.Label297.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(566, 4)
        Me.Label297.TabIndex = 1589
        '
        'Label305
        '
        Me.Label305.BackColor = System.Drawing.Color.Transparent
        Me.Label305.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label305.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label305.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label305.Location = New System.Drawing.Point(736, 222)
        Me.Label305.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label305.Name = "Label305"
        Me.Label305.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label305.Size = New System.Drawing.Size(369, 41)
        Me.Label305.TabIndex = 1611
        Me.Label305.Text = "Select Remote User from the list on the left"
        Me.Label305.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label296
        '
        Me.Label296.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label296.Location = New System.Drawing.Point(639, 18)
        Me.Label296.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(4, 200)
        Me.Label296.TabIndex = 1592
        '
        'Label304
        '
        Me.Label304.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label304.Location = New System.Drawing.Point(720, 412)
        Me.Label304.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(401, 4)
        Me.Label304.TabIndex = 1610
        '
        'lstRemote
        '
        Me.lstRemote.BackColor = System.Drawing.SystemColors.Window
        Me.lstRemote.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstRemote.Enabled = False
        Me.lstRemote.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstRemote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstRemote.ItemHeight = 21
        Me.lstRemote.Location = New System.Drawing.Point(30, 165)
        Me.lstRemote.Margin = New System.Windows.Forms.Padding(4)
        Me.lstRemote.Name = "lstRemote"
        Me.lstRemote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstRemote.Size = New System.Drawing.Size(473, 193)
        Me.lstRemote.Sorted = True
        Me.lstRemote.TabIndex = 1593
        Me.lstRemote.TabStop = False
        '
        'Label303
        '
        Me.Label303.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label303.Location = New System.Drawing.Point(1118, 214)
        Me.Label303.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(4, 201)
        Me.Label303.TabIndex = 1609
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(511, 270)
        Me.lblCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(88, 28)
        Me.lblCount.TabIndex = 1594
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label302
        '
        Me.Label302.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label302.Location = New System.Drawing.Point(720, 214)
        Me.Label302.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(4, 200)
        Me.Label302.TabIndex = 1608
        '
        'txtNewID
        '
        Me.txtNewID.AcceptsReturn = True
        Me.txtNewID.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewID.Enabled = False
        Me.txtNewID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewID.Location = New System.Drawing.Point(46, 468)
        Me.txtNewID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewID.MaxLength = 50
        Me.txtNewID.Name = "txtNewID"
        Me.txtNewID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewID.Size = New System.Drawing.Size(368, 26)
        Me.txtNewID.TabIndex = 1595
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.BackColor = System.Drawing.Color.Transparent
        Me.Label300.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label300.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label300.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label300.Location = New System.Drawing.Point(46, 445)
        Me.Label300.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label300.Name = "Label300"
        Me.Label300.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label300.Size = New System.Drawing.Size(363, 17)
        Me.Label300.TabIndex = 1596
        Me.Label300.Text = "Enter Database Id Number from your remote Collector:"
        Me.Label300.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label301
        '
        Me.Label301.BackColor = System.Drawing.Color.Transparent
        Me.Label301.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label301.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label301.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label301.Location = New System.Drawing.Point(30, 116)
        Me.Label301.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label301.Name = "Label301"
        Me.Label301.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label301.Size = New System.Drawing.Size(474, 41)
        Me.Label301.TabIndex = 1606
        Me.Label301.Text = "Click Below on Remote Collector to Select"
        Me.Label301.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdEnter
        '
        Me.cmdEnter.AutoSize = True
        Me.cmdEnter.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnter.Enabled = False
        Me.cmdEnter.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnter.Location = New System.Drawing.Point(452, 461)
        Me.cmdEnter.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnter.Size = New System.Drawing.Size(104, 42)
        Me.cmdEnter.TabIndex = 1597
        Me.cmdEnter.TabStop = False
        Me.cmdEnter.Text = "Enter"
        Me.cmdEnter.UseVisualStyleBackColor = True
        '
        'cmdRemove
        '
        Me.cmdRemove.AutoSize = True
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemove.Location = New System.Drawing.Point(869, 352)
        Me.cmdRemove.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(120, 42)
        Me.cmdRemove.TabIndex = 1598
        Me.cmdRemove.TabStop = False
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'lblNewID
        '
        Me.lblNewID.BackColor = System.Drawing.SystemColors.Info
        Me.lblNewID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNewID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewID.Location = New System.Drawing.Point(736, 270)
        Me.lblNewID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewID.Name = "lblNewID"
        Me.lblNewID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewID.Size = New System.Drawing.Size(369, 28)
        Me.lblNewID.TabIndex = 1603
        Me.lblNewID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompanyName
        '
        Me.lblCompanyName.BackColor = System.Drawing.SystemColors.Info
        Me.lblCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCompanyName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompanyName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompanyName.Location = New System.Drawing.Point(736, 309)
        Me.lblCompanyName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompanyName.Size = New System.Drawing.Size(369, 28)
        Me.lblCompanyName.TabIndex = 1602
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label341
        '
        Me.Label341.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label341.ForeColor = System.Drawing.Color.Red
        Me.Label341.Location = New System.Drawing.Point(1, 299)
        Me.Label341.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label341.Name = "Label341"
        Me.Label341.Size = New System.Drawing.Size(1218, 38)
        Me.Label341.TabIndex = 1678
        Me.Label341.Text = "You Need an Internet Connection to Use This Feature!"
        Me.Label341.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabStateRates
        '
        Me.TabStateRates.BackColor = System.Drawing.Color.Transparent
        Me.TabStateRates.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabStateRates.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabStateRates.Controls.Add(Me.pnlStateInterest)
        Me.TabStateRates.Controls.Add(Me.Label342)
        Me.TabStateRates.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabStateRates.Location = New System.Drawing.Point(4, 125)
        Me.TabStateRates.Margin = New System.Windows.Forms.Padding(4)
        Me.TabStateRates.Name = "TabStateRates"
        Me.TabStateRates.Size = New System.Drawing.Size(1224, 640)
        Me.TabStateRates.TabIndex = 5
        Me.TabStateRates.Text = "  State Interest Rates  "
        Me.TabStateRates.UseVisualStyleBackColor = True
        '
        'pnlStateInterest
        '
        Me.pnlStateInterest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlStateInterest.Controls.Add(Me.Label109)
        Me.pnlStateInterest.Controls.Add(Me.txtTemp)
        Me.pnlStateInterest.Controls.Add(Me.Label115)
        Me.pnlStateInterest.Controls.Add(Me.lstPayments)
        Me.pnlStateInterest.Controls.Add(Me.Label116)
        Me.pnlStateInterest.Controls.Add(Me.cmdDeleteRate)
        Me.pnlStateInterest.Controls.Add(Me.Label117)
        Me.pnlStateInterest.Controls.Add(Me.Label131)
        Me.pnlStateInterest.Controls.Add(Me.Label118)
        Me.pnlStateInterest.Controls.Add(Me.Label132)
        Me.pnlStateInterest.Controls.Add(Me.txtState1)
        Me.pnlStateInterest.Controls.Add(Me.Label133)
        Me.pnlStateInterest.Controls.Add(Me.txtState2)
        Me.pnlStateInterest.Controls.Add(Me.Label134)
        Me.pnlStateInterest.Controls.Add(Me.txtState3)
        Me.pnlStateInterest.Controls.Add(Me.Label128)
        Me.pnlStateInterest.Controls.Add(Me.txtState4)
        Me.pnlStateInterest.Controls.Add(Me.Label127)
        Me.pnlStateInterest.Controls.Add(Me.Label119)
        Me.pnlStateInterest.Controls.Add(Me.Label126)
        Me.pnlStateInterest.Controls.Add(Me.txtDate)
        Me.pnlStateInterest.Controls.Add(Me.Label125)
        Me.pnlStateInterest.Controls.Add(Me.txtNewAPR)
        Me.pnlStateInterest.Controls.Add(Me.Label124)
        Me.pnlStateInterest.Controls.Add(Me.Label120)
        Me.pnlStateInterest.Controls.Add(Me.lstHistory)
        Me.pnlStateInterest.Controls.Add(Me.Label121)
        Me.pnlStateInterest.Controls.Add(Me.cmdSetRate)
        Me.pnlStateInterest.Controls.Add(Me.Label122)
        Me.pnlStateInterest.Controls.Add(Me.cboStateName)
        Me.pnlStateInterest.Location = New System.Drawing.Point(1, 1)
        Me.pnlStateInterest.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlStateInterest.Name = "pnlStateInterest"
        Me.pnlStateInterest.Size = New System.Drawing.Size(1212, 650)
        Me.pnlStateInterest.TabIndex = 1440
        '
        'Label109
        '
        Me.Label109.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(239, 24)
        Me.Label109.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(750, 100)
        Me.Label109.TabIndex = 0
        Me.Label109.Text = resources.GetString("Label109.Text")
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTemp
        '
        Me.txtTemp.Location = New System.Drawing.Point(200, 505)
        Me.txtTemp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTemp.Name = "txtTemp"
        Me.txtTemp.Size = New System.Drawing.Size(44, 23)
        Me.txtTemp.TabIndex = 1438
        Me.txtTemp.Visible = False
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(24, 351)
        Me.Label115.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(25, 20)
        Me.Label115.TabIndex = 1
        Me.Label115.Text = "1:"
        '
        'lstPayments
        '
        Me.lstPayments.FormattingEnabled = True
        Me.lstPayments.ItemHeight = 17
        Me.lstPayments.Location = New System.Drawing.Point(49, 505)
        Me.lstPayments.Margin = New System.Windows.Forms.Padding(4)
        Me.lstPayments.Name = "lstPayments"
        Me.lstPayments.Size = New System.Drawing.Size(143, 38)
        Me.lstPayments.Sorted = True
        Me.lstPayments.TabIndex = 1437
        Me.lstPayments.Visible = False
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(24, 386)
        Me.Label116.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(25, 20)
        Me.Label116.TabIndex = 2
        Me.Label116.Text = "2:"
        '
        'cmdDeleteRate
        '
        Me.cmdDeleteRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteRate.Location = New System.Drawing.Point(958, 284)
        Me.cmdDeleteRate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDeleteRate.Name = "cmdDeleteRate"
        Me.cmdDeleteRate.Size = New System.Drawing.Size(145, 34)
        Me.cmdDeleteRate.TabIndex = 1436
        Me.cmdDeleteRate.TabStop = False
        Me.cmdDeleteRate.Text = "Delete Rate"
        Me.cmdDeleteRate.UseVisualStyleBackColor = True
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(24, 420)
        Me.Label117.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(25, 20)
        Me.Label117.TabIndex = 3
        Me.Label117.Text = "3:"
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label131.Location = New System.Drawing.Point(1146, 264)
        Me.Label131.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(4, 284)
        Me.Label131.TabIndex = 1435
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(24, 454)
        Me.Label118.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(25, 20)
        Me.Label118.TabIndex = 4
        Me.Label118.Text = "4:"
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label132.Location = New System.Drawing.Point(418, 264)
        Me.Label132.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(732, 4)
        Me.Label132.TabIndex = 1434
        '
        'txtState1
        '
        Me.txtState1.AcceptsReturn = True
        Me.txtState1.BackColor = System.Drawing.SystemColors.Window
        Me.txtState1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtState1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtState1.Location = New System.Drawing.Point(49, 348)
        Me.txtState1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtState1.MaxLength = 22
        Me.txtState1.Name = "txtState1"
        Me.txtState1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtState1.Size = New System.Drawing.Size(349, 26)
        Me.txtState1.TabIndex = 0
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label133.Location = New System.Drawing.Point(418, 544)
        Me.Label133.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(732, 4)
        Me.Label133.TabIndex = 1433
        '
        'txtState2
        '
        Me.txtState2.AcceptsReturn = True
        Me.txtState2.BackColor = System.Drawing.SystemColors.Window
        Me.txtState2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtState2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtState2.Location = New System.Drawing.Point(49, 381)
        Me.txtState2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtState2.MaxLength = 22
        Me.txtState2.Name = "txtState2"
        Me.txtState2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtState2.Size = New System.Drawing.Size(349, 26)
        Me.txtState2.TabIndex = 1
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label134.Location = New System.Drawing.Point(418, 264)
        Me.Label134.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(4, 284)
        Me.Label134.TabIndex = 1432
        '
        'txtState3
        '
        Me.txtState3.AcceptsReturn = True
        Me.txtState3.BackColor = System.Drawing.SystemColors.Window
        Me.txtState3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtState3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtState3.Location = New System.Drawing.Point(49, 415)
        Me.txtState3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtState3.MaxLength = 22
        Me.txtState3.Name = "txtState3"
        Me.txtState3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtState3.Size = New System.Drawing.Size(349, 26)
        Me.txtState3.TabIndex = 2
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(824, 326)
        Me.Label128.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(86, 17)
        Me.Label128.TabIndex = 1431
        Me.Label128.Text = "State Name:"
        '
        'txtState4
        '
        Me.txtState4.AcceptsReturn = True
        Me.txtState4.BackColor = System.Drawing.SystemColors.Window
        Me.txtState4.Cursor = System.Windows.Forms.Cursors.IBeam
    End Sub

End Class
