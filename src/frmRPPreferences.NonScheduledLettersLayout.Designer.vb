Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPPreferences))
        Me.lblDemandS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemandS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemandS.Location = New System.Drawing.Point(98, 141)
        Me.lblDemandS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDemandS.Name = "lblDemandS"
        Me.lblDemandS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemandS.Size = New System.Drawing.Size(175, 28)
        Me.lblDemandS.TabIndex = 910
        Me.lblDemandS.Text = "Demand Letter"
        Me.lblDemandS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNameS11
        '
        Me.txtNameS11.AcceptsReturn = True
        Me.txtNameS11.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS11.Location = New System.Drawing.Point(98, 466)
        Me.txtNameS11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS11.MaxLength = 16
        Me.txtNameS11.Name = "txtNameS11"
        Me.txtNameS11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS11.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS11.TabIndex = 887
        '
        'Label193
        '
        Me.Label193.BackColor = System.Drawing.Color.Transparent
        Me.Label193.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label193.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label193.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label193.Location = New System.Drawing.Point(15, 470)
        Me.Label193.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label193.Name = "Label193"
        Me.Label193.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label193.Size = New System.Drawing.Size(78, 21)
        Me.Label193.TabIndex = 909
        Me.Label193.Text = "Letter 11"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNameS4
        '
        Me.txtNameS4.AcceptsReturn = True
        Me.txtNameS4.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS4.Location = New System.Drawing.Point(98, 239)
        Me.txtNameS4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS4.MaxLength = 16
        Me.txtNameS4.Name = "txtNameS4"
        Me.txtNameS4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS4.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS4.TabIndex = 880
        '
        'txtNameS5
        '
        Me.txtNameS5.AcceptsReturn = True
        Me.txtNameS5.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS5.Location = New System.Drawing.Point(98, 271)
        Me.txtNameS5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS5.MaxLength = 16
        Me.txtNameS5.Name = "txtNameS5"
        Me.txtNameS5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS5.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS5.TabIndex = 881
        '
        'txtNameS6
        '
        Me.txtNameS6.AcceptsReturn = True
        Me.txtNameS6.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS6.Location = New System.Drawing.Point(98, 304)
        Me.txtNameS6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS6.MaxLength = 16
        Me.txtNameS6.Name = "txtNameS6"
        Me.txtNameS6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS6.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS6.TabIndex = 882
        '
        'txtNameS7
        '
        Me.txtNameS7.AcceptsReturn = True
        Me.txtNameS7.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS7.Location = New System.Drawing.Point(98, 336)
        Me.txtNameS7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS7.MaxLength = 16
        Me.txtNameS7.Name = "txtNameS7"
        Me.txtNameS7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS7.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS7.TabIndex = 883
        '
        'txtNameS8
        '
        Me.txtNameS8.AcceptsReturn = True
        Me.txtNameS8.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS8.Location = New System.Drawing.Point(98, 369)
        Me.txtNameS8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS8.MaxLength = 16
        Me.txtNameS8.Name = "txtNameS8"
        Me.txtNameS8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS8.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS8.TabIndex = 884
        '
        'txtNameS9
        '
        Me.txtNameS9.AcceptsReturn = True
        Me.txtNameS9.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS9.Location = New System.Drawing.Point(98, 401)
        Me.txtNameS9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS9.MaxLength = 16
        Me.txtNameS9.Name = "txtNameS9"
        Me.txtNameS9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS9.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS9.TabIndex = 885
        '
        'txtNameS2
        '
        Me.txtNameS2.AcceptsReturn = True
        Me.txtNameS2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS2.Location = New System.Drawing.Point(98, 174)
        Me.txtNameS2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS2.MaxLength = 16
        Me.txtNameS2.Name = "txtNameS2"
        Me.txtNameS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS2.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS2.TabIndex = 878
        '
        'txtNameS3
        '
        Me.txtNameS3.AcceptsReturn = True
        Me.txtNameS3.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS3.Location = New System.Drawing.Point(98, 206)
        Me.txtNameS3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS3.MaxLength = 16
        Me.txtNameS3.Name = "txtNameS3"
        Me.txtNameS3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS3.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS3.TabIndex = 879
        '
        'txtNameS10
        '
        Me.txtNameS10.AcceptsReturn = True
        Me.txtNameS10.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameS10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameS10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameS10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameS10.Location = New System.Drawing.Point(98, 434)
        Me.txtNameS10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameS10.MaxLength = 16
        Me.txtNameS10.Name = "txtNameS10"
        Me.txtNameS10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameS10.Size = New System.Drawing.Size(174, 26)
        Me.txtNameS10.TabIndex = 886
        '
        'Label194
        '
        Me.Label194.BackColor = System.Drawing.Color.Transparent
        Me.Label194.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label194.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label194.Location = New System.Drawing.Point(15, 145)
        Me.Label194.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(78, 21)
        Me.Label194.TabIndex = 908
        Me.Label194.Text = "Demand"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label195
        '
        Me.Label195.BackColor = System.Drawing.Color.Transparent
        Me.Label195.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label195.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label195.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label195.Location = New System.Drawing.Point(15, 178)
        Me.Label195.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label195.Name = "Label195"
        Me.Label195.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label195.Size = New System.Drawing.Size(78, 21)
        Me.Label195.TabIndex = 907
        Me.Label195.Text = "Letter 02"
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.Transparent
        Me.Label196.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label196.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label196.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label196.Location = New System.Drawing.Point(15, 210)
        Me.Label196.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label196.Name = "Label196"
        Me.Label196.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label196.Size = New System.Drawing.Size(78, 21)
        Me.Label196.TabIndex = 906
        Me.Label196.Text = "Letter 03"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label197
        '
        Me.Label197.BackColor = System.Drawing.Color.Transparent
        Me.Label197.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label197.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label197.Location = New System.Drawing.Point(15, 242)
        Me.Label197.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label197.Name = "Label197"
        Me.Label197.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label197.Size = New System.Drawing.Size(78, 21)
        Me.Label197.TabIndex = 905
        Me.Label197.Text = "Letter 04"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label198
        '
        Me.Label198.BackColor = System.Drawing.Color.Transparent
        Me.Label198.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label198.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label198.Location = New System.Drawing.Point(15, 308)
        Me.Label198.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label198.Name = "Label198"
        Me.Label198.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label198.Size = New System.Drawing.Size(78, 21)
        Me.Label198.TabIndex = 903
        Me.Label198.Text = "Letter 06"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label199
        '
        Me.Label199.BackColor = System.Drawing.Color.Transparent
        Me.Label199.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label199.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label199.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label199.Location = New System.Drawing.Point(15, 340)
        Me.Label199.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label199.Name = "Label199"
        Me.Label199.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label199.Size = New System.Drawing.Size(78, 21)
        Me.Label199.TabIndex = 902
        Me.Label199.Text = "Letter 07"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label200
        '
        Me.Label200.BackColor = System.Drawing.Color.Transparent
        Me.Label200.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label200.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label200.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label200.Location = New System.Drawing.Point(15, 372)
        Me.Label200.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label200.Name = "Label200"
        Me.Label200.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label200.Size = New System.Drawing.Size(78, 21)
        Me.Label200.TabIndex = 901
        Me.Label200.Text = "Letter 08"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label201
        '
        Me.Label201.BackColor = System.Drawing.Color.Transparent
        Me.Label201.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label201.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label201.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label201.Location = New System.Drawing.Point(15, 405)
        Me.Label201.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label201.Name = "Label201"
        Me.Label201.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label201.Size = New System.Drawing.Size(78, 21)
        Me.Label201.TabIndex = 900
        Me.Label201.Text = "Letter 09"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label202
        '
        Me.Label202.BackColor = System.Drawing.Color.Transparent
        Me.Label202.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label202.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label202.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label202.Location = New System.Drawing.Point(15, 438)
        Me.Label202.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label202.Name = "Label202"
        Me.Label202.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label202.Size = New System.Drawing.Size(78, 21)
        Me.Label202.TabIndex = 899
        Me.Label202.Text = "Letter 10"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label203
        '
        Me.Label203.BackColor = System.Drawing.Color.Transparent
        Me.Label203.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label203.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label203.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label203.Location = New System.Drawing.Point(98, 99)
        Me.Label203.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label203.Name = "Label203"
        Me.Label203.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label203.Size = New System.Drawing.Size(188, 32)
        Me.Label203.TabIndex = 898
        Me.Label203.Text = "Letter Name"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label204
        '
        Me.Label204.BackColor = System.Drawing.Color.Transparent
        Me.Label204.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label204.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label204.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label204.Location = New System.Drawing.Point(15, 275)
        Me.Label204.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label204.Name = "Label204"
        Me.Label204.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label204.Size = New System.Drawing.Size(78, 21)
        Me.Label204.TabIndex = 904
        Me.Label204.Text = "Letter 05"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabNonScheduled
        '
        Me.TabNonScheduled.BackColor = System.Drawing.Color.Transparent
        Me.TabNonScheduled.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabNonScheduled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabNonScheduled.Controls.Add(Me.Label400)
        Me.TabNonScheduled.Controls.Add(Me.chkProcessServe)
        Me.TabNonScheduled.Controls.Add(Me.chkPI)
        Me.TabNonScheduled.Controls.Add(Me.chkLoanMod)
        Me.TabNonScheduled.Controls.Add(Me.chkGarnishees)
        Me.TabNonScheduled.Controls.Add(Me.LinkLabel1)
        Me.TabNonScheduled.Controls.Add(Me.Label315)
        Me.TabNonScheduled.Controls.Add(Me.Label314)
        Me.TabNonScheduled.Controls.Add(Me.Label313)
        Me.TabNonScheduled.Controls.Add(Me.Label312)
        Me.TabNonScheduled.Controls.Add(Me.Label311)
        Me.TabNonScheduled.Controls.Add(Me.Label248)
        Me.TabNonScheduled.Controls.Add(Me.cmdAdd)
        Me.TabNonScheduled.Controls.Add(Me.lstMrpt)
        Me.TabNonScheduled.Controls.Add(Me.chkNone)
        Me.TabNonScheduled.Controls.Add(Me.chkAccount)
        Me.TabNonScheduled.Controls.Add(Me.chkOtherAddress)
        Me.TabNonScheduled.Controls.Add(Me.chkCourtSheriff)
        Me.TabNonScheduled.Controls.Add(Me.txtLetterPath)
        Me.TabNonScheduled.Controls.Add(Me.lblLetterPath)
        Me.TabNonScheduled.Controls.Add(Me.Label181)
        Me.TabNonScheduled.Controls.Add(Me.Label180)
        Me.TabNonScheduled.Controls.Add(Me.cmdNamePath)
        Me.TabNonScheduled.Controls.Add(Me.txtLetterName)
        Me.TabNonScheduled.Controls.Add(Me.cmdDelete)
        Me.TabNonScheduled.Controls.Add(Me.cmdNew)
        Me.TabNonScheduled.Controls.Add(Me.lstNameList)
        Me.TabNonScheduled.Controls.Add(Me.cmdLetterSave)
        Me.TabNonScheduled.Controls.Add(Me.Label247)
        Me.TabNonScheduled.Location = New System.Drawing.Point(4, 125)
        Me.TabNonScheduled.Margin = New System.Windows.Forms.Padding(4)
        Me.TabNonScheduled.Name = "TabNonScheduled"
        Me.TabNonScheduled.Size = New System.Drawing.Size(1224, 640)
        Me.TabNonScheduled.TabIndex = 8
        Me.TabNonScheduled.Text = "  Non Scheduled Letters  "
        Me.TabNonScheduled.UseVisualStyleBackColor = True
        '
        'Label400
        '
        Me.Label400.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label400.ForeColor = System.Drawing.Color.Red
        Me.Label400.Location = New System.Drawing.Point(581, 232)
        Me.Label400.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label400.Name = "Label400"
        Me.Label400.Size = New System.Drawing.Size(631, 24)
        Me.Label400.TabIndex = 3032
        Me.Label400.Text = "Non Scheduled Letter section is for your local computer only!"
        Me.Label400.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkProcessServe
        '
        Me.chkProcessServe.AutoSize = True
        Me.chkProcessServe.Enabled = False
        Me.chkProcessServe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProcessServe.Location = New System.Drawing.Point(882, 171)
        Me.chkProcessServe.Margin = New System.Windows.Forms.Padding(4)
        Me.chkProcessServe.Name = "chkProcessServe"
        Me.chkProcessServe.Size = New System.Drawing.Size(268, 24)
        Me.chkProcessServe.TabIndex = 3031
        Me.chkProcessServe.Text = "Show on Process Serve Screen"
        Me.chkProcessServe.UseVisualStyleBackColor = True
        Me.chkProcessServe.Visible = False
        '
        'chkPI
        '
        Me.chkPI.AutoSize = True
        Me.chkPI.Enabled = False
        Me.chkPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPI.Location = New System.Drawing.Point(882, 144)
        Me.chkPI.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPI.Name = "chkPI"
        Me.chkPI.Size = New System.Drawing.Size(216, 24)
        Me.chkPI.TabIndex = 3030
        Me.chkPI.Text = "Show letter on PI Screen"
        Me.chkPI.UseVisualStyleBackColor = True
        Me.chkPI.Visible = False
        '
        'chkLoanMod
        '
        Me.chkLoanMod.AutoSize = True
        Me.chkLoanMod.Enabled = False
        Me.chkLoanMod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLoanMod.Location = New System.Drawing.Point(882, 116)
        Me.chkLoanMod.Margin = New System.Windows.Forms.Padding(4)
        Me.chkLoanMod.Name = "chkLoanMod"
        Me.chkLoanMod.Size = New System.Drawing.Size(290, 24)
        Me.chkLoanMod.TabIndex = 3029
        Me.chkLoanMod.Text = "Show on Loan Modification Screen"
        Me.chkLoanMod.UseVisualStyleBackColor = True
        Me.chkLoanMod.Visible = False
        '
        'chkGarnishees
        '
        Me.chkGarnishees.AutoSize = True
        Me.chkGarnishees.Enabled = False
        Me.chkGarnishees.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGarnishees.Location = New System.Drawing.Point(882, 61)
        Me.chkGarnishees.Margin = New System.Windows.Forms.Padding(4)
        Me.chkGarnishees.Name = "chkGarnishees"
        Me.chkGarnishees.Size = New System.Drawing.Size(295, 24)
        Me.chkGarnishees.TabIndex = 3028
        Me.chkGarnishees.Text = "Show on Garnishee/Employer/Bank"
        Me.chkGarnishees.UseVisualStyleBackColor = True
        Me.chkGarnishees.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(425, 292)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(49, 20)
        Me.LinkLabel1.TabIndex = 3027
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "View"
        '
        'Label315
        '
        Me.Label315.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label315.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label315.Location = New System.Drawing.Point(972, 282)
        Me.Label315.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(240, 335)
        Me.Label315.TabIndex = 712
        Me.Label315.Text = resources.GetString("Label315.Text")
        Me.Label315.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label314
        '
        Me.Label314.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label314.Location = New System.Drawing.Point(6, 225)
        Me.Label314.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(1208, 4)
        Me.Label314.TabIndex = 711
        '
        'Label313
        '
        Me.Label313.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label313.Location = New System.Drawing.Point(581, 256)
        Me.Label313.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label313.Name = "Label313"
        Me.Label313.Size = New System.Drawing.Size(384, 32)
        Me.Label313.TabIndex = 710
        Me.Label313.Text = "Your List of Non Scheduled Letters"
        Me.Label313.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label312
        '
        Me.Label312.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label312.Location = New System.Drawing.Point(6, 228)
        Me.Label312.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New System.Drawing.Size(409, 61)
        Me.Label312.TabIndex = 709
        Me.Label312.Text = "List of Available RecoveryPro Non Scheduled Letters / Documents"
        Me.Label312.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label311
        '
        Me.Label311.AutoSize = True
        Me.Label311.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label311.Location = New System.Drawing.Point(450, 372)
        Me.Label311.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label311.Name = "Label311"
        Me.Label311.Size = New System.Drawing.Size(95, 20)
        Me.Label311.TabIndex = 708
        Me.Label311.Text = "Add To List"
        Me.Label311.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label248
        '
        Me.Label248.AutoSize = True
        Me.Label248.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label248.Location = New System.Drawing.Point(425, 528)
        Me.Label248.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(147, 20)
        Me.Label248.TabIndex = 707
        Me.Label248.Text = "Remove From List"
        Me.Label248.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAdd
        '
        Me.cmdAdd.AutoSize = True
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.Enabled = False
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(450, 396)
        Me.cmdAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(118, 42)
        Me.cmdAdd.TabIndex = 706
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.Text = "- - > > >"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'lstMrpt
        '
        Me.lstMrpt.BackColor = System.Drawing.SystemColors.Window
        Me.lstMrpt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMrpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMrpt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMrpt.ItemHeight = 20
        Me.lstMrpt.Location = New System.Drawing.Point(6, 292)
        Me.lstMrpt.Margin = New System.Windows.Forms.Padding(4)
        Me.lstMrpt.Name = "lstMrpt"
        Me.lstMrpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMrpt.Size = New System.Drawing.Size(408, 324)
        Me.lstMrpt.TabIndex = 704
        Me.lstMrpt.TabStop = False
        '
        'chkNone
        '
        Me.chkNone.AutoSize = True
        Me.chkNone.Enabled = False
        Me.chkNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNone.Location = New System.Drawing.Point(882, 199)
        Me.chkNone.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNone.Name = "chkNone"
        Me.chkNone.Size = New System.Drawing.Size(268, 24)
        Me.chkNone.TabIndex = 703
        Me.chkNone.Text = "Don't show letter on any screen"
        Me.chkNone.UseVisualStyleBackColor = True
        Me.chkNone.Visible = False
        '
        'chkAccount
        '
        Me.chkAccount.AutoSize = True
        Me.chkAccount.Enabled = False
        Me.chkAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAccount.Location = New System.Drawing.Point(882, 89)
        Me.chkAccount.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAccount.Name = "chkAccount"
        Me.chkAccount.Size = New System.Drawing.Size(262, 24)
        Me.chkAccount.TabIndex = 702
        Me.chkAccount.Text = "Show letter on Account Screen"
        Me.chkAccount.UseVisualStyleBackColor = True
        '
        'chkOtherAddress
        '
        Me.chkOtherAddress.AutoSize = True
        Me.chkOtherAddress.Enabled = False
        Me.chkOtherAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOtherAddress.Location = New System.Drawing.Point(882, 34)
        Me.chkOtherAddress.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherAddress.Name = "chkOtherAddress"
        Me.chkOtherAddress.Size = New System.Drawing.Size(310, 24)
        Me.chkOtherAddress.TabIndex = 701
        Me.chkOtherAddress.Text = "Show letter on Other Address Screen"
        Me.chkOtherAddress.UseVisualStyleBackColor = True
        Me.chkOtherAddress.Visible = False
        '
        'chkCourtSheriff
        '
        Me.chkCourtSheriff.AutoSize = True
        Me.chkCourtSheriff.Enabled = False
        Me.chkCourtSheriff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCourtSheriff.Location = New System.Drawing.Point(882, 6)
        Me.chkCourtSheriff.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCourtSheriff.Name = "chkCourtSheriff"
        Me.chkCourtSheriff.Size = New System.Drawing.Size(296, 24)
        Me.chkCourtSheriff.TabIndex = 700
        Me.chkCourtSheriff.Text = "Show letter on Court/Sheriff Screen"
        Me.chkCourtSheriff.UseVisualStyleBackColor = True
        Me.chkCourtSheriff.Visible = False
        '
        'txtLetterPath
        '
        Me.txtLetterPath.AcceptsReturn = True
        Me.txtLetterPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtLetterPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLetterPath.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLetterPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLetterPath.Location = New System.Drawing.Point(756, 112)
        Me.txtLetterPath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLetterPath.MaxLength = 50
        Me.txtLetterPath.Name = "txtLetterPath"
        Me.txtLetterPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLetterPath.Size = New System.Drawing.Size(104, 26)
        Me.txtLetterPath.TabIndex = 672
        Me.txtLetterPath.Visible = False
        '
        'lblLetterPath
        '
        Me.lblLetterPath.BackColor = System.Drawing.SystemColors.Info
        Me.lblLetterPath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLetterPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLetterPath.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLetterPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLetterPath.Location = New System.Drawing.Point(386, 49)
        Me.lblLetterPath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLetterPath.Name = "lblLetterPath"
        Me.lblLetterPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLetterPath.Size = New System.Drawing.Size(475, 52)
        Me.lblLetterPath.TabIndex = 671
        Me.lblLetterPath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(386, 121)
        Me.Label181.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(180, 20)
        Me.Label181.TabIndex = 670
        Me.Label181.Text = "Enter the Letter Name:"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(386, 22)
        Me.Label180.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(97, 20)
        Me.Label180.TabIndex = 669
        Me.Label180.Text = "Letter Path:"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdNamePath
        '
        Me.cmdNamePath.Enabled = False
        Me.cmdNamePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNamePath.Location = New System.Drawing.Point(575, 10)
        Me.cmdNamePath.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNamePath.Name = "cmdNamePath"
        Me.cmdNamePath.Size = New System.Drawing.Size(265, 32)
        Me.cmdNamePath.TabIndex = 667
        Me.cmdNamePath.TabStop = False
        Me.cmdNamePath.Text = "Browse - Click to Select Letter"
        Me.cmdNamePath.UseVisualStyleBackColor = True
        '
        'txtLetterName
        '
        Me.txtLetterName.AcceptsReturn = True
        Me.txtLetterName.BackColor = System.Drawing.SystemColors.Window
        Me.txtLetterName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLetterName.Enabled = False
        Me.txtLetterName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLetterName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLetterName.Location = New System.Drawing.Point(386, 148)
        Me.txtLetterName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLetterName.MaxLength = 60
        Me.txtLetterName.Name = "txtLetterName"
        Me.txtLetterName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLetterName.Size = New System.Drawing.Size(474, 26)
        Me.txtLetterName.TabIndex = 666
        '
        'cmdDelete
        '
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(450, 485)
        Me.cmdDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(118, 42)
        Me.cmdDelete.TabIndex = 664
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "< < < - -"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(485, 180)
        Me.cmdNew.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(104, 39)
        Me.cmdNew.TabIndex = 663
        Me.cmdNew.TabStop = False
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'lstNameList
        '
        Me.lstNameList.BackColor = System.Drawing.SystemColors.Window
        Me.lstNameList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstNameList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNameList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstNameList.ItemHeight = 20
        Me.lstNameList.Location = New System.Drawing.Point(581, 292)
        Me.lstNameList.Margin = New System.Windows.Forms.Padding(4)
        Me.lstNameList.Name = "lstNameList"
        Me.lstNameList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNameList.Size = New System.Drawing.Size(383, 324)
        Me.lstNameList.Sorted = True
        Me.lstNameList.TabIndex = 662
        Me.lstNameList.TabStop = False
        '
        'cmdLetterSave
        '
        Me.cmdLetterSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLetterSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLetterSave.Enabled = False
        Me.cmdLetterSave.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLetterSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLetterSave.Location = New System.Drawing.Point(659, 180)
        Me.cmdLetterSave.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLetterSave.Name = "cmdLetterSave"
        Me.cmdLetterSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLetterSave.Size = New System.Drawing.Size(104, 39)
        Me.cmdLetterSave.TabIndex = 661
        Me.cmdLetterSave.TabStop = False
        Me.cmdLetterSave.Text = "Save"
        Me.cmdLetterSave.UseVisualStyleBackColor = True
        '
        'Label247
        '
        Me.Label247.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label247.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label247.Location = New System.Drawing.Point(8, 10)
        Me.Label247.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(371, 168)
        Me.Label247.TabIndex = 698
        Me.Label247.Text = resources.GetString("Label247.Text")
        Me.Label247.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabSearches
        '
        Me.TabSearches.BackColor = System.Drawing.Color.Transparent
        Me.TabSearches.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabSearches.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd01)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare01)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution01)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade01)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown01)
        Me.TabSearches.Controls.Add(Me.chkCollection01)
        Me.TabSearches.Controls.Add(Me.chkJudgment01)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd11)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd13)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd10)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd09)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd12)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd07)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd14)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd08)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd15)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd05)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd06)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd04)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd03)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare11)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare13)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare10)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare09)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare12)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare07)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare14)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare08)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare15)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare05)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare06)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare04)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare03)
        Me.TabSearches.Controls.Add(Me.chkIsDeadEnd02)
        Me.TabSearches.Controls.Add(Me.chkOnWelfare02)
        Me.TabSearches.Controls.Add(Me.Label64)
        Me.TabSearches.Controls.Add(Me.Label63)
        Me.TabSearches.Controls.Add(Me.Label62)
        Me.TabSearches.Controls.Add(Me.Label61)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution11)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution13)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution10)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution09)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution12)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution07)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution14)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution08)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution15)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution05)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution06)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution04)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution03)
        Me.TabSearches.Controls.Add(Me.chkActiveExecution02)
        Me.TabSearches.Controls.Add(Me.Label9)
        Me.TabSearches.Controls.Add(Me.Label10)
        Me.TabSearches.Controls.Add(Me.Label11)
        Me.TabSearches.Controls.Add(Me.Label12)
        Me.TabSearches.Controls.Add(Me.Label13)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade11)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade13)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade10)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade09)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade12)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade07)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade14)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade08)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade15)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade05)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade06)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade04)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade03)
        Me.TabSearches.Controls.Add(Me.chkPaymentsMade02)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown11)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown13)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown10)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown09)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown12)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown07)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown14)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown08)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown15)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown05)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown06)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown04)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown03)
        Me.TabSearches.Controls.Add(Me.chkAddressKnown02)
        Me.TabSearches.Controls.Add(Me.Label17)
        Me.TabSearches.Controls.Add(Me.chkCollection11)
        Me.TabSearches.Controls.Add(Me.chkCollection13)
        Me.TabSearches.Controls.Add(Me.chkCollection10)
        Me.TabSearches.Controls.Add(Me.chkCollection09)
        Me.TabSearches.Controls.Add(Me.chkJudgment08)
        Me.TabSearches.Controls.Add(Me.chkJudgment11)
        Me.TabSearches.Controls.Add(Me.chkJudgment12)
        Me.TabSearches.Controls.Add(Me.chkCollection12)
        Me.TabSearches.Controls.Add(Me.chkCollection07)
        Me.TabSearches.Controls.Add(Me.chkJudgment13)
        Me.TabSearches.Controls.Add(Me.chkJudgment10)
        Me.TabSearches.Controls.Add(Me.chkJudgment09)
        Me.TabSearches.Controls.Add(Me.chkJudgment14)
        Me.TabSearches.Controls.Add(Me.chkCollection14)
        Me.TabSearches.Controls.Add(Me.chkJudgment15)
        Me.TabSearches.Controls.Add(Me.chkCollection08)
        Me.TabSearches.Controls.Add(Me.chkJudgment05)
        Me.TabSearches.Controls.Add(Me.chkCollection15)
        Me.TabSearches.Controls.Add(Me.chkJudgment07)
        Me.TabSearches.Controls.Add(Me.chkCollection05)
        Me.TabSearches.Controls.Add(Me.chkJudgment06)
        Me.TabSearches.Controls.Add(Me.chkCollection06)
        Me.TabSearches.Controls.Add(Me.chkCollection04)
        Me.TabSearches.Controls.Add(Me.chkJudgment04)
        Me.TabSearches.Controls.Add(Me.chkJudgment03)
        Me.TabSearches.Controls.Add(Me.chkCollection03)
        Me.TabSearches.Controls.Add(Me.chkCollection02)
        Me.TabSearches.Controls.Add(Me.chkJudgment02)
        Me.TabSearches.Controls.Add(Me.txtSearch04_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch05_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch06_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch07_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch08_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch09_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch10_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch15_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch14_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch13_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch12_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch11_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch08)
        Me.TabSearches.Controls.Add(Me.txtSearch07)
        Me.TabSearches.Controls.Add(Me.txtSearch06)
        Me.TabSearches.Controls.Add(Me.txtSearch05)
        Me.TabSearches.Controls.Add(Me.txtSearch09)
        Me.TabSearches.Controls.Add(Me.txtSearch04)
        Me.TabSearches.Controls.Add(Me.txtSearch02)
        Me.TabSearches.Controls.Add(Me.txtSearch10)
        Me.TabSearches.Controls.Add(Me.txtSearch11)
        Me.TabSearches.Controls.Add(Me.txtSearch12)
        Me.TabSearches.Controls.Add(Me.txtSearch13)
        Me.TabSearches.Controls.Add(Me.txtSearch14)
        Me.TabSearches.Controls.Add(Me.txtSearch15)
        Me.TabSearches.Controls.Add(Me.txtSkipTrace_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch02_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch03_Days)
        Me.TabSearches.Controls.Add(Me.txtSearch03)
        Me.TabSearches.Controls.Add(Me.Label51)
        Me.TabSearches.Controls.Add(Me.Label50)
        Me.TabSearches.Controls.Add(Me.Label18)
        Me.TabSearches.Controls.Add(Me.Line12)
        Me.TabSearches.Controls.Add(Me.Line11)
        Me.TabSearches.Controls.Add(Me.Line10)
        Me.TabSearches.Controls.Add(Me.Line9)
        Me.TabSearches.Controls.Add(Me.Label25)
        Me.TabSearches.Controls.Add(Me.Label24)
        Me.TabSearches.Controls.Add(Me.Label23)
        Me.TabSearches.Controls.Add(Me.Label22)
        Me.TabSearches.Controls.Add(Me.Label21)
        Me.TabSearches.Controls.Add(Me.Label20)
        Me.TabSearches.Controls.Add(Me.Label19)
        Me.TabSearches.Controls.Add(Me.Label26)
        Me.TabSearches.Controls.Add(Me.Label52)
        Me.TabSearches.Controls.Add(Me.Label53)
        Me.TabSearches.Controls.Add(Me.Label54)
        Me.TabSearches.Controls.Add(Me.Label55)
        Me.TabSearches.Controls.Add(Me.Label56)
        Me.TabSearches.Controls.Add(Me.Label57)
        Me.TabSearches.Controls.Add(Me.Label58)
        Me.TabSearches.Controls.Add(Me.Label59)
        Me.TabSearches.Controls.Add(Me.Label60)
        Me.TabSearches.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSearches.Location = New System.Drawing.Point(4, 125)
        Me.TabSearches.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSearches.Name = "TabSearches"
        Me.TabSearches.Size = New System.Drawing.Size(1224, 640)
        Me.TabSearches.TabIndex = 3
        Me.TabSearches.Text = "  Searches  "
        Me.TabSearches.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd01
        '
        Me.chkIsDeadEnd01.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsDeadEnd01.Location = New System.Drawing.Point(1144, 110)
        Me.chkIsDeadEnd01.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd01.Name = "chkIsDeadEnd01"
        Me.chkIsDeadEnd01.Size = New System.Drawing.Size(19, 18)
        Me.chkIsDeadEnd01.TabIndex = 656
        Me.chkIsDeadEnd01.TabStop = False
        Me.chkIsDeadEnd01.UseVisualStyleBackColor = True
        '
        'chkOnWelfare01
        '
        Me.chkOnWelfare01.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOnWelfare01.Location = New System.Drawing.Point(1040, 110)
        Me.chkOnWelfare01.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare01.Name = "chkOnWelfare01"
        Me.chkOnWelfare01.Size = New System.Drawing.Size(19, 18)
        Me.chkOnWelfare01.TabIndex = 655
        Me.chkOnWelfare01.TabStop = False
        Me.chkOnWelfare01.UseVisualStyleBackColor = True
        '
        'chkActiveExecution01
        '
        Me.chkActiveExecution01.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActiveExecution01.Location = New System.Drawing.Point(922, 110)
        Me.chkActiveExecution01.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution01.Name = "chkActiveExecution01"
        Me.chkActiveExecution01.Size = New System.Drawing.Size(19, 18)
        Me.chkActiveExecution01.TabIndex = 654
        Me.chkActiveExecution01.TabStop = False
        Me.chkActiveExecution01.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade01
        '
        Me.chkPaymentsMade01.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPaymentsMade01.Location = New System.Drawing.Point(792, 110)
        Me.chkPaymentsMade01.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade01.Name = "chkPaymentsMade01"
        Me.chkPaymentsMade01.Size = New System.Drawing.Size(19, 18)
        Me.chkPaymentsMade01.TabIndex = 653
        Me.chkPaymentsMade01.TabStop = False
        Me.chkPaymentsMade01.UseVisualStyleBackColor = True
        '
        'chkAddressKnown01
        '
        Me.chkAddressKnown01.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddressKnown01.Location = New System.Drawing.Point(681, 110)
        Me.chkAddressKnown01.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown01.Name = "chkAddressKnown01"
        Me.chkAddressKnown01.Size = New System.Drawing.Size(19, 18)
        Me.chkAddressKnown01.TabIndex = 652
        Me.chkAddressKnown01.TabStop = False
        Me.chkAddressKnown01.UseVisualStyleBackColor = True
        '
        'chkCollection01
        '
        Me.chkCollection01.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCollection01.Location = New System.Drawing.Point(559, 110)
        Me.chkCollection01.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection01.Name = "chkCollection01"
        Me.chkCollection01.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection01.TabIndex = 651
        Me.chkCollection01.TabStop = False
        Me.chkCollection01.UseVisualStyleBackColor = True
        '
        'chkJudgment01
        '
        Me.chkJudgment01.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJudgment01.Location = New System.Drawing.Point(479, 110)
        Me.chkJudgment01.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment01.Name = "chkJudgment01"
        Me.chkJudgment01.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment01.TabIndex = 650
        Me.chkJudgment01.TabStop = False
        Me.chkJudgment01.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd11
        '
        Me.chkIsDeadEnd11.AutoSize = True
        Me.chkIsDeadEnd11.Location = New System.Drawing.Point(1144, 431)
        Me.chkIsDeadEnd11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd11.Name = "chkIsDeadEnd11"
        Me.chkIsDeadEnd11.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd11.TabIndex = 649
        Me.chkIsDeadEnd11.TabStop = False
        Me.chkIsDeadEnd11.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd13
        '
        Me.chkIsDeadEnd13.AutoSize = True
        Me.chkIsDeadEnd13.Location = New System.Drawing.Point(1144, 496)
        Me.chkIsDeadEnd13.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd13.Name = "chkIsDeadEnd13"
        Me.chkIsDeadEnd13.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd13.TabIndex = 648
        Me.chkIsDeadEnd13.TabStop = False
        Me.chkIsDeadEnd13.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd10
        '
        Me.chkIsDeadEnd10.AutoSize = True
        Me.chkIsDeadEnd10.Location = New System.Drawing.Point(1144, 400)
        Me.chkIsDeadEnd10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd10.Name = "chkIsDeadEnd10"
        Me.chkIsDeadEnd10.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd10.TabIndex = 647
        Me.chkIsDeadEnd10.TabStop = False
        Me.chkIsDeadEnd10.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd09
        '
        Me.chkIsDeadEnd09.AutoSize = True
        Me.chkIsDeadEnd09.Location = New System.Drawing.Point(1144, 368)
        Me.chkIsDeadEnd09.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd09.Name = "chkIsDeadEnd09"
    End Sub
End Class
