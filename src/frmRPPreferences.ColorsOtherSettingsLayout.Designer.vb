Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart15()
        '
        'txtState4
        '
        Me.txtState4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtState4.Location = New System.Drawing.Point(49, 449)
        Me.txtState4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtState4.MaxLength = 22
        Me.txtState4.Name = "txtState4"
        Me.txtState4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtState4.Size = New System.Drawing.Size(349, 26)
        Me.txtState4.TabIndex = 3
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(694, 326)
        Me.Label127.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(93, 17)
        Me.Label127.TabIndex = 1430
        Me.Label127.Text = "Interest Rate:"
        '
        'Label119
        '
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(46, 291)
        Me.Label119.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(360, 51)
        Me.Label119.TabIndex = 9
        Me.Label119.Text = "List your States here that are affected by regular interest rate changes:"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(561, 326)
        Me.Label126.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(96, 17)
        Me.Label126.TabIndex = 1429
        Me.Label126.Text = "Date Entered:"
        '
        'txtDate
        '
        Me.txtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.Location = New System.Drawing.Point(411, 195)
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDate.MaxLength = 10
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(86, 23)
        Me.txtDate.TabIndex = 4
        Me.txtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(430, 326)
        Me.Label125.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(93, 17)
        Me.Label125.TabIndex = 1428
        Me.Label125.Text = "Interest Date:"
        '
        'txtNewAPR
        '
        Me.txtNewAPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewAPR.Location = New System.Drawing.Point(511, 195)
        Me.txtNewAPR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewAPR.MaxLength = 7
        Me.txtNewAPR.Name = "txtNewAPR"
        Me.txtNewAPR.Size = New System.Drawing.Size(55, 23)
        Me.txtNewAPR.TabIndex = 5
        Me.txtNewAPR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label124
        '
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.Red
        Me.Label124.Location = New System.Drawing.Point(678, 274)
        Me.Label124.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(212, 44)
        Me.Label124.TabIndex = 1427
        Me.Label124.Text = "History"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(49, 172)
        Me.Label120.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(86, 17)
        Me.Label120.TabIndex = 1420
        Me.Label120.Text = "State Name:"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstHistory
        '
        Me.lstHistory.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstHistory.FormattingEnabled = True
        Me.lstHistory.ItemHeight = 17
        Me.lstHistory.Location = New System.Drawing.Point(428, 348)
        Me.lstHistory.Margin = New System.Windows.Forms.Padding(4)
        Me.lstHistory.Name = "lstHistory"
        Me.lstHistory.Size = New System.Drawing.Size(712, 174)
        Me.lstHistory.Sorted = True
        Me.lstHistory.TabIndex = 1426
        Me.lstHistory.TabStop = False
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(411, 172)
        Me.Label121.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(76, 17)
        Me.Label121.TabIndex = 1421
        Me.Label121.Text = "Start Date:"
        '
        'cmdSetRate
        '
        Me.cmdSetRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetRate.Location = New System.Drawing.Point(595, 190)
        Me.cmdSetRate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSetRate.Name = "cmdSetRate"
        Me.cmdSetRate.Size = New System.Drawing.Size(88, 34)
        Me.cmdSetRate.TabIndex = 1424
        Me.cmdSetRate.TabStop = False
        Me.cmdSetRate.Text = "Set Rate"
        Me.cmdSetRate.UseVisualStyleBackColor = True
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(511, 172)
        Me.Label122.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(71, 17)
        Me.Label122.TabIndex = 1422
        Me.Label122.Text = "New APR:"
        '
        'cboStateName
        '
        Me.cboStateName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStateName.FormattingEnabled = True
        Me.cboStateName.Location = New System.Drawing.Point(49, 195)
        Me.cboStateName.Margin = New System.Windows.Forms.Padding(4)
        Me.cboStateName.Name = "cboStateName"
        Me.cboStateName.Size = New System.Drawing.Size(349, 25)
        Me.cboStateName.Sorted = True
        Me.cboStateName.TabIndex = 4
        Me.cboStateName.TabStop = False
        '
        'Label342
        '
        Me.Label342.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label342.ForeColor = System.Drawing.Color.Red
        Me.Label342.Location = New System.Drawing.Point(1, 299)
        Me.Label342.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New System.Drawing.Size(1218, 38)
        Me.Label342.TabIndex = 1678
        Me.Label342.Text = "You Need an Internet Connection to Use This Feature!"
        Me.Label342.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabColors
        '
        Me.TabColors.BackColor = System.Drawing.Color.Transparent
        Me.TabColors.BackgroundImage = Global.GalteVan.My.Resources.Resources.lgrey016
        Me.TabColors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabColors.Controls.Add(Me.pnlColors)
        Me.TabColors.Controls.Add(Me.Label404)
        Me.TabColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabColors.Location = New System.Drawing.Point(4, 125)
        Me.TabColors.Margin = New System.Windows.Forms.Padding(4)
        Me.TabColors.Name = "TabColors"
        Me.TabColors.Size = New System.Drawing.Size(1224, 640)
        Me.TabColors.TabIndex = 4
        Me.TabColors.Text = "  Colors  "
        Me.TabColors.UseVisualStyleBackColor = True
        '
        'pnlColors
        '
        Me.pnlColors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlColors.Controls.Add(Me.Label173)
        Me.pnlColors.Controls.Add(Me.Label241)
        Me.pnlColors.Controls.Add(Me.cmdColor1)
        Me.pnlColors.Controls.Add(Me.Label239)
        Me.pnlColors.Controls.Add(Me.cmdColor4)
        Me.pnlColors.Controls.Add(Me.Label240)
        Me.pnlColors.Controls.Add(Me.cmdColor6)
        Me.pnlColors.Controls.Add(Me.cmdFont7)
        Me.pnlColors.Controls.Add(Me.cmdColor5)
        Me.pnlColors.Controls.Add(Me.cmdFont2)
        Me.pnlColors.Controls.Add(Me.cmdColor3)
        Me.pnlColors.Controls.Add(Me.cmdFont3)
        Me.pnlColors.Controls.Add(Me.cmdColor2)
        Me.pnlColors.Controls.Add(Me.cmdFont5)
        Me.pnlColors.Controls.Add(Me.cmdDefault2)
        Me.pnlColors.Controls.Add(Me.cmdFont6)
        Me.pnlColors.Controls.Add(Me.cmdDefault6)
        Me.pnlColors.Controls.Add(Me.cmdFont4)
        Me.pnlColors.Controls.Add(Me.cmdDefault4)
        Me.pnlColors.Controls.Add(Me.cmdFont1)
        Me.pnlColors.Controls.Add(Me.cmdDefault3)
        Me.pnlColors.Controls.Add(Me.cmdDefault5)
        Me.pnlColors.Controls.Add(Me.Label172)
        Me.pnlColors.Controls.Add(Me.cmdDefault1)
        Me.pnlColors.Controls.Add(Me.Label114)
        Me.pnlColors.Controls.Add(Me.cmdColor7)
        Me.pnlColors.Controls.Add(Me.Label113)
        Me.pnlColors.Controls.Add(Me.cmdDefault7)
        Me.pnlColors.Controls.Add(Me.Label112)
        Me.pnlColors.Controls.Add(Me.Label110)
        Me.pnlColors.Controls.Add(Me.Label111)
        Me.pnlColors.Location = New System.Drawing.Point(1, 1)
        Me.pnlColors.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlColors.Name = "pnlColors"
        Me.pnlColors.Size = New System.Drawing.Size(1212, 650)
        Me.pnlColors.TabIndex = 371
        '
        'Label173
        '
        Me.Label173.BackColor = System.Drawing.Color.Transparent
        Me.Label173.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label173.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label173.Location = New System.Drawing.Point(11, 108)
        Me.Label173.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label173.Name = "Label173"
        Me.Label173.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label173.Size = New System.Drawing.Size(252, 41)
        Me.Label173.TabIndex = 360
        Me.Label173.Text = "This is the color of a 'button' when your mouse cursor passes over it."
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.BackColor = System.Drawing.Color.Transparent
        Me.Label241.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label241.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label241.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label241.Location = New System.Drawing.Point(760, 114)
        Me.Label241.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label241.Name = "Label241"
        Me.Label241.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label241.Size = New System.Drawing.Size(241, 17)
        Me.Label241.TabIndex = 370
        Me.Label241.Text = "This is the FONT color of  a 'button'."
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdColor1
        '
        Me.cmdColor1.BackColor = System.Drawing.Color.Orange
        Me.cmdColor1.Location = New System.Drawing.Point(296, 138)
        Me.cmdColor1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor1.Name = "cmdColor1"
        Me.cmdColor1.Size = New System.Drawing.Size(88, 34)
        Me.cmdColor1.TabIndex = 103
        Me.cmdColor1.TabStop = False
        Me.cmdColor1.UseVisualStyleBackColor = False
        '
        'Label239
        '
        Me.Label239.AutoSize = True
        Me.Label239.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label239.Location = New System.Drawing.Point(614, 378)
        Me.Label239.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(128, 17)
        Me.Label239.TabIndex = 369
        Me.Label239.Text = "Windows Default"
        '
        'cmdColor4
        '
        Me.cmdColor4.BackColor = System.Drawing.Color.Aquamarine
        Me.cmdColor4.Location = New System.Drawing.Point(296, 258)
        Me.cmdColor4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor4.Name = "cmdColor4"
        Me.cmdColor4.Size = New System.Drawing.Size(88, 34)
        Me.cmdColor4.TabIndex = 104
        Me.cmdColor4.TabStop = False
        Me.cmdColor4.UseVisualStyleBackColor = False
        '
        'Label240
        '
        Me.Label240.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label240.Location = New System.Drawing.Point(621, 114)
        Me.Label240.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(112, 16)
        Me.Label240.TabIndex = 368
        Me.Label240.Text = "Font Color"
        Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdColor6
        '
        Me.cmdColor6.BackColor = System.Drawing.Color.Gold
        Me.cmdColor6.Location = New System.Drawing.Point(296, 338)
        Me.cmdColor6.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor6.Name = "cmdColor6"
        Me.cmdColor6.Size = New System.Drawing.Size(88, 34)
        Me.cmdColor6.TabIndex = 105
        Me.cmdColor6.TabStop = False
        Me.cmdColor6.UseVisualStyleBackColor = False
        '
        'cmdFont7
        '
        Me.cmdFont7.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFont7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont7.Location = New System.Drawing.Point(621, 400)
        Me.cmdFont7.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFont7.Name = "cmdFont7"
        Me.cmdFont7.Size = New System.Drawing.Size(138, 34)
        Me.cmdFont7.TabIndex = 367
        Me.cmdFont7.TabStop = False
        Me.cmdFont7.Text = "Color"
        Me.cmdFont7.UseVisualStyleBackColor = False
        '
        'cmdColor5
        '
        Me.cmdColor5.BackColor = System.Drawing.Color.Plum
        Me.cmdColor5.Location = New System.Drawing.Point(296, 298)
        Me.cmdColor5.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor5.Name = "cmdColor5"
        Me.cmdColor5.Size = New System.Drawing.Size(88, 34)
        Me.cmdColor5.TabIndex = 106
        Me.cmdColor5.TabStop = False
        Me.cmdColor5.UseVisualStyleBackColor = False
        '
        'cmdFont2
        '
        Me.cmdFont2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFont2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont2.ForeColor = System.Drawing.Color.Maroon
        Me.cmdFont2.Location = New System.Drawing.Point(621, 178)
        Me.cmdFont2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFont2.Name = "cmdFont2"
        Me.cmdFont2.Size = New System.Drawing.Size(138, 34)
        Me.cmdFont2.TabIndex = 366
        Me.cmdFont2.TabStop = False
        Me.cmdFont2.Text = "Color"
        Me.cmdFont2.UseVisualStyleBackColor = False
        '
        'cmdColor3
        '
        Me.cmdColor3.BackColor = System.Drawing.Color.LawnGreen
        Me.cmdColor3.Location = New System.Drawing.Point(296, 218)
        Me.cmdColor3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor3.Name = "cmdColor3"
        Me.cmdColor3.Size = New System.Drawing.Size(88, 34)
        Me.cmdColor3.TabIndex = 107
        Me.cmdColor3.TabStop = False
        Me.cmdColor3.UseVisualStyleBackColor = False
        '
        'cmdFont3
        '
        Me.cmdFont3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFont3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdFont3.Location = New System.Drawing.Point(621, 218)
        Me.cmdFont3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFont3.Name = "cmdFont3"
        Me.cmdFont3.Size = New System.Drawing.Size(138, 34)
        Me.cmdFont3.TabIndex = 365
        Me.cmdFont3.TabStop = False
        Me.cmdFont3.Text = "Color"
        Me.cmdFont3.UseVisualStyleBackColor = False
        '
        'cmdColor2
        '
        Me.cmdColor2.BackColor = System.Drawing.Color.Yellow
        Me.cmdColor2.Location = New System.Drawing.Point(296, 178)
        Me.cmdColor2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor2.Name = "cmdColor2"
        Me.cmdColor2.Size = New System.Drawing.Size(88, 34)
        Me.cmdColor2.TabIndex = 108
        Me.cmdColor2.TabStop = False
        Me.cmdColor2.UseVisualStyleBackColor = False
        '
        'cmdFont5
        '
        Me.cmdFont5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFont5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdFont5.Location = New System.Drawing.Point(621, 298)
        Me.cmdFont5.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFont5.Name = "cmdFont5"
        Me.cmdFont5.Size = New System.Drawing.Size(138, 34)
        Me.cmdFont5.TabIndex = 364
        Me.cmdFont5.TabStop = False
        Me.cmdFont5.Text = "Color"
        Me.cmdFont5.UseVisualStyleBackColor = False
        '
        'cmdDefault2
        '
        Me.cmdDefault2.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdDefault2.Location = New System.Drawing.Point(459, 178)
        Me.cmdDefault2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault2.Name = "cmdDefault2"
        Me.cmdDefault2.Size = New System.Drawing.Size(88, 34)
        Me.cmdDefault2.TabIndex = 109
        Me.cmdDefault2.TabStop = False
        Me.cmdDefault2.UseVisualStyleBackColor = False
        '
        'cmdFont6
        '
        Me.cmdFont6.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFont6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdFont6.Location = New System.Drawing.Point(621, 338)
        Me.cmdFont6.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFont6.Name = "cmdFont6"
        Me.cmdFont6.Size = New System.Drawing.Size(138, 34)
        Me.cmdFont6.TabIndex = 363
        Me.cmdFont6.TabStop = False
        Me.cmdFont6.Text = "Color"
        Me.cmdFont6.UseVisualStyleBackColor = False
        '
        'cmdDefault6
        '
        Me.cmdDefault6.BackColor = System.Drawing.Color.PeachPuff
        Me.cmdDefault6.Location = New System.Drawing.Point(459, 338)
        Me.cmdDefault6.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault6.Name = "cmdDefault6"
        Me.cmdDefault6.Size = New System.Drawing.Size(88, 34)
        Me.cmdDefault6.TabIndex = 110
        Me.cmdDefault6.TabStop = False
        Me.cmdDefault6.UseVisualStyleBackColor = False
        '
        'cmdFont4
        '
        Me.cmdFont4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFont4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont4.ForeColor = System.Drawing.Color.DarkTurquoise
        Me.cmdFont4.Location = New System.Drawing.Point(621, 258)
        Me.cmdFont4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFont4.Name = "cmdFont4"
        Me.cmdFont4.Size = New System.Drawing.Size(138, 34)
        Me.cmdFont4.TabIndex = 362
        Me.cmdFont4.TabStop = False
        Me.cmdFont4.Text = "Color"
        Me.cmdFont4.UseVisualStyleBackColor = False
        '
        'cmdDefault4
        '
        Me.cmdDefault4.BackColor = System.Drawing.Color.LightCyan
        Me.cmdDefault4.Location = New System.Drawing.Point(459, 258)
        Me.cmdDefault4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault4.Name = "cmdDefault4"
        Me.cmdDefault4.Size = New System.Drawing.Size(88, 34)
        Me.cmdDefault4.TabIndex = 111
        Me.cmdDefault4.TabStop = False
        Me.cmdDefault4.UseVisualStyleBackColor = False
        '
        'cmdFont1
        '
        Me.cmdFont1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFont1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFont1.ForeColor = System.Drawing.Color.Red
        Me.cmdFont1.Location = New System.Drawing.Point(621, 138)
        Me.cmdFont1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFont1.Name = "cmdFont1"
        Me.cmdFont1.Size = New System.Drawing.Size(138, 34)
        Me.cmdFont1.TabIndex = 361
        Me.cmdFont1.TabStop = False
        Me.cmdFont1.Text = "Color"
        Me.cmdFont1.UseVisualStyleBackColor = False
        '
        'cmdDefault3
        '
        Me.cmdDefault3.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdDefault3.Location = New System.Drawing.Point(459, 218)
        Me.cmdDefault3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault3.Name = "cmdDefault3"
        Me.cmdDefault3.Size = New System.Drawing.Size(88, 34)
        Me.cmdDefault3.TabIndex = 112
        Me.cmdDefault3.TabStop = False
        Me.cmdDefault3.UseVisualStyleBackColor = False
        '
        'cmdDefault5
        '
        Me.cmdDefault5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdDefault5.Location = New System.Drawing.Point(459, 298)
        Me.cmdDefault5.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault5.Name = "cmdDefault5"
        Me.cmdDefault5.Size = New System.Drawing.Size(88, 34)
        Me.cmdDefault5.TabIndex = 113
        Me.cmdDefault5.TabStop = False
        Me.cmdDefault5.UseVisualStyleBackColor = False
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.BackColor = System.Drawing.Color.Transparent
        Me.Label172.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label172.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label172.Location = New System.Drawing.Point(404, 85)
        Me.Label172.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label172.Name = "Label172"
        Me.Label172.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label172.Size = New System.Drawing.Size(197, 17)
        Me.Label172.TabIndex = 359
        Me.Label172.Text = "This is the color of  a 'button'."
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdDefault1
        '
        Me.cmdDefault1.BackColor = System.Drawing.Color.Transparent
        Me.cmdDefault1.Location = New System.Drawing.Point(459, 138)
        Me.cmdDefault1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault1.Name = "cmdDefault1"
        Me.cmdDefault1.Size = New System.Drawing.Size(88, 34)
        Me.cmdDefault1.TabIndex = 114
        Me.cmdDefault1.TabStop = False
        Me.cmdDefault1.UseVisualStyleBackColor = False
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(438, 378)
        Me.Label114.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(128, 17)
        Me.Label114.TabIndex = 123
        Me.Label114.Text = "Windows Default"
        '
        'cmdColor7
        '
        Me.cmdColor7.Location = New System.Drawing.Point(296, 400)
        Me.cmdColor7.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor7.Name = "cmdColor7"
        Me.cmdColor7.Size = New System.Drawing.Size(88, 34)
        Me.cmdColor7.TabIndex = 117
        Me.cmdColor7.TabStop = False
        Me.cmdColor7.UseVisualStyleBackColor = True
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(275, 378)
        Me.Label113.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(128, 17)
        Me.Label113.TabIndex = 122
        Me.Label113.Text = "Windows Default"
        '
        'cmdDefault7
        '
        Me.cmdDefault7.Location = New System.Drawing.Point(459, 400)
        Me.cmdDefault7.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault7.Name = "cmdDefault7"
        Me.cmdDefault7.Size = New System.Drawing.Size(88, 34)
        Me.cmdDefault7.TabIndex = 118
        Me.cmdDefault7.TabStop = False
        Me.cmdDefault7.UseVisualStyleBackColor = True
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(435, 114)
        Me.Label112.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(137, 17)
        Me.Label112.TabIndex = 121
        Me.Label112.Text = "Background Color"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(284, 114)
        Me.Label110.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(115, 17)
        Me.Label110.TabIndex = 119
        Me.Label110.Text = "Highlight Color"
        '
        'Label111
        '
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Red
        Me.Label111.Location = New System.Drawing.Point(296, 24)
        Me.Label111.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(438, 30)
        Me.Label111.TabIndex = 120
        Me.Label111.Text = "Button Colors"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label404
        '
        Me.Label404.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label404.ForeColor = System.Drawing.Color.Red
        Me.Label404.Location = New System.Drawing.Point(190, 295)
        Me.Label404.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label404.Name = "Label404"
        Me.Label404.Size = New System.Drawing.Size(842, 79)
        Me.Label404.TabIndex = 1679
        Me.Label404.Text = "You Have Logged In From a Remote Computer - This is a Local Computer Feature!"
        Me.Label404.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabOther
        '
        Me.TabOther.BackColor = System.Drawing.Color.Transparent
        Me.TabOther.BackgroundImage = Global.GalteVan.My.Resources.Resources.lgrey016
        Me.TabOther.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabOther.Controls.Add(Me.pnlOther)
        Me.TabOther.Controls.Add(Me.Label403)
        Me.TabOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabOther.Location = New System.Drawing.Point(4, 125)
        Me.TabOther.Margin = New System.Windows.Forms.Padding(4)
        Me.TabOther.Name = "TabOther"
        Me.TabOther.Size = New System.Drawing.Size(1224, 640)
        Me.TabOther.TabIndex = 7
        Me.TabOther.Text = "  Other  "
        Me.TabOther.UseVisualStyleBackColor = True
        '
        'pnlOther
        '
        Me.pnlOther.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOther.Controls.Add(Me.lblJDMonthly)
        Me.pnlOther.Controls.Add(Me.Label243)
        Me.pnlOther.Controls.Add(Me.lblGarnisheeMonthly)
        Me.pnlOther.Controls.Add(Me.Label142)
        Me.pnlOther.Controls.Add(Me.Label382)
        Me.pnlOther.Controls.Add(Me.txtDBPathMain)
        Me.pnlOther.Controls.Add(Me.cboJDMonthly)
        Me.pnlOther.Controls.Add(Me.cmdPathMain)
        Me.pnlOther.Controls.Add(Me.cboGarnisheeMonthly)
        Me.pnlOther.Controls.Add(Me.Label163)
        Me.pnlOther.Controls.Add(Me.Label380)
        Me.pnlOther.Controls.Add(Me.txtDBPathBackUp)
        Me.pnlOther.Controls.Add(Me.Label381)
        Me.pnlOther.Controls.Add(Me.cmdPathBK)
        Me.pnlOther.Controls.Add(Me.chkDontVerify)
        Me.pnlOther.Controls.Add(Me.chkUseBackUp)
        Me.pnlOther.Controls.Add(Me.Label319)
        Me.pnlOther.Controls.Add(Me.cboListDefault)
        Me.pnlOther.Controls.Add(Me.txtSettlement)
        Me.pnlOther.Controls.Add(Me.txtColCaseNumberPrefix)
        Me.pnlOther.Controls.Add(Me.Label254)
        Me.pnlOther.Controls.Add(Me.Label166)
        Me.pnlOther.Controls.Add(Me.cboPayAsYouGo)
        Me.pnlOther.Controls.Add(Me.txtAccountClosed)
        Me.pnlOther.Controls.Add(Me.cboJDStatementofAccount)
        Me.pnlOther.Controls.Add(Me.Label168)
        Me.pnlOther.Controls.Add(Me.Label167)
        Me.pnlOther.Controls.Add(Me.txtAccountPurged)
        Me.pnlOther.Controls.Add(Me.cmdDeleteCreditors)
        Me.pnlOther.Controls.Add(Me.Label169)
        Me.pnlOther.Controls.Add(Me.cboJCPayments)
        Me.pnlOther.Controls.Add(Me.txtJDPurged)
        Me.pnlOther.Controls.Add(Me.cmdDeleteDebtors)
        Me.pnlOther.Controls.Add(Me.Label170)
        Me.pnlOther.Controls.Add(Me.lblPayAsYouGo)
        Me.pnlOther.Controls.Add(Me.txtVerifyDays)
        Me.pnlOther.Controls.Add(Me.lblJDStatementofAccount)
        Me.pnlOther.Controls.Add(Me.Label171)
        Me.pnlOther.Controls.Add(Me.lblJCMonthlyStatement)
        Me.pnlOther.Controls.Add(Me.Label175)
        Me.pnlOther.Controls.Add(Me.Label242)
        Me.pnlOther.Controls.Add(Me.Label252)
        Me.pnlOther.Controls.Add(Me.lblJCPayments)
        Me.pnlOther.Controls.Add(Me.cmdDeleteAccounts)
        Me.pnlOther.Controls.Add(Me.Label253)
        Me.pnlOther.Controls.Add(Me.lblJCStatusReport)
        Me.pnlOther.Controls.Add(Me.cboJCStatusReport)
        Me.pnlOther.Controls.Add(Me.txtExpiringAgreement)
        Me.pnlOther.Controls.Add(Me.cmdPathUser)
        Me.pnlOther.Controls.Add(Me.Label255)
        Me.pnlOther.Controls.Add(Me.cboJCStatementofAccount)
        Me.pnlOther.Controls.Add(Me.Label177)
        Me.pnlOther.Controls.Add(Me.lblJCStatementofAccount)
        Me.pnlOther.Controls.Add(Me.Label246)
        Me.pnlOther.Controls.Add(Me.txtDBPathUsers)
        Me.pnlOther.Controls.Add(Me.txtExpiringSOL)
        Me.pnlOther.Controls.Add(Me.Label244)
        Me.pnlOther.Controls.Add(Me.Label245)
        Me.pnlOther.Controls.Add(Me.Label256)
        Me.pnlOther.Controls.Add(Me.Label178)
        Me.pnlOther.Controls.Add(Me.cboJCMonthlyStatement)
        Me.pnlOther.Location = New System.Drawing.Point(1, 1)
        Me.pnlOther.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlOther.Name = "pnlOther"
        Me.pnlOther.Size = New System.Drawing.Size(1212, 650)
        Me.pnlOther.TabIndex = 3031
        '
        'lblJDMonthly
        '
        Me.lblJDMonthly.BackColor = System.Drawing.SystemColors.Info
        Me.lblJDMonthly.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJDMonthly.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJDMonthly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJDMonthly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJDMonthly.Location = New System.Drawing.Point(21, 84)
        Me.lblJDMonthly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJDMonthly.Name = "lblJDMonthly"
        Me.lblJDMonthly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJDMonthly.Size = New System.Drawing.Size(34, 28)
        Me.lblJDMonthly.TabIndex = 3030
        Me.lblJDMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblJDMonthly.Visible = False
        '
        'Label243
        '
        Me.Label243.BackColor = System.Drawing.Color.Transparent
        Me.Label243.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label243.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label243.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label243.Location = New System.Drawing.Point(21, 134)
        Me.Label243.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label243.Name = "Label243"
        Me.Label243.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label243.Size = New System.Drawing.Size(444, 19)
        Me.Label243.TabIndex = 677
        Me.Label243.Text = "Creditor Statment Used On Payment Tab - Pay As You Go:"
        Me.Label243.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGarnisheeMonthly
        '
        Me.lblGarnisheeMonthly.BackColor = System.Drawing.SystemColors.Info
        Me.lblGarnisheeMonthly.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGarnisheeMonthly.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGarnisheeMonthly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarnisheeMonthly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGarnisheeMonthly.Location = New System.Drawing.Point(21, 84)
        Me.lblGarnisheeMonthly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGarnisheeMonthly.Name = "lblGarnisheeMonthly"
        Me.lblGarnisheeMonthly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGarnisheeMonthly.Size = New System.Drawing.Size(34, 28)
        Me.lblGarnisheeMonthly.TabIndex = 3029
        Me.lblGarnisheeMonthly.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGarnisheeMonthly.Visible = False
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.Color.Transparent
        Me.Label142.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label142.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label142.Location = New System.Drawing.Point(235, 40)
        Me.Label142.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label142.Name = "Label142"
        Me.Label142.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label142.Size = New System.Drawing.Size(340, 41)
        Me.Label142.TabIndex = 358
        Me.Label142.Text = "Path to Main Database: (use only if accessing a server)   RecoveryProData.mdb"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label142.Visible = False
        '
        'Label382
        '
        Me.Label382.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label382.Location = New System.Drawing.Point(235, 84)
        Me.Label382.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label382.Name = "Label382"
        Me.Label382.Size = New System.Drawing.Size(340, 2)
        Me.Label382.TabIndex = 3028
        Me.Label382.Visible = False
        '
        'txtDBPathMain
        '
        Me.txtDBPathMain.BackColor = System.Drawing.SystemColors.Window
        Me.txtDBPathMain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDBPathMain.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDBPathMain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBPathMain.Location = New System.Drawing.Point(582, 42)
        Me.txtDBPathMain.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDBPathMain.MaxLength = 0
        Me.txtDBPathMain.Name = "txtDBPathMain"
        Me.txtDBPathMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDBPathMain.Size = New System.Drawing.Size(415, 26)
        Me.txtDBPathMain.TabIndex = 0
        Me.txtDBPathMain.Visible = False
        '
        'cboJDMonthly
        '
        Me.cboJDMonthly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJDMonthly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJDMonthly.FormattingEnabled = True
        Me.cboJDMonthly.Items.AddRange(New Object() {"Statement - Style 1", "Statement - Custom Header; Style 1"})
        Me.cboJDMonthly.Location = New System.Drawing.Point(21, 565)
        Me.cboJDMonthly.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJDMonthly.Name = "cboJDMonthly"
        Me.cboJDMonthly.Size = New System.Drawing.Size(424, 26)
        Me.cboJDMonthly.TabIndex = 3027
        Me.cboJDMonthly.TabStop = False
        '
        'cmdPathMain
        '
        Me.cmdPathMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPathMain.Location = New System.Drawing.Point(1011, 39)
        Me.cmdPathMain.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPathMain.Name = "cmdPathMain"
        Me.cmdPathMain.Size = New System.Drawing.Size(160, 32)
        Me.cmdPathMain.TabIndex = 510
        Me.cmdPathMain.TabStop = False
        Me.cmdPathMain.Text = "Browse"
        Me.cmdPathMain.UseVisualStyleBackColor = True
        Me.cmdPathMain.Visible = False
        '
        'cboGarnisheeMonthly
        '
        Me.cboGarnisheeMonthly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGarnisheeMonthly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGarnisheeMonthly.FormattingEnabled = True
        Me.cboGarnisheeMonthly.Items.AddRange(New Object() {"Statement - Style 1", "Statement - Custom Header; Style 1"})
        Me.cboGarnisheeMonthly.Location = New System.Drawing.Point(21, 506)
        Me.cboGarnisheeMonthly.Margin = New System.Windows.Forms.Padding(4)
        Me.cboGarnisheeMonthly.Name = "cboGarnisheeMonthly"
        Me.cboGarnisheeMonthly.Size = New System.Drawing.Size(424, 26)
        Me.cboGarnisheeMonthly.TabIndex = 3026
        Me.cboGarnisheeMonthly.TabStop = False
        '
        'Label163
        '
        Me.Label163.BackColor = System.Drawing.Color.Transparent
        Me.Label163.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label163.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label163.Location = New System.Drawing.Point(158, 91)
        Me.Label163.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label163.Name = "Label163"
        Me.Label163.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label163.Size = New System.Drawing.Size(418, 19)
        Me.Label163.TabIndex = 515
        Me.Label163.Text = "Path to Backup Copy:   RecoveryProBK.mdb"
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label380
        '
        Me.Label380.BackColor = System.Drawing.Color.Transparent
        Me.Label380.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label380.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label380.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label380.Location = New System.Drawing.Point(21, 486)
        Me.Label380.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label380.Name = "Label380"
        Me.Label380.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label380.Size = New System.Drawing.Size(444, 19)
        Me.Label380.TabIndex = 3024
        Me.Label380.Text = "Monthly Statement to Garnishees"
        Me.Label380.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDBPathBackUp
        '
        Me.txtDBPathBackUp.AcceptsReturn = True
        Me.txtDBPathBackUp.BackColor = System.Drawing.SystemColors.Window
        Me.txtDBPathBackUp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDBPathBackUp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDBPathBackUp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBPathBackUp.Location = New System.Drawing.Point(582, 86)
        Me.txtDBPathBackUp.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDBPathBackUp.MaxLength = 0
        Me.txtDBPathBackUp.Name = "txtDBPathBackUp"
        Me.txtDBPathBackUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDBPathBackUp.Size = New System.Drawing.Size(415, 26)
        Me.txtDBPathBackUp.TabIndex = 1
        '
        'Label381
        '
        Me.Label381.BackColor = System.Drawing.Color.Transparent
        Me.Label381.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label381.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label381.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label381.Location = New System.Drawing.Point(21, 545)
        Me.Label381.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label381.Name = "Label381"
        Me.Label381.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label381.Size = New System.Drawing.Size(444, 19)
        Me.Label381.TabIndex = 3025
        Me.Label381.Text = "Monthly Statement to Debtors"
        Me.Label381.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdPathBK
        '
        Me.cmdPathBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPathBK.Location = New System.Drawing.Point(1011, 84)
        Me.cmdPathBK.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPathBK.Name = "cmdPathBK"
        Me.cmdPathBK.Size = New System.Drawing.Size(160, 32)
        Me.cmdPathBK.TabIndex = 516
        Me.cmdPathBK.TabStop = False
        Me.cmdPathBK.Text = "Browse"
        Me.cmdPathBK.UseVisualStyleBackColor = True
        '
        'chkDontVerify
        '
        Me.chkDontVerify.AutoSize = True
        Me.chkDontVerify.BackColor = System.Drawing.Color.Transparent
        Me.chkDontVerify.Location = New System.Drawing.Point(776, 582)
        Me.chkDontVerify.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDontVerify.Name = "chkDontVerify"
        Me.chkDontVerify.Size = New System.Drawing.Size(408, 21)
        Me.chkDontVerify.TabIndex = 3023
        Me.chkDontVerify.TabStop = False
        Me.chkDontVerify.Text = "Don't verify addresses for DEAD END or WELFARE Debtors"
        Me.chkDontVerify.UseVisualStyleBackColor = False
        '
        'chkUseBackUp
        '
        Me.chkUseBackUp.AutoSize = True
        Me.chkUseBackUp.BackColor = System.Drawing.Color.Transparent
        Me.chkUseBackUp.Location = New System.Drawing.Point(582, 124)
        Me.chkUseBackUp.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUseBackUp.Name = "chkUseBackUp"
        Me.chkUseBackUp.Size = New System.Drawing.Size(138, 21)
        Me.chkUseBackUp.TabIndex = 517
        Me.chkUseBackUp.TabStop = False
        Me.chkUseBackUp.Text = "Use Live BackUp"
        Me.chkUseBackUp.UseVisualStyleBackColor = False
        '
        'Label319
        '
        Me.Label319.AutoSize = True
        Me.Label319.BackColor = System.Drawing.Color.Transparent
        Me.Label319.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label319.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label319.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label319.Location = New System.Drawing.Point(802, 515)
        Me.Label319.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label319.Name = "Label319"
        Me.Label319.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label319.Size = New System.Drawing.Size(211, 17)
        Me.Label319.TabIndex = 3022
        Me.Label319.Text = "% for Default Settlement Offers"
        Me.Label319.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboListDefault
        '
        Me.cboListDefault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboListDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboListDefault.FormattingEnabled = True
        Me.cboListDefault.Items.AddRange(New Object() {"Active Debtors / Creditors", "Assigned", "Closed", "Collections", "Contracts Out", "Judgments", "Pending BKs", "Pending Judgments", "Purged", "Satisfied", "Solicitations", "User Defined 1", "User Defined 2", "User Defined 3"})
        Me.cboListDefault.Location = New System.Drawing.Point(488, 405)
        Me.cboListDefault.Margin = New System.Windows.Forms.Padding(4)
        Me.cboListDefault.MaxDropDownItems = 12
        Me.cboListDefault.Name = "cboListDefault"
        Me.cboListDefault.Size = New System.Drawing.Size(259, 32)
        Me.cboListDefault.Sorted = True
        Me.cboListDefault.TabIndex = 519
        Me.cboListDefault.TabStop = False
        '
        'txtSettlement
        '
        Me.txtSettlement.BackColor = System.Drawing.SystemColors.Window
        Me.txtSettlement.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSettlement.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSettlement.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSettlement.Location = New System.Drawing.Point(764, 510)
        Me.txtSettlement.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSettlement.MaxLength = 3
        Me.txtSettlement.Name = "txtSettlement"
        Me.txtSettlement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSettlement.Size = New System.Drawing.Size(35, 26)
        Me.txtSettlement.TabIndex = 12
        Me.txtSettlement.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtColCaseNumberPrefix
        '
        Me.txtColCaseNumberPrefix.BackColor = System.Drawing.SystemColors.Window
        Me.txtColCaseNumberPrefix.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtColCaseNumberPrefix.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColCaseNumberPrefix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColCaseNumberPrefix.Location = New System.Drawing.Point(885, 240)
        Me.txtColCaseNumberPrefix.Margin = New System.Windows.Forms.Padding(4)
        Me.txtColCaseNumberPrefix.MaxLength = 10
        Me.txtColCaseNumberPrefix.Name = "txtColCaseNumberPrefix"
        Me.txtColCaseNumberPrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtColCaseNumberPrefix.Size = New System.Drawing.Size(99, 26)
        Me.txtColCaseNumberPrefix.TabIndex = 5
        '
        'Label254
        '
        Me.Label254.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label254.Location = New System.Drawing.Point(11, 602)
        Me.Label254.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(464, 4)
        Me.Label254.TabIndex = 695
        '
        'Label166
        '
        Me.Label166.BackColor = System.Drawing.Color.Transparent
        Me.Label166.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label166.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label166.Location = New System.Drawing.Point(722, 245)
        Me.Label166.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label166.Name = "Label166"
        Me.Label166.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label166.Size = New System.Drawing.Size(155, 19)
        Me.Label166.TabIndex = 596
        Me.Label166.Text = "Collection Prefix:"
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPayAsYouGo
        '
        Me.cboPayAsYouGo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayAsYouGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPayAsYouGo.FormattingEnabled = True
        Me.cboPayAsYouGo.Items.AddRange(New Object() {"Statement - Style 1", "Statement - Custom Header; Style 1"})
        Me.cboPayAsYouGo.Location = New System.Drawing.Point(21, 154)
        Me.cboPayAsYouGo.Margin = New System.Windows.Forms.Padding(4)
        Me.cboPayAsYouGo.Name = "cboPayAsYouGo"
        Me.cboPayAsYouGo.Size = New System.Drawing.Size(424, 26)
        Me.cboPayAsYouGo.TabIndex = 3015
        Me.cboPayAsYouGo.TabStop = False
        '
        'txtAccountClosed
        '
        Me.txtAccountClosed.BackColor = System.Drawing.SystemColors.Window
        Me.txtAccountClosed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAccountClosed.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountClosed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAccountClosed.Location = New System.Drawing.Point(764, 360)
        Me.txtAccountClosed.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccountClosed.MaxLength = 2
        Me.txtAccountClosed.Name = "txtAccountClosed"
        Me.txtAccountClosed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAccountClosed.Size = New System.Drawing.Size(26, 26)
        Me.txtAccountClosed.TabIndex = 8
        Me.txtAccountClosed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboJDStatementofAccount
        '
        Me.cboJDStatementofAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJDStatementofAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJDStatementofAccount.FormattingEnabled = True
        Me.cboJDStatementofAccount.Items.AddRange(New Object() {"Statement - Style 1", "Statement - Custom Header; Style 1"})
        Me.cboJDStatementofAccount.Location = New System.Drawing.Point(21, 448)
        Me.cboJDStatementofAccount.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJDStatementofAccount.Name = "cboJDStatementofAccount"
        Me.cboJDStatementofAccount.Size = New System.Drawing.Size(424, 26)
        Me.cboJDStatementofAccount.TabIndex = 3020
        Me.cboJDStatementofAccount.TabStop = False
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.BackColor = System.Drawing.Color.Transparent
        Me.Label168.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label168.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label168.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label168.Location = New System.Drawing.Point(802, 365)
        Me.Label168.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label168.Name = "Label168"
        Me.Label168.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label168.Size = New System.Drawing.Size(353, 17)
        Me.Label168.TabIndex = 598
        Me.Label168.Text = "Years after an account is closed prior to being purged"
        Me.Label168.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label167
        '
        Me.Label167.BackColor = System.Drawing.Color.Transparent
        Me.Label167.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label167.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label167.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label167.Location = New System.Drawing.Point(21, 310)
        Me.Label167.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label167.Name = "Label167"
        Me.Label167.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label167.Size = New System.Drawing.Size(444, 19)
        Me.Label167.TabIndex = 591
        Me.Label167.Text = "Creditor Status Report - All Accounts For Creditor:"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAccountPurged
        '
        Me.txtAccountPurged.BackColor = System.Drawing.SystemColors.Window
        Me.txtAccountPurged.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAccountPurged.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountPurged.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAccountPurged.Location = New System.Drawing.Point(764, 398)
        Me.txtAccountPurged.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAccountPurged.MaxLength = 2
        Me.txtAccountPurged.Name = "txtAccountPurged"
        Me.txtAccountPurged.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAccountPurged.Size = New System.Drawing.Size(26, 26)
        Me.txtAccountPurged.TabIndex = 8
        Me.txtAccountPurged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdDeleteCreditors
        '
        Me.cmdDeleteCreditors.AutoSize = True
        Me.cmdDeleteCreditors.Enabled = False
        Me.cmdDeleteCreditors.Location = New System.Drawing.Point(491, 541)
        Me.cmdDeleteCreditors.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDeleteCreditors.Name = "cmdDeleteCreditors"
        Me.cmdDeleteCreditors.Size = New System.Drawing.Size(216, 34)
        Me.cmdDeleteCreditors.TabIndex = 617
        Me.cmdDeleteCreditors.Text = "Delete InActive Creditors"
        Me.cmdDeleteCreditors.UseVisualStyleBackColor = True
        Me.cmdDeleteCreditors.Visible = False
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.BackColor = System.Drawing.Color.Transparent
        Me.Label169.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label169.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label169.Location = New System.Drawing.Point(802, 402)
        Me.Label169.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label169.Name = "Label169"
        Me.Label169.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label169.Size = New System.Drawing.Size(330, 17)
        Me.Label169.TabIndex = 600
        Me.Label169.Text = "Years before a purged account is deleted for good"
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboJCPayments
        '
        Me.cboJCPayments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJCPayments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJCPayments.FormattingEnabled = True
        Me.cboJCPayments.Items.AddRange(New Object() {"Statement - Style 1", "Statement - Custom Header; Style 1"})
        Me.cboJCPayments.Location = New System.Drawing.Point(21, 389)
        Me.cboJCPayments.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJCPayments.Name = "cboJCPayments"
        Me.cboJCPayments.Size = New System.Drawing.Size(424, 26)
        Me.cboJCPayments.TabIndex = 3019
        Me.cboJCPayments.TabStop = False
        '
        'txtJDPurged
        '
        Me.txtJDPurged.BackColor = System.Drawing.SystemColors.Window
        Me.txtJDPurged.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJDPurged.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJDPurged.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtJDPurged.Location = New System.Drawing.Point(764, 435)
        Me.txtJDPurged.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJDPurged.MaxLength = 2
        Me.txtJDPurged.Name = "txtJDPurged"
        Me.txtJDPurged.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJDPurged.Size = New System.Drawing.Size(26, 26)
        Me.txtJDPurged.TabIndex = 10
        Me.txtJDPurged.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdDeleteDebtors
        '
        Me.cmdDeleteDebtors.AutoSize = True
        Me.cmdDeleteDebtors.Enabled = False
        Me.cmdDeleteDebtors.Location = New System.Drawing.Point(491, 505)
        Me.cmdDeleteDebtors.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDeleteDebtors.Name = "cmdDeleteDebtors"
        Me.cmdDeleteDebtors.Size = New System.Drawing.Size(208, 34)
        Me.cmdDeleteDebtors.TabIndex = 616
        Me.cmdDeleteDebtors.Text = "Delete InActive Debtors"
        Me.cmdDeleteDebtors.UseVisualStyleBackColor = True
        Me.cmdDeleteDebtors.Visible = False
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.BackColor = System.Drawing.Color.Transparent
        Me.Label170.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label170.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label170.Location = New System.Drawing.Point(802, 440)
        Me.Label170.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label170.Name = "Label170"
        Me.Label170.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label170.Size = New System.Drawing.Size(262, 17)
        Me.Label170.TabIndex = 602
        Me.Label170.Text = "Years before deleting an inactive debtor"
        Me.Label170.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPayAsYouGo
        '
        Me.lblPayAsYouGo.BackColor = System.Drawing.SystemColors.Info
    End Sub

End Class
