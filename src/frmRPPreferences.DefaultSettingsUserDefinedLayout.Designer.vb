Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPPreferences))
        Me.txtAgreeDays.Location = New System.Drawing.Point(29, 362)
        Me.txtAgreeDays.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgreeDays.MaxLength = 3
        Me.txtAgreeDays.Name = "txtAgreeDays"
        Me.txtAgreeDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAgreeDays.Size = New System.Drawing.Size(26, 26)
        Me.txtAgreeDays.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(838, 269)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(105, 21)
        Me.Label15.TabIndex = 358
        Me.Label15.Text = "My Fee %"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label236
        '
        Me.Label236.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label236.Location = New System.Drawing.Point(16, 512)
        Me.Label236.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(566, 4)
        Me.Label236.TabIndex = 626
        '
        'txtCourt
        '
        Me.txtCourt.AcceptsReturn = True
        Me.txtCourt.BackColor = System.Drawing.SystemColors.Window
        Me.txtCourt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCourt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCourt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCourt.Location = New System.Drawing.Point(602, 95)
        Me.txtCourt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCourt.MaxLength = 50
        Me.txtCourt.Name = "txtCourt"
        Me.txtCourt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCourt.Size = New System.Drawing.Size(574, 26)
        Me.txtCourt.TabIndex = 5
        '
        'Label235
        '
        Me.Label235.BackColor = System.Drawing.Color.Transparent
        Me.Label235.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label235.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label235.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label235.Location = New System.Drawing.Point(29, 79)
        Me.Label235.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label235.Name = "Label235"
        Me.Label235.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label235.Size = New System.Drawing.Size(511, 39)
        Me.Label235.TabIndex = 625
        Me.Label235.Text = "Agreement Company Name:  Ex: My Name d/b/a My Business or My Business, LLC."
        Me.Label235.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(761, 234)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(256, 21)
        Me.Label16.TabIndex = 359
        Me.Label16.Text = "Judgments / Collections"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtAgreeCompany
        '
        Me.txtAgreeCompany.AcceptsReturn = True
        Me.txtAgreeCompany.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgreeCompany.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAgreeCompany.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgreeCompany.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAgreeCompany.Location = New System.Drawing.Point(29, 124)
        Me.txtAgreeCompany.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgreeCompany.MaxLength = 150
        Me.txtAgreeCompany.Name = "txtAgreeCompany"
        Me.txtAgreeCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAgreeCompany.Size = New System.Drawing.Size(506, 26)
        Me.txtAgreeCompany.TabIndex = 0
        '
        'txtState
        '
        Me.txtState.AcceptsReturn = True
        Me.txtState.BackColor = System.Drawing.SystemColors.Window
        Me.txtState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtState.Location = New System.Drawing.Point(754, 198)
        Me.txtState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtState.MaxLength = 21
        Me.txtState.Name = "txtState"
        Me.txtState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtState.Size = New System.Drawing.Size(243, 26)
        Me.txtState.TabIndex = 9
        '
        'Label237
        '
        Me.Label237.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label237.Location = New System.Drawing.Point(579, 15)
        Me.Label237.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(4, 501)
        Me.Label237.TabIndex = 627
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(596, 202)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(154, 19)
        Me.Label47.TabIndex = 360
        Me.Label47.Text = "State (Spelled Out):"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAgreeType
        '
        Me.txtAgreeType.AcceptsReturn = True
        Me.txtAgreeType.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgreeType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAgreeType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgreeType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAgreeType.Location = New System.Drawing.Point(29, 265)
        Me.txtAgreeType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgreeType.MaxLength = 50
        Me.txtAgreeType.Name = "txtAgreeType"
        Me.txtAgreeType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAgreeType.Size = New System.Drawing.Size(262, 26)
        Me.txtAgreeType.TabIndex = 2
        '
        'txtSOL_J
        '
        Me.txtSOL_J.AcceptsReturn = True
        Me.txtSOL_J.BackColor = System.Drawing.SystemColors.Window
        Me.txtSOL_J.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSOL_J.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSOL_J.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSOL_J.Location = New System.Drawing.Point(794, 334)
        Me.txtSOL_J.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSOL_J.MaxLength = 3
        Me.txtSOL_J.Name = "txtSOL_J"
        Me.txtSOL_J.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSOL_J.Size = New System.Drawing.Size(36, 26)
        Me.txtSOL_J.TabIndex = 12
        Me.txtSOL_J.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(602, 72)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(48, 17)
        Me.Label48.TabIndex = 361
        Me.Label48.Text = "Court:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAgreeState
        '
        Me.txtAgreeState.AcceptsReturn = True
        Me.txtAgreeState.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgreeState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAgreeState.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgreeState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAgreeState.Location = New System.Drawing.Point(29, 191)
        Me.txtAgreeState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAgreeState.MaxLength = 30
        Me.txtAgreeState.Name = "txtAgreeState"
        Me.txtAgreeState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAgreeState.Size = New System.Drawing.Size(262, 26)
        Me.txtAgreeState.TabIndex = 1
        '
        'txtCreditorsPercent_J
        '
        Me.txtCreditorsPercent_J.AcceptsReturn = True
        Me.txtCreditorsPercent_J.BackColor = System.Drawing.SystemColors.Window
        Me.txtCreditorsPercent_J.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCreditorsPercent_J.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditorsPercent_J.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCreditorsPercent_J.Location = New System.Drawing.Point(794, 300)
        Me.txtCreditorsPercent_J.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCreditorsPercent_J.MaxLength = 3
        Me.txtCreditorsPercent_J.Name = "txtCreditorsPercent_J"
        Me.txtCreditorsPercent_J.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCreditorsPercent_J.Size = New System.Drawing.Size(36, 26)
        Me.txtCreditorsPercent_J.TabIndex = 11
        Me.txtCreditorsPercent_J.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label238
        '
        Me.Label238.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label238.Location = New System.Drawing.Point(16, 15)
        Me.Label238.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(566, 4)
        Me.Label238.TabIndex = 628
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(838, 336)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(105, 21)
        Me.Label49.TabIndex = 362
        Me.Label49.Text = "SOL"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Line16
        '
        Me.Line16.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line16.Location = New System.Drawing.Point(590, 15)
        Me.Line16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line16.Name = "Line16"
        Me.Line16.Size = New System.Drawing.Size(4, 359)
        Me.Line16.TabIndex = 363
        '
        'txtSOL_C
        '
        Me.txtSOL_C.AcceptsReturn = True
        Me.txtSOL_C.BackColor = System.Drawing.SystemColors.Window
        Me.txtSOL_C.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSOL_C.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSOL_C.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSOL_C.Location = New System.Drawing.Point(946, 334)
        Me.txtSOL_C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSOL_C.MaxLength = 3
        Me.txtSOL_C.Name = "txtSOL_C"
        Me.txtSOL_C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSOL_C.Size = New System.Drawing.Size(36, 26)
        Me.txtSOL_C.TabIndex = 15
        Me.txtSOL_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCreditorsPercent_C
        '
        Me.txtCreditorsPercent_C.AcceptsReturn = True
        Me.txtCreditorsPercent_C.BackColor = System.Drawing.SystemColors.Window
        Me.txtCreditorsPercent_C.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCreditorsPercent_C.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditorsPercent_C.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCreditorsPercent_C.Location = New System.Drawing.Point(946, 300)
        Me.txtCreditorsPercent_C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCreditorsPercent_C.MaxLength = 3
        Me.txtCreditorsPercent_C.Name = "txtCreditorsPercent_C"
        Me.txtCreditorsPercent_C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCreditorsPercent_C.Size = New System.Drawing.Size(36, 26)
        Me.txtCreditorsPercent_C.TabIndex = 14
        Me.txtCreditorsPercent_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Line13
        '
        Me.Line13.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line13.Location = New System.Drawing.Point(1186, 15)
        Me.Line13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line13.Name = "Line13"
        Me.Line13.Size = New System.Drawing.Size(4, 359)
        Me.Line13.TabIndex = 366
        '
        'Line15
        '
        Me.Line15.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line15.Location = New System.Drawing.Point(590, 370)
        Me.Line15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line15.Name = "Line15"
        Me.Line15.Size = New System.Drawing.Size(600, 4)
        Me.Line15.TabIndex = 364
        '
        'txtMyFee_J
        '
        Me.txtMyFee_J.AcceptsReturn = True
        Me.txtMyFee_J.BackColor = System.Drawing.SystemColors.Window
        Me.txtMyFee_J.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyFee_J.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMyFee_J.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyFee_J.Location = New System.Drawing.Point(794, 266)
        Me.txtMyFee_J.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMyFee_J.MaxLength = 3
        Me.txtMyFee_J.Name = "txtMyFee_J"
        Me.txtMyFee_J.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyFee_J.Size = New System.Drawing.Size(36, 26)
        Me.txtMyFee_J.TabIndex = 10
        Me.txtMyFee_J.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMyFee_C
        '
        Me.txtMyFee_C.AcceptsReturn = True
        Me.txtMyFee_C.BackColor = System.Drawing.SystemColors.Window
        Me.txtMyFee_C.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyFee_C.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMyFee_C.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyFee_C.Location = New System.Drawing.Point(946, 266)
        Me.txtMyFee_C.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMyFee_C.MaxLength = 3
        Me.txtMyFee_C.Name = "txtMyFee_C"
        Me.txtMyFee_C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyFee_C.Size = New System.Drawing.Size(36, 26)
        Me.txtMyFee_C.TabIndex = 13
        Me.txtMyFee_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Line14
        '
        Me.Line14.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line14.Location = New System.Drawing.Point(590, 15)
        Me.Line14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line14.Name = "Line14"
        Me.Line14.Size = New System.Drawing.Size(600, 4)
        Me.Line14.TabIndex = 365
        '
        'TabUserDefined1
        '
        Me.TabUserDefined1.BackColor = System.Drawing.Color.Transparent
        Me.TabUserDefined1.BackgroundImage = Global.GalteVan.My.Resources.Resources.lgrey016
        Me.TabUserDefined1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabUserDefined1.Controls.Add(Me.pnlUserDefined)
        Me.TabUserDefined1.Controls.Add(Me.Label339)
        Me.TabUserDefined1.Location = New System.Drawing.Point(4, 125)
        Me.TabUserDefined1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabUserDefined1.Name = "TabUserDefined1"
        Me.TabUserDefined1.Size = New System.Drawing.Size(1224, 640)
        Me.TabUserDefined1.TabIndex = 17
        Me.TabUserDefined1.Text = "  User Defined Fields 1  "
        Me.TabUserDefined1.UseVisualStyleBackColor = True
        '
        'pnlUserDefined
        '
        Me.pnlUserDefined.BackgroundImage = Global.GalteVan.My.Resources.Resources.lgrey016
        Me.pnlUserDefined.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlUserDefined.Controls.Add(Me.Label336)
        Me.pnlUserDefined.Controls.Add(Me.Label338)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined1)
        Me.pnlUserDefined.Controls.Add(Me.Label337)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined14)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined17)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined6)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined16)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined13)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined16)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined12)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined30)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined11)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined30)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined10)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined17)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined9)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined18)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined5)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined19)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined4)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined20)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined3)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined21)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined2)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined22)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined15)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined23)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined8)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined24)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined7)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined25)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined1)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined29)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined12)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined27)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined14)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined28)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined13)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined26)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined15)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined21)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined11)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined22)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined10)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined29)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined9)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined18)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined8)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined19)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined7)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined23)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined6)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined24)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined5)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined25)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined4)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined26)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined3)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined27)
        Me.pnlUserDefined.Controls.Add(Me.lblUserDefined)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined20)
        Me.pnlUserDefined.Controls.Add(Me.txtUserDefined28)
        Me.pnlUserDefined.Location = New System.Drawing.Point(1, 1)
        Me.pnlUserDefined.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlUserDefined.Name = "pnlUserDefined"
        Me.pnlUserDefined.Size = New System.Drawing.Size(1212, 616)
        Me.pnlUserDefined.TabIndex = 1676
        '
        'Label336
        '
        Me.Label336.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label336.ForeColor = System.Drawing.Color.Red
        Me.Label336.Location = New System.Drawing.Point(788, 21)
        Me.Label336.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New System.Drawing.Size(406, 81)
        Me.Label336.TabIndex = 1575
        Me.Label336.Text = "User Definded fields for Account Screen"
        Me.Label336.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label338
        '
        Me.Label338.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label338.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label338.Location = New System.Drawing.Point(788, 112)
        Me.Label338.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New System.Drawing.Size(378, 232)
        Me.Label338.TabIndex = 1674
        Me.Label338.Text = resources.GetString("Label338.Text")
        '
        'txtUserDefined1
        '
        Me.txtUserDefined1.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined1.Location = New System.Drawing.Point(151, 42)
        Me.txtUserDefined1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined1.MaxLength = 20
        Me.txtUserDefined1.Name = "txtUserDefined1"
        Me.txtUserDefined1.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined1.TabIndex = 0
        '
        'Label337
        '
        Me.Label337.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label337.Location = New System.Drawing.Point(402, 42)
        Me.Label337.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(2, 552)
        Me.Label337.TabIndex = 1673
        '
        'txtUserDefined14
        '
        Me.txtUserDefined14.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined14.Location = New System.Drawing.Point(151, 530)
        Me.txtUserDefined14.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined14.MaxLength = 20
        Me.txtUserDefined14.Name = "txtUserDefined14"
        Me.txtUserDefined14.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined14.TabIndex = 13
        '
        'txtUserDefined17
        '
        Me.txtUserDefined17.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined17.Location = New System.Drawing.Point(551, 80)
        Me.txtUserDefined17.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined17.MaxLength = 20
        Me.txtUserDefined17.Name = "txtUserDefined17"
        Me.txtUserDefined17.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined17.TabIndex = 16
        '
        'txtUserDefined6
        '
        Me.txtUserDefined6.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined6.Location = New System.Drawing.Point(151, 230)
        Me.txtUserDefined6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined6.MaxLength = 20
        Me.txtUserDefined6.Name = "txtUserDefined6"
        Me.txtUserDefined6.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined6.TabIndex = 5
        '
        'lblUserDefined16
        '
        Me.lblUserDefined16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined16.Location = New System.Drawing.Point(414, 49)
        Me.lblUserDefined16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined16.Name = "lblUserDefined16"
        Me.lblUserDefined16.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined16.TabIndex = 1672
        Me.lblUserDefined16.Text = "User Defined #16:"
        Me.lblUserDefined16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined13
        '
        Me.txtUserDefined13.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined13.Location = New System.Drawing.Point(151, 492)
        Me.txtUserDefined13.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined13.MaxLength = 20
        Me.txtUserDefined13.Name = "txtUserDefined13"
        Me.txtUserDefined13.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined13.TabIndex = 12
        '
        'txtUserDefined16
        '
        Me.txtUserDefined16.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined16.Location = New System.Drawing.Point(551, 42)
        Me.txtUserDefined16.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined16.MaxLength = 20
        Me.txtUserDefined16.Name = "txtUserDefined16"
        Me.txtUserDefined16.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined16.TabIndex = 15
        '
        'txtUserDefined12
        '
        Me.txtUserDefined12.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined12.Location = New System.Drawing.Point(151, 455)
        Me.txtUserDefined12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined12.MaxLength = 20
        Me.txtUserDefined12.Name = "txtUserDefined12"
        Me.txtUserDefined12.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined12.TabIndex = 11
        '
        'lblUserDefined30
        '
        Me.lblUserDefined30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined30.Location = New System.Drawing.Point(414, 574)
        Me.lblUserDefined30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined30.Name = "lblUserDefined30"
        Me.lblUserDefined30.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined30.TabIndex = 1669
        Me.lblUserDefined30.Text = "User Defined #30:"
        Me.lblUserDefined30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined11
        '
        Me.txtUserDefined11.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined11.Location = New System.Drawing.Point(151, 418)
        Me.txtUserDefined11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined11.MaxLength = 20
        Me.txtUserDefined11.Name = "txtUserDefined11"
        Me.txtUserDefined11.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined11.TabIndex = 10
        '
        'txtUserDefined30
        '
        Me.txtUserDefined30.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined30.Location = New System.Drawing.Point(551, 568)
        Me.txtUserDefined30.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined30.MaxLength = 20
        Me.txtUserDefined30.Name = "txtUserDefined30"
        Me.txtUserDefined30.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined30.TabIndex = 29
        '
        'txtUserDefined10
        '
        Me.txtUserDefined10.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined10.Location = New System.Drawing.Point(151, 380)
        Me.txtUserDefined10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined10.MaxLength = 20
        Me.txtUserDefined10.Name = "txtUserDefined10"
        Me.txtUserDefined10.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined10.TabIndex = 9
        '
        'lblUserDefined17
        '
        Me.lblUserDefined17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined17.Location = New System.Drawing.Point(414, 86)
        Me.lblUserDefined17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined17.Name = "lblUserDefined17"
        Me.lblUserDefined17.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined17.TabIndex = 1668
        Me.lblUserDefined17.Text = "User Defined #17:"
        Me.lblUserDefined17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined9
        '
        Me.txtUserDefined9.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined9.Location = New System.Drawing.Point(151, 342)
        Me.txtUserDefined9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined9.MaxLength = 20
        Me.txtUserDefined9.Name = "txtUserDefined9"
        Me.txtUserDefined9.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined9.TabIndex = 8
        '
        'lblUserDefined18
        '
        Me.lblUserDefined18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined18.Location = New System.Drawing.Point(414, 124)
        Me.lblUserDefined18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined18.Name = "lblUserDefined18"
        Me.lblUserDefined18.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined18.TabIndex = 1667
        Me.lblUserDefined18.Text = "User Defined #18:"
        Me.lblUserDefined18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined5
        '
        Me.txtUserDefined5.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined5.Location = New System.Drawing.Point(151, 192)
        Me.txtUserDefined5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined5.MaxLength = 20
        Me.txtUserDefined5.Name = "txtUserDefined5"
        Me.txtUserDefined5.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined5.TabIndex = 4
        '
        'lblUserDefined19
        '
        Me.lblUserDefined19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined19.Location = New System.Drawing.Point(414, 161)
        Me.lblUserDefined19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined19.Name = "lblUserDefined19"
        Me.lblUserDefined19.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined19.TabIndex = 1666
        Me.lblUserDefined19.Text = "User Defined #19:"
        Me.lblUserDefined19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined4
        '
        Me.txtUserDefined4.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined4.Location = New System.Drawing.Point(151, 155)
        Me.txtUserDefined4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined4.MaxLength = 20
        Me.txtUserDefined4.Name = "txtUserDefined4"
        Me.txtUserDefined4.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined4.TabIndex = 3
        '
        'lblUserDefined20
        '
        Me.lblUserDefined20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined20.Location = New System.Drawing.Point(414, 199)
        Me.lblUserDefined20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined20.Name = "lblUserDefined20"
        Me.lblUserDefined20.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined20.TabIndex = 1665
        Me.lblUserDefined20.Text = "User Defined #20:"
        Me.lblUserDefined20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined3
        '
        Me.txtUserDefined3.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined3.Location = New System.Drawing.Point(151, 118)
        Me.txtUserDefined3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined3.MaxLength = 20
        Me.txtUserDefined3.Name = "txtUserDefined3"
        Me.txtUserDefined3.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined3.TabIndex = 2
        '
        'lblUserDefined21
        '
        Me.lblUserDefined21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined21.Location = New System.Drawing.Point(414, 236)
        Me.lblUserDefined21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined21.Name = "lblUserDefined21"
        Me.lblUserDefined21.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined21.TabIndex = 1664
        Me.lblUserDefined21.Text = "User Defined #21:"
        Me.lblUserDefined21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined2
        '
        Me.txtUserDefined2.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined2.Location = New System.Drawing.Point(151, 80)
        Me.txtUserDefined2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined2.MaxLength = 20
        Me.txtUserDefined2.Name = "txtUserDefined2"
        Me.txtUserDefined2.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined2.TabIndex = 1
        '
        'lblUserDefined22
        '
        Me.lblUserDefined22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined22.Location = New System.Drawing.Point(414, 274)
        Me.lblUserDefined22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined22.Name = "lblUserDefined22"
        Me.lblUserDefined22.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined22.TabIndex = 1663
        Me.lblUserDefined22.Text = "User Defined #22:"
        Me.lblUserDefined22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined15
        '
        Me.txtUserDefined15.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined15.Location = New System.Drawing.Point(151, 568)
        Me.txtUserDefined15.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined15.MaxLength = 20
        Me.txtUserDefined15.Name = "txtUserDefined15"
        Me.txtUserDefined15.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined15.TabIndex = 14
        '
        'lblUserDefined23
        '
        Me.lblUserDefined23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined23.Location = New System.Drawing.Point(414, 311)
        Me.lblUserDefined23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined23.Name = "lblUserDefined23"
        Me.lblUserDefined23.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined23.TabIndex = 1662
        Me.lblUserDefined23.Text = "User Defined #23:"
        Me.lblUserDefined23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined8
        '
        Me.txtUserDefined8.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined8.Location = New System.Drawing.Point(151, 305)
        Me.txtUserDefined8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined8.MaxLength = 20
        Me.txtUserDefined8.Name = "txtUserDefined8"
        Me.txtUserDefined8.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined8.TabIndex = 7
        '
        'lblUserDefined24
        '
        Me.lblUserDefined24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined24.Location = New System.Drawing.Point(414, 349)
        Me.lblUserDefined24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined24.Name = "lblUserDefined24"
        Me.lblUserDefined24.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined24.TabIndex = 1661
        Me.lblUserDefined24.Text = "User Defined #24:"
        Me.lblUserDefined24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined7
        '
        Me.txtUserDefined7.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined7.Location = New System.Drawing.Point(151, 268)
        Me.txtUserDefined7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined7.MaxLength = 20
        Me.txtUserDefined7.Name = "txtUserDefined7"
        Me.txtUserDefined7.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined7.TabIndex = 6
        '
        'lblUserDefined25
        '
        Me.lblUserDefined25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined25.Location = New System.Drawing.Point(414, 386)
        Me.lblUserDefined25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined25.Name = "lblUserDefined25"
        Me.lblUserDefined25.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined25.TabIndex = 1660
        Me.lblUserDefined25.Text = "User Defined #25:"
        Me.lblUserDefined25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserDefined1
        '
        Me.lblUserDefined1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined1.Location = New System.Drawing.Point(14, 49)
        Me.lblUserDefined1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined1.Name = "lblUserDefined1"
        Me.lblUserDefined1.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined1.TabIndex = 1641
        Me.lblUserDefined1.Text = "User Defined #1:"
        Me.lblUserDefined1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserDefined29
        '
        Me.lblUserDefined29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined29.Location = New System.Drawing.Point(414, 536)
        Me.lblUserDefined29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined29.Name = "lblUserDefined29"
        Me.lblUserDefined29.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined29.TabIndex = 1659
        Me.lblUserDefined29.Text = "User Defined #29:"
        Me.lblUserDefined29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserDefined12
        '
        Me.lblUserDefined12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined12.Location = New System.Drawing.Point(14, 461)
        Me.lblUserDefined12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined12.Name = "lblUserDefined12"
        Me.lblUserDefined12.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined12.TabIndex = 1642
        Me.lblUserDefined12.Text = "User Defined #12:"
        Me.lblUserDefined12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserDefined27
        '
        Me.lblUserDefined27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined27.Location = New System.Drawing.Point(414, 461)
        Me.lblUserDefined27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined27.Name = "lblUserDefined27"
        Me.lblUserDefined27.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined27.TabIndex = 1658
        Me.lblUserDefined27.Text = "User Defined #27:"
        Me.lblUserDefined27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserDefined14
        '
        Me.lblUserDefined14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined14.Location = New System.Drawing.Point(14, 536)
        Me.lblUserDefined14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined14.Name = "lblUserDefined14"
        Me.lblUserDefined14.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined14.TabIndex = 1643
        Me.lblUserDefined14.Text = "User Defined #14:"
        Me.lblUserDefined14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserDefined28
        '
        Me.lblUserDefined28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined28.Location = New System.Drawing.Point(414, 499)
        Me.lblUserDefined28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined28.Name = "lblUserDefined28"
        Me.lblUserDefined28.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined28.TabIndex = 1657
        Me.lblUserDefined28.Text = "User Defined #28:"
        Me.lblUserDefined28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserDefined13
        '
        Me.lblUserDefined13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined13.Location = New System.Drawing.Point(14, 499)
        Me.lblUserDefined13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined13.Name = "lblUserDefined13"
        Me.lblUserDefined13.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined13.TabIndex = 1644
        Me.lblUserDefined13.Text = "User Defined #13:"
        Me.lblUserDefined13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserDefined26
        '
        Me.lblUserDefined26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined26.Location = New System.Drawing.Point(414, 424)
        Me.lblUserDefined26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined26.Name = "lblUserDefined26"
        Me.lblUserDefined26.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined26.TabIndex = 1656
        Me.lblUserDefined26.Text = "User Defined #26:"
        Me.lblUserDefined26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUserDefined15
        '
        Me.lblUserDefined15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined15.Location = New System.Drawing.Point(14, 574)
        Me.lblUserDefined15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined15.Name = "lblUserDefined15"
        Me.lblUserDefined15.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined15.TabIndex = 1645
        Me.lblUserDefined15.Text = "User Defined #15:"
        Me.lblUserDefined15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined21
        '
        Me.txtUserDefined21.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined21.Location = New System.Drawing.Point(551, 230)
        Me.txtUserDefined21.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined21.MaxLength = 20
        Me.txtUserDefined21.Name = "txtUserDefined21"
        Me.txtUserDefined21.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined21.TabIndex = 20
        '
        'lblUserDefined11
        '
        Me.lblUserDefined11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined11.Location = New System.Drawing.Point(14, 424)
        Me.lblUserDefined11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined11.Name = "lblUserDefined11"
        Me.lblUserDefined11.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined11.TabIndex = 1646
        Me.lblUserDefined11.Text = "User Defined #11:"
        Me.lblUserDefined11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined22
        '
        Me.txtUserDefined22.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined22.Location = New System.Drawing.Point(551, 268)
        Me.txtUserDefined22.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined22.MaxLength = 20
        Me.txtUserDefined22.Name = "txtUserDefined22"
        Me.txtUserDefined22.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined22.TabIndex = 21
        '
        'lblUserDefined10
        '
        Me.lblUserDefined10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined10.Location = New System.Drawing.Point(14, 386)
        Me.lblUserDefined10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined10.Name = "lblUserDefined10"
        Me.lblUserDefined10.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined10.TabIndex = 1647
        Me.lblUserDefined10.Text = "User Defined #10:"
        Me.lblUserDefined10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined29
        '
        Me.txtUserDefined29.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined29.Location = New System.Drawing.Point(551, 530)
        Me.txtUserDefined29.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined29.MaxLength = 20
        Me.txtUserDefined29.Name = "txtUserDefined29"
        Me.txtUserDefined29.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined29.TabIndex = 28
        '
        'lblUserDefined9
        '
        Me.lblUserDefined9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined9.Location = New System.Drawing.Point(14, 349)
        Me.lblUserDefined9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined9.Name = "lblUserDefined9"
        Me.lblUserDefined9.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined9.TabIndex = 1648
        Me.lblUserDefined9.Text = "User Defined #9:"
        Me.lblUserDefined9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined18
        '
        Me.txtUserDefined18.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined18.Location = New System.Drawing.Point(551, 118)
        Me.txtUserDefined18.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined18.MaxLength = 20
        Me.txtUserDefined18.Name = "txtUserDefined18"
        Me.txtUserDefined18.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined18.TabIndex = 17
        '
        'lblUserDefined8
        '
        Me.lblUserDefined8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined8.Location = New System.Drawing.Point(14, 311)
        Me.lblUserDefined8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined8.Name = "lblUserDefined8"
        Me.lblUserDefined8.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined8.TabIndex = 1649
        Me.lblUserDefined8.Text = "User Defined #8:"
        Me.lblUserDefined8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined19
        '
        Me.txtUserDefined19.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined19.Location = New System.Drawing.Point(551, 155)
        Me.txtUserDefined19.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined19.MaxLength = 20
        Me.txtUserDefined19.Name = "txtUserDefined19"
        Me.txtUserDefined19.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined19.TabIndex = 18
        '
        'lblUserDefined7
        '
        Me.lblUserDefined7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined7.Location = New System.Drawing.Point(14, 274)
        Me.lblUserDefined7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined7.Name = "lblUserDefined7"
        Me.lblUserDefined7.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined7.TabIndex = 1650
        Me.lblUserDefined7.Text = "User Defined #7:"
        Me.lblUserDefined7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined23
        '
        Me.txtUserDefined23.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined23.Location = New System.Drawing.Point(551, 305)
        Me.txtUserDefined23.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined23.MaxLength = 20
        Me.txtUserDefined23.Name = "txtUserDefined23"
        Me.txtUserDefined23.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined23.TabIndex = 22
        '
        'lblUserDefined6
        '
        Me.lblUserDefined6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined6.Location = New System.Drawing.Point(14, 236)
        Me.lblUserDefined6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined6.Name = "lblUserDefined6"
        Me.lblUserDefined6.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined6.TabIndex = 1651
        Me.lblUserDefined6.Text = "User Defined #6:"
        Me.lblUserDefined6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined24
        '
        Me.txtUserDefined24.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined24.Location = New System.Drawing.Point(551, 342)
        Me.txtUserDefined24.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined24.MaxLength = 20
        Me.txtUserDefined24.Name = "txtUserDefined24"
        Me.txtUserDefined24.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined24.TabIndex = 23
        '
        'lblUserDefined5
        '
        Me.lblUserDefined5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined5.Location = New System.Drawing.Point(14, 199)
        Me.lblUserDefined5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined5.Name = "lblUserDefined5"
        Me.lblUserDefined5.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined5.TabIndex = 1652
        Me.lblUserDefined5.Text = "User Defined #5:"
        Me.lblUserDefined5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined25
        '
        Me.txtUserDefined25.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined25.Location = New System.Drawing.Point(551, 380)
        Me.txtUserDefined25.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined25.MaxLength = 20
        Me.txtUserDefined25.Name = "txtUserDefined25"
        Me.txtUserDefined25.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined25.TabIndex = 24
        '
        'lblUserDefined4
        '
        Me.lblUserDefined4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined4.Location = New System.Drawing.Point(14, 161)
        Me.lblUserDefined4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined4.Name = "lblUserDefined4"
        Me.lblUserDefined4.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined4.TabIndex = 1653
        Me.lblUserDefined4.Text = "User Defined #4:"
        Me.lblUserDefined4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined26
        '
        Me.txtUserDefined26.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined26.Location = New System.Drawing.Point(551, 418)
        Me.txtUserDefined26.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined26.MaxLength = 20
        Me.txtUserDefined26.Name = "txtUserDefined26"
        Me.txtUserDefined26.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined26.TabIndex = 25
        '
        'lblUserDefined3
        '
        Me.lblUserDefined3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined3.Location = New System.Drawing.Point(14, 124)
        Me.lblUserDefined3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined3.Name = "lblUserDefined3"
        Me.lblUserDefined3.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined3.TabIndex = 1654
        Me.lblUserDefined3.Text = "User Defined #3:"
        Me.lblUserDefined3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined27
        '
        Me.txtUserDefined27.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined27.Location = New System.Drawing.Point(551, 455)
        Me.txtUserDefined27.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined27.MaxLength = 20
        Me.txtUserDefined27.Name = "txtUserDefined27"
        Me.txtUserDefined27.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined27.TabIndex = 26
        '
        'lblUserDefined
        '
        Me.lblUserDefined.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefined.Location = New System.Drawing.Point(14, 86)
        Me.lblUserDefined.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefined.Name = "lblUserDefined"
        Me.lblUserDefined.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefined.TabIndex = 1655
        Me.lblUserDefined.Text = "User Defined #2:"
        Me.lblUserDefined.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserDefined20
        '
        Me.txtUserDefined20.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined20.Location = New System.Drawing.Point(551, 192)
        Me.txtUserDefined20.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined20.MaxLength = 20
        Me.txtUserDefined20.Name = "txtUserDefined20"
    End Sub

End Class
