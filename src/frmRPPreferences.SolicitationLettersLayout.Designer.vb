Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        '
        'cboS1
        '
        cboS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS1.Enabled = False
        cboS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS1.FormattingEnabled = True
        cboS1.Location = New System.Drawing.Point(731, 141)
        cboS1.Margin = New System.Windows.Forms.Padding(4)
        cboS1.Name = "cboS1"
        cboS1.Size = New System.Drawing.Size(424, 26)
        cboS1.TabIndex = 3041
        cboS1.TabStop = False
        '
        'cboS2
        '
        cboS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS2.FormattingEnabled = True
        cboS2.Location = New System.Drawing.Point(731, 174)
        cboS2.Margin = New System.Windows.Forms.Padding(4)
        cboS2.Name = "cboS2"
        cboS2.Size = New System.Drawing.Size(424, 26)
        cboS2.TabIndex = 3042
        cboS2.TabStop = False
        '
        'cboS3
        '
        cboS3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS3.FormattingEnabled = True
        cboS3.Location = New System.Drawing.Point(731, 206)
        cboS3.Margin = New System.Windows.Forms.Padding(4)
        cboS3.Name = "cboS3"
        cboS3.Size = New System.Drawing.Size(424, 26)
        cboS3.TabIndex = 3051
        cboS3.TabStop = False
        '
        'cboS4
        '
        cboS4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS4.FormattingEnabled = True
        cboS4.Location = New System.Drawing.Point(731, 239)
        cboS4.Margin = New System.Windows.Forms.Padding(4)
        cboS4.Name = "cboS4"
        cboS4.Size = New System.Drawing.Size(424, 26)
        cboS4.TabIndex = 3050
        cboS4.TabStop = False
        '
        'cboS5
        '
        cboS5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS5.FormattingEnabled = True
        cboS5.Location = New System.Drawing.Point(731, 271)
        cboS5.Margin = New System.Windows.Forms.Padding(4)
        cboS5.Name = "cboS5"
        cboS5.Size = New System.Drawing.Size(424, 26)
        cboS5.TabIndex = 3049
        cboS5.TabStop = False
        '
        'cboS6
        '
        cboS6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS6.FormattingEnabled = True
        cboS6.Location = New System.Drawing.Point(731, 304)
        cboS6.Margin = New System.Windows.Forms.Padding(4)
        cboS6.Name = "cboS6"
        cboS6.Size = New System.Drawing.Size(424, 26)
        cboS6.TabIndex = 3048
        cboS6.TabStop = False
        '
        'cboS7
        '
        cboS7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS7.FormattingEnabled = True
        cboS7.Location = New System.Drawing.Point(731, 336)
        cboS7.Margin = New System.Windows.Forms.Padding(4)
        cboS7.Name = "cboS7"
        cboS7.Size = New System.Drawing.Size(424, 26)
        cboS7.TabIndex = 3047
        cboS7.TabStop = False
        '
        'cboS8
        '
        cboS8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS8.FormattingEnabled = True
        cboS8.Location = New System.Drawing.Point(731, 369)
        cboS8.Margin = New System.Windows.Forms.Padding(4)
        cboS8.Name = "cboS8"
        cboS8.Size = New System.Drawing.Size(424, 26)
        cboS8.TabIndex = 3046
        cboS8.TabStop = False
        '
        'cboS9
        '
        cboS9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS9.FormattingEnabled = True
        cboS9.Location = New System.Drawing.Point(731, 401)
        cboS9.Margin = New System.Windows.Forms.Padding(4)
        cboS9.Name = "cboS9"
        cboS9.Size = New System.Drawing.Size(424, 26)
        cboS9.TabIndex = 3045
        cboS9.TabStop = False
        '
        'cboS10
        '
        cboS10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS10.FormattingEnabled = True
        cboS10.Location = New System.Drawing.Point(731, 434)
        cboS10.Margin = New System.Windows.Forms.Padding(4)
        cboS10.Name = "cboS10"
        cboS10.Size = New System.Drawing.Size(424, 26)
        cboS10.TabIndex = 3044
        cboS10.TabStop = False
        '
        'cboS11
        '
        cboS11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS11.FormattingEnabled = True
        cboS11.Location = New System.Drawing.Point(731, 466)
        cboS11.Margin = New System.Windows.Forms.Padding(4)
        cboS11.Name = "cboS11"
        cboS11.Size = New System.Drawing.Size(424, 26)
        cboS11.TabIndex = 3043
        cboS11.TabStop = False
        '
        'cboS12
        '
        cboS12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cboS12.Enabled = False
        cboS12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cboS12.FormattingEnabled = True
        cboS12.Location = New System.Drawing.Point(731, 499)
        cboS12.Margin = New System.Windows.Forms.Padding(4)
        cboS12.Name = "cboS12"
        cboS12.Size = New System.Drawing.Size(424, 26)
        cboS12.TabIndex = 3052
        cboS12.TabStop = False
        '
        'Label138
        '
        Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label138.Location = New System.Drawing.Point(731, 106)
        Label138.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label138.Name = "Label138"
        Label138.Size = New System.Drawing.Size(425, 25)
        Label138.TabIndex = 3014
        Label138.Text = "Select Letter From Pulldown"
        Label138.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtCopiesS12
        '
        txtCopiesS12.AcceptsReturn = True
        txtCopiesS12.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS12.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS12.Enabled = False
        txtCopiesS12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS12.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS12.Location = New System.Drawing.Point(471, 499)
        txtCopiesS12.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS12.MaxLength = 1
        txtCopiesS12.Name = "txtCopiesS12"
        txtCopiesS12.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS12.Size = New System.Drawing.Size(24, 26)
        txtCopiesS12.TabIndex = 1284
        txtCopiesS12.TabStop = False
        txtCopiesS12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS11
        '
        txtCopiesS11.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS11.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS11.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS11.Location = New System.Drawing.Point(471, 466)
        txtCopiesS11.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS11.MaxLength = 1
        txtCopiesS11.Name = "txtCopiesS11"
        txtCopiesS11.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS11.Size = New System.Drawing.Size(24, 26)
        txtCopiesS11.TabIndex = 1283
        txtCopiesS11.TabStop = False
        txtCopiesS11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS10
        '
        txtCopiesS10.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS10.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS10.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS10.Location = New System.Drawing.Point(471, 434)
        txtCopiesS10.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS10.MaxLength = 1
        txtCopiesS10.Name = "txtCopiesS10"
        txtCopiesS10.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS10.Size = New System.Drawing.Size(24, 26)
        txtCopiesS10.TabIndex = 1282
        txtCopiesS10.TabStop = False
        txtCopiesS10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS9
        '
        txtCopiesS9.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS9.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS9.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS9.Location = New System.Drawing.Point(471, 401)
        txtCopiesS9.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS9.MaxLength = 1
        txtCopiesS9.Name = "txtCopiesS9"
        txtCopiesS9.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS9.Size = New System.Drawing.Size(24, 26)
        txtCopiesS9.TabIndex = 1281
        txtCopiesS9.TabStop = False
        txtCopiesS9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS8
        '
        txtCopiesS8.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS8.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS8.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS8.Location = New System.Drawing.Point(471, 369)
        txtCopiesS8.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS8.MaxLength = 1
        txtCopiesS8.Name = "txtCopiesS8"
        txtCopiesS8.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS8.Size = New System.Drawing.Size(24, 26)
        txtCopiesS8.TabIndex = 1280
        txtCopiesS8.TabStop = False
        txtCopiesS8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS7
        '
        txtCopiesS7.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS7.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS7.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS7.Location = New System.Drawing.Point(471, 336)
        txtCopiesS7.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS7.MaxLength = 1
        txtCopiesS7.Name = "txtCopiesS7"
        txtCopiesS7.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS7.Size = New System.Drawing.Size(24, 26)
        txtCopiesS7.TabIndex = 1279
        txtCopiesS7.TabStop = False
        txtCopiesS7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS6
        '
        txtCopiesS6.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS6.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS6.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS6.Location = New System.Drawing.Point(471, 304)
        txtCopiesS6.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS6.MaxLength = 1
        txtCopiesS6.Name = "txtCopiesS6"
        txtCopiesS6.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS6.Size = New System.Drawing.Size(24, 26)
        txtCopiesS6.TabIndex = 1278
        txtCopiesS6.TabStop = False
        txtCopiesS6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS5
        '
        txtCopiesS5.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS5.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS5.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS5.Location = New System.Drawing.Point(471, 271)
        txtCopiesS5.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS5.MaxLength = 1
        txtCopiesS5.Name = "txtCopiesS5"
        txtCopiesS5.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS5.Size = New System.Drawing.Size(24, 26)
        txtCopiesS5.TabIndex = 1277
        txtCopiesS5.TabStop = False
        txtCopiesS5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS4
        '
        txtCopiesS4.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS4.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS4.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS4.Location = New System.Drawing.Point(471, 239)
        txtCopiesS4.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS4.MaxLength = 1
        txtCopiesS4.Name = "txtCopiesS4"
        txtCopiesS4.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS4.Size = New System.Drawing.Size(24, 26)
        txtCopiesS4.TabIndex = 1276
        txtCopiesS4.TabStop = False
        txtCopiesS4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS3
        '
        txtCopiesS3.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS3.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS3.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS3.Location = New System.Drawing.Point(471, 206)
        txtCopiesS3.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS3.MaxLength = 1
        txtCopiesS3.Name = "txtCopiesS3"
        txtCopiesS3.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS3.Size = New System.Drawing.Size(24, 26)
        txtCopiesS3.TabIndex = 1275
        txtCopiesS3.TabStop = False
        txtCopiesS3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS2
        '
        txtCopiesS2.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS2.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS2.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS2.Location = New System.Drawing.Point(471, 174)
        txtCopiesS2.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS2.MaxLength = 1
        txtCopiesS2.Name = "txtCopiesS2"
        txtCopiesS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS2.Size = New System.Drawing.Size(24, 26)
        txtCopiesS2.TabIndex = 1274
        txtCopiesS2.TabStop = False
        txtCopiesS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesS1
        '
        txtCopiesS1.BackColor = System.Drawing.SystemColors.Window
        txtCopiesS1.Cursor = System.Windows.Forms.Cursors.IBeam
        txtCopiesS1.Enabled = False
        txtCopiesS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCopiesS1.ForeColor = System.Drawing.SystemColors.WindowText
        txtCopiesS1.Location = New System.Drawing.Point(471, 141)
        txtCopiesS1.Margin = New System.Windows.Forms.Padding(4)
        txtCopiesS1.MaxLength = 1
        txtCopiesS1.Name = "txtCopiesS1"
        txtCopiesS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtCopiesS1.Size = New System.Drawing.Size(24, 26)
        txtCopiesS1.TabIndex = 1272
        txtCopiesS1.TabStop = False
        txtCopiesS1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label229
        '
        Label229.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label229.ForeColor = System.Drawing.SystemColors.ControlText
        Label229.Location = New System.Drawing.Point(440, 100)
        Label229.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label229.Name = "Label229"
        Label229.Size = New System.Drawing.Size(88, 38)
        Label229.TabIndex = 1273
        Label229.Text = "Number of Copies"
        Label229.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel25
        '
        Panel25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel25.Controls.Add(chkOtherS10)
        Panel25.Controls.Add(chkPerfS10)
        Panel25.Controls.Add(rdoRegS10)
        Panel25.Location = New System.Drawing.Point(528, 434)
        Panel25.Margin = New System.Windows.Forms.Padding(4)
        Panel25.Name = "Panel25"
        Panel25.Size = New System.Drawing.Size(190, 26)
        Panel25.TabIndex = 1271
        '
        'chkOtherS10
        '
        chkOtherS10.AutoSize = True
        chkOtherS10.Location = New System.Drawing.Point(161, 5)
        chkOtherS10.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS10.Name = "chkOtherS10"
        chkOtherS10.Size = New System.Drawing.Size(17, 16)
        chkOtherS10.TabIndex = 588
        chkOtherS10.UseVisualStyleBackColor = True
        '
        'chkPerfS10
        '
        chkPerfS10.AutoSize = True
        chkPerfS10.Location = New System.Drawing.Point(90, 5)
        chkPerfS10.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS10.Name = "chkPerfS10"
        chkPerfS10.Size = New System.Drawing.Size(17, 16)
        chkPerfS10.TabIndex = 587
        chkPerfS10.UseVisualStyleBackColor = True
        '
        'rdoRegS10
        '
        rdoRegS10.AutoSize = True
        rdoRegS10.Location = New System.Drawing.Point(19, 5)
        rdoRegS10.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS10.Name = "rdoRegS10"
        rdoRegS10.Size = New System.Drawing.Size(17, 16)
        rdoRegS10.TabIndex = 0
        rdoRegS10.UseVisualStyleBackColor = True
        '
        'Panel26
        '
        Panel26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel26.Controls.Add(chkOtherS9)
        Panel26.Controls.Add(chkPerfS9)
        Panel26.Controls.Add(rdoRegS9)
        Panel26.Location = New System.Drawing.Point(528, 401)
        Panel26.Margin = New System.Windows.Forms.Padding(4)
        Panel26.Name = "Panel26"
        Panel26.Size = New System.Drawing.Size(190, 26)
        Panel26.TabIndex = 1270
        '
        'chkOtherS9
        '
        chkOtherS9.AutoSize = True
        chkOtherS9.Location = New System.Drawing.Point(161, 5)
        chkOtherS9.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS9.Name = "chkOtherS9"
        chkOtherS9.Size = New System.Drawing.Size(17, 16)
        chkOtherS9.TabIndex = 588
        chkOtherS9.UseVisualStyleBackColor = True
        '
        'chkPerfS9
        '
        chkPerfS9.AutoSize = True
        chkPerfS9.Location = New System.Drawing.Point(90, 5)
        chkPerfS9.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS9.Name = "chkPerfS9"
        chkPerfS9.Size = New System.Drawing.Size(17, 16)
        chkPerfS9.TabIndex = 587
        chkPerfS9.UseVisualStyleBackColor = True
        '
        'rdoRegS9
        '
        rdoRegS9.AutoSize = True
        rdoRegS9.Location = New System.Drawing.Point(19, 5)
        rdoRegS9.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS9.Name = "rdoRegS9"
        rdoRegS9.Size = New System.Drawing.Size(17, 16)
        rdoRegS9.TabIndex = 0
        rdoRegS9.UseVisualStyleBackColor = True
        '
        'Panel27
        '
        Panel27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel27.Controls.Add(chkOtherS8)
        Panel27.Controls.Add(chkPerfS8)
        Panel27.Controls.Add(rdoRegS8)
        Panel27.Location = New System.Drawing.Point(528, 369)
        Panel27.Margin = New System.Windows.Forms.Padding(4)
        Panel27.Name = "Panel27"
        Panel27.Size = New System.Drawing.Size(190, 26)
        Panel27.TabIndex = 1269
        '
        'chkOtherS8
        '
        chkOtherS8.AutoSize = True
        chkOtherS8.Location = New System.Drawing.Point(161, 5)
        chkOtherS8.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS8.Name = "chkOtherS8"
        chkOtherS8.Size = New System.Drawing.Size(17, 16)
        chkOtherS8.TabIndex = 588
        chkOtherS8.UseVisualStyleBackColor = True
        '
        'chkPerfS8
        '
        chkPerfS8.AutoSize = True
        chkPerfS8.Location = New System.Drawing.Point(90, 5)
        chkPerfS8.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS8.Name = "chkPerfS8"
        chkPerfS8.Size = New System.Drawing.Size(17, 16)
        chkPerfS8.TabIndex = 587
        chkPerfS8.UseVisualStyleBackColor = True
        '
        'rdoRegS8
        '
        rdoRegS8.AutoSize = True
        rdoRegS8.Location = New System.Drawing.Point(19, 5)
        rdoRegS8.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS8.Name = "rdoRegS8"
        rdoRegS8.Size = New System.Drawing.Size(17, 16)
        rdoRegS8.TabIndex = 0
        rdoRegS8.UseVisualStyleBackColor = True
        '
        'Panel28
        '
        Panel28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel28.Controls.Add(chkOtherS7)
        Panel28.Controls.Add(chkPerfS7)
        Panel28.Controls.Add(rdoRegS7)
        Panel28.Location = New System.Drawing.Point(528, 336)
        Panel28.Margin = New System.Windows.Forms.Padding(4)
        Panel28.Name = "Panel28"
        Panel28.Size = New System.Drawing.Size(190, 26)
        Panel28.TabIndex = 1268
        '
        'chkOtherS7
        '
        chkOtherS7.AutoSize = True
        chkOtherS7.Location = New System.Drawing.Point(161, 5)
        chkOtherS7.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS7.Name = "chkOtherS7"
        chkOtherS7.Size = New System.Drawing.Size(17, 16)
        chkOtherS7.TabIndex = 588
        chkOtherS7.UseVisualStyleBackColor = True
        '
        'chkPerfS7
        '
        chkPerfS7.AutoSize = True
        chkPerfS7.Location = New System.Drawing.Point(90, 5)
        chkPerfS7.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS7.Name = "chkPerfS7"
        chkPerfS7.Size = New System.Drawing.Size(17, 16)
        chkPerfS7.TabIndex = 587
        chkPerfS7.UseVisualStyleBackColor = True
        '
        'rdoRegS7
        '
        rdoRegS7.AutoSize = True
        rdoRegS7.Location = New System.Drawing.Point(19, 5)
        rdoRegS7.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS7.Name = "rdoRegS7"
        rdoRegS7.Size = New System.Drawing.Size(17, 16)
        rdoRegS7.TabIndex = 0
        rdoRegS7.UseVisualStyleBackColor = True
        '
        'Panel29
        '
        Panel29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel29.Controls.Add(chkOtherS6)
        Panel29.Controls.Add(chkPerfS6)
        Panel29.Controls.Add(rdoRegS6)
        Panel29.Location = New System.Drawing.Point(528, 304)
        Panel29.Margin = New System.Windows.Forms.Padding(4)
        Panel29.Name = "Panel29"
        Panel29.Size = New System.Drawing.Size(190, 26)
        Panel29.TabIndex = 1267
        '
        'chkOtherS6
        '
        chkOtherS6.AutoSize = True
        chkOtherS6.Location = New System.Drawing.Point(161, 5)
        chkOtherS6.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS6.Name = "chkOtherS6"
        chkOtherS6.Size = New System.Drawing.Size(17, 16)
        chkOtherS6.TabIndex = 588
        chkOtherS6.UseVisualStyleBackColor = True
        '
        'chkPerfS6
        '
        chkPerfS6.AutoSize = True
        chkPerfS6.Location = New System.Drawing.Point(90, 5)
        chkPerfS6.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS6.Name = "chkPerfS6"
        chkPerfS6.Size = New System.Drawing.Size(17, 16)
        chkPerfS6.TabIndex = 587
        chkPerfS6.UseVisualStyleBackColor = True
        '
        'rdoRegS6
        '
        rdoRegS6.AutoSize = True
        rdoRegS6.Location = New System.Drawing.Point(19, 5)
        rdoRegS6.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS6.Name = "rdoRegS6"
        rdoRegS6.Size = New System.Drawing.Size(17, 16)
        rdoRegS6.TabIndex = 0
        rdoRegS6.UseVisualStyleBackColor = True
        '
        'Panel30
        '
        Panel30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel30.Controls.Add(chkOtherS11)
        Panel30.Controls.Add(chkPerfS11)
        Panel30.Controls.Add(rdoRegS11)
        Panel30.Location = New System.Drawing.Point(528, 466)
        Panel30.Margin = New System.Windows.Forms.Padding(4)
        Panel30.Name = "Panel30"
        Panel30.Size = New System.Drawing.Size(190, 26)
        Panel30.TabIndex = 1266
        '
        'chkOtherS11
        '
        chkOtherS11.AutoSize = True
        chkOtherS11.Location = New System.Drawing.Point(161, 5)
        chkOtherS11.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS11.Name = "chkOtherS11"
        chkOtherS11.Size = New System.Drawing.Size(17, 16)
        chkOtherS11.TabIndex = 588
        chkOtherS11.UseVisualStyleBackColor = True
        '
        'chkPerfS11
        '
        chkPerfS11.AutoSize = True
        chkPerfS11.Location = New System.Drawing.Point(90, 5)
        chkPerfS11.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS11.Name = "chkPerfS11"
        chkPerfS11.Size = New System.Drawing.Size(17, 16)
        chkPerfS11.TabIndex = 587
        chkPerfS11.UseVisualStyleBackColor = True
        '
        'rdoRegS11
        '
        rdoRegS11.AutoSize = True
        rdoRegS11.Location = New System.Drawing.Point(19, 5)
        rdoRegS11.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS11.Name = "rdoRegS11"
        rdoRegS11.Size = New System.Drawing.Size(17, 16)
        rdoRegS11.TabIndex = 0
        rdoRegS11.UseVisualStyleBackColor = True
        '
        'Panel31
        '
        Panel31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel31.Controls.Add(chkOtherS12)
        Panel31.Controls.Add(chkPerfS12)
        Panel31.Controls.Add(rdoRegS12)
        Panel31.Location = New System.Drawing.Point(528, 499)
        Panel31.Margin = New System.Windows.Forms.Padding(4)
        Panel31.Name = "Panel31"
        Panel31.Size = New System.Drawing.Size(190, 26)
        Panel31.TabIndex = 1265
        '
        'chkOtherS12
        '
        chkOtherS12.AutoSize = True
        chkOtherS12.Enabled = False
        chkOtherS12.Location = New System.Drawing.Point(161, 5)
        chkOtherS12.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS12.Name = "chkOtherS12"
        chkOtherS12.Size = New System.Drawing.Size(17, 16)
        chkOtherS12.TabIndex = 588
        chkOtherS12.UseVisualStyleBackColor = True
        '
        'chkPerfS12
        '
        chkPerfS12.AutoSize = True
        chkPerfS12.Enabled = False
        chkPerfS12.Location = New System.Drawing.Point(90, 5)
        chkPerfS12.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS12.Name = "chkPerfS12"
        chkPerfS12.Size = New System.Drawing.Size(17, 16)
        chkPerfS12.TabIndex = 587
        chkPerfS12.UseVisualStyleBackColor = True
        '
        'rdoRegS12
        '
        rdoRegS12.AutoSize = True
        rdoRegS12.Enabled = False
        rdoRegS12.Location = New System.Drawing.Point(19, 5)
        rdoRegS12.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS12.Name = "rdoRegS12"
        rdoRegS12.Size = New System.Drawing.Size(17, 16)
        rdoRegS12.TabIndex = 0
        rdoRegS12.UseVisualStyleBackColor = True
        '
        'Panel32
        '
        Panel32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel32.Controls.Add(chkOtherS5)
        Panel32.Controls.Add(chkPerfS5)
        Panel32.Controls.Add(rdoRegS5)
        Panel32.Location = New System.Drawing.Point(528, 271)
        Panel32.Margin = New System.Windows.Forms.Padding(4)
        Panel32.Name = "Panel32"
        Panel32.Size = New System.Drawing.Size(190, 26)
        Panel32.TabIndex = 1264
        '
        'chkOtherS5
        '
        chkOtherS5.AutoSize = True
        chkOtherS5.Location = New System.Drawing.Point(161, 5)
        chkOtherS5.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS5.Name = "chkOtherS5"
        chkOtherS5.Size = New System.Drawing.Size(17, 16)
        chkOtherS5.TabIndex = 588
        chkOtherS5.UseVisualStyleBackColor = True
        '
        'chkPerfS5
        '
        chkPerfS5.AutoSize = True
        chkPerfS5.Location = New System.Drawing.Point(90, 5)
        chkPerfS5.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS5.Name = "chkPerfS5"
        chkPerfS5.Size = New System.Drawing.Size(17, 16)
        chkPerfS5.TabIndex = 587
        chkPerfS5.UseVisualStyleBackColor = True
        '
        'rdoRegS5
        '
        rdoRegS5.AutoSize = True
        rdoRegS5.Location = New System.Drawing.Point(19, 5)
        rdoRegS5.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS5.Name = "rdoRegS5"
        rdoRegS5.Size = New System.Drawing.Size(17, 16)
        rdoRegS5.TabIndex = 0
        rdoRegS5.UseVisualStyleBackColor = True
        '
        'Panel33
        '
        Panel33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel33.Controls.Add(chkOtherS4)
        Panel33.Controls.Add(chkPerfS4)
        Panel33.Controls.Add(rdoRegS4)
        Panel33.Location = New System.Drawing.Point(528, 239)
        Panel33.Margin = New System.Windows.Forms.Padding(4)
        Panel33.Name = "Panel33"
        Panel33.Size = New System.Drawing.Size(190, 26)
        Panel33.TabIndex = 1263
        '
        'chkOtherS4
        '
        chkOtherS4.AutoSize = True
        chkOtherS4.Location = New System.Drawing.Point(161, 5)
        chkOtherS4.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS4.Name = "chkOtherS4"
        chkOtherS4.Size = New System.Drawing.Size(17, 16)
        chkOtherS4.TabIndex = 588
        chkOtherS4.UseVisualStyleBackColor = True
        '
        'chkPerfS4
        '
        chkPerfS4.AutoSize = True
        chkPerfS4.Location = New System.Drawing.Point(90, 5)
        chkPerfS4.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS4.Name = "chkPerfS4"
        chkPerfS4.Size = New System.Drawing.Size(17, 16)
        chkPerfS4.TabIndex = 587
        chkPerfS4.UseVisualStyleBackColor = True
        '
        'rdoRegS4
        '
        rdoRegS4.AutoSize = True
        rdoRegS4.Location = New System.Drawing.Point(19, 5)
        rdoRegS4.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS4.Name = "rdoRegS4"
        rdoRegS4.Size = New System.Drawing.Size(17, 16)
        rdoRegS4.TabIndex = 0
        rdoRegS4.UseVisualStyleBackColor = True
        '
        'Panel34
        '
        Panel34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel34.Controls.Add(chkOtherS3)
        Panel34.Controls.Add(chkPerfS3)
        Panel34.Controls.Add(rdoRegS3)
        Panel34.Location = New System.Drawing.Point(528, 206)
        Panel34.Margin = New System.Windows.Forms.Padding(4)
        Panel34.Name = "Panel34"
        Panel34.Size = New System.Drawing.Size(190, 26)
        Panel34.TabIndex = 1262
        '
        'chkOtherS3
        '
        chkOtherS3.AutoSize = True
        chkOtherS3.Location = New System.Drawing.Point(161, 5)
        chkOtherS3.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS3.Name = "chkOtherS3"
        chkOtherS3.Size = New System.Drawing.Size(17, 16)
        chkOtherS3.TabIndex = 588
        chkOtherS3.UseVisualStyleBackColor = True
        '
        'chkPerfS3
        '
        chkPerfS3.AutoSize = True
        chkPerfS3.Location = New System.Drawing.Point(90, 5)
        chkPerfS3.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS3.Name = "chkPerfS3"
        chkPerfS3.Size = New System.Drawing.Size(17, 16)
        chkPerfS3.TabIndex = 587
        chkPerfS3.UseVisualStyleBackColor = True
        '
        'rdoRegS3
        '
        rdoRegS3.AutoSize = True
        rdoRegS3.Location = New System.Drawing.Point(19, 5)
        rdoRegS3.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS3.Name = "rdoRegS3"
        rdoRegS3.Size = New System.Drawing.Size(17, 16)
        rdoRegS3.TabIndex = 0
        rdoRegS3.UseVisualStyleBackColor = True
        '
        'Panel35
        '
        Panel35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel35.Controls.Add(chkOtherS2)
        Panel35.Controls.Add(chkPerfS2)
        Panel35.Controls.Add(rdoRegS2)
        Panel35.Location = New System.Drawing.Point(528, 174)
        Panel35.Margin = New System.Windows.Forms.Padding(4)
        Panel35.Name = "Panel35"
        Panel35.Size = New System.Drawing.Size(190, 26)
        Panel35.TabIndex = 1261
        '
        'chkOtherS2
        '
        chkOtherS2.AutoSize = True
        chkOtherS2.Location = New System.Drawing.Point(161, 5)
        chkOtherS2.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS2.Name = "chkOtherS2"
        chkOtherS2.Size = New System.Drawing.Size(17, 16)
        chkOtherS2.TabIndex = 588
        chkOtherS2.UseVisualStyleBackColor = True
        '
        'chkPerfS2
        '
        chkPerfS2.AutoSize = True
        chkPerfS2.Location = New System.Drawing.Point(90, 5)
        chkPerfS2.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS2.Name = "chkPerfS2"
        chkPerfS2.Size = New System.Drawing.Size(17, 16)
        chkPerfS2.TabIndex = 587
        chkPerfS2.UseVisualStyleBackColor = True
        '
        'rdoRegS2
        '
        rdoRegS2.AutoSize = True
        rdoRegS2.Location = New System.Drawing.Point(19, 5)
        rdoRegS2.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS2.Name = "rdoRegS2"
        rdoRegS2.Size = New System.Drawing.Size(17, 16)
        rdoRegS2.TabIndex = 0
        rdoRegS2.UseVisualStyleBackColor = True
        '
        'Label224
        '
        Label224.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label224.Location = New System.Drawing.Point(528, 88)
        Label224.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label224.Name = "Label224"
        Label224.Size = New System.Drawing.Size(191, 25)
        Label224.TabIndex = 1260
        Label224.Text = "Paper Type"
        Label224.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label225
        '
        Label225.AutoSize = True
        Label225.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label225.Location = New System.Drawing.Point(678, 115)
        Label225.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label225.Name = "Label225"
        Label225.Size = New System.Drawing.Size(44, 17)
        Label225.TabIndex = 1259
        Label225.Text = "Other"
        Label225.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label226
        '
        Label226.AutoSize = True
        Label226.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label226.Location = New System.Drawing.Point(595, 115)
        Label226.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label226.Name = "Label226"
        Label226.Size = New System.Drawing.Size(75, 17)
        Label226.TabIndex = 1258
        Label226.Text = "Perforated"
        Label226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel36
        '
        Panel36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel36.Controls.Add(chkOtherS1)
        Panel36.Controls.Add(chkPerfS1)
        Panel36.Controls.Add(rdoRegS1)
        Panel36.Location = New System.Drawing.Point(528, 141)
        Panel36.Margin = New System.Windows.Forms.Padding(4)
        Panel36.Name = "Panel36"
        Panel36.Size = New System.Drawing.Size(190, 26)
        Panel36.TabIndex = 1257
        '
        'chkOtherS1
        '
        chkOtherS1.AutoSize = True
        chkOtherS1.Enabled = False
        chkOtherS1.Location = New System.Drawing.Point(161, 5)
        chkOtherS1.Margin = New System.Windows.Forms.Padding(4)
        chkOtherS1.Name = "chkOtherS1"
        chkOtherS1.Size = New System.Drawing.Size(17, 16)
        chkOtherS1.TabIndex = 588
        chkOtherS1.UseVisualStyleBackColor = True
        '
        'chkPerfS1
        '
        chkPerfS1.AutoSize = True
        chkPerfS1.Enabled = False
        chkPerfS1.Location = New System.Drawing.Point(90, 5)
        chkPerfS1.Margin = New System.Windows.Forms.Padding(4)
        chkPerfS1.Name = "chkPerfS1"
        chkPerfS1.Size = New System.Drawing.Size(17, 16)
        chkPerfS1.TabIndex = 587
        chkPerfS1.UseVisualStyleBackColor = True
        '
        'rdoRegS1
        '
        rdoRegS1.AutoSize = True
        rdoRegS1.Enabled = False
        rdoRegS1.Location = New System.Drawing.Point(19, 5)
        rdoRegS1.Margin = New System.Windows.Forms.Padding(4)
        rdoRegS1.Name = "rdoRegS1"
        rdoRegS1.Size = New System.Drawing.Size(17, 16)
        rdoRegS1.TabIndex = 0
        rdoRegS1.UseVisualStyleBackColor = True
        '
        'Label227
        '
        Label227.AutoSize = True
        Label227.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label227.Location = New System.Drawing.Point(528, 115)
        Label227.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label227.Name = "Label227"
        Label227.Size = New System.Drawing.Size(58, 17)
        Label227.TabIndex = 1256
        Label227.Text = "Regular"
        Label227.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label216
        '
        Label216.BackColor = System.Drawing.Color.Transparent
        Label216.Cursor = System.Windows.Forms.Cursors.Default
        Label216.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label216.ForeColor = System.Drawing.SystemColors.ControlText
        Label216.Location = New System.Drawing.Point(4, 28)
        Label216.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label216.Name = "Label216"
        Label216.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label216.Size = New System.Drawing.Size(1206, 42)
        Label216.TabIndex = 976
        Label216.Text = "Names of Solicitation Letters"
        Label216.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label217
        '
        Label217.BackColor = System.Drawing.SystemColors.WindowText
        Label217.Location = New System.Drawing.Point(4, 571)
        Label217.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label217.Name = "Label217"
        Label217.Size = New System.Drawing.Size(1206, 4)
        Label217.TabIndex = 977
        '
        'Label218
        '
        Label218.BackColor = System.Drawing.SystemColors.WindowText
        Label218.Location = New System.Drawing.Point(4, 74)
        Label218.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label218.Name = "Label218"
        Label218.Size = New System.Drawing.Size(1206, 4)
        Label218.TabIndex = 978
        '
        'Label219
        '
        Label219.BackColor = System.Drawing.SystemColors.WindowText
        Label219.Location = New System.Drawing.Point(1206, 74)
        Label219.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label219.Name = "Label219"
        Label219.Size = New System.Drawing.Size(4, 500)
        Label219.TabIndex = 979
        '
        'Label220
        '
        Label220.BackColor = System.Drawing.SystemColors.WindowText
        Label220.Location = New System.Drawing.Point(4, 74)
        Label220.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label220.Name = "Label220"
        Label220.Size = New System.Drawing.Size(4, 500)
        Label220.TabIndex = 980
        '
        'lblStatementS
        '
        lblStatementS.BackColor = System.Drawing.SystemColors.Info
        lblStatementS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lblStatementS.Cursor = System.Windows.Forms.Cursors.Default
        lblStatementS.Enabled = False
        lblStatementS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblStatementS.ForeColor = System.Drawing.SystemColors.ControlText
        lblStatementS.Location = New System.Drawing.Point(98, 499)
        lblStatementS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        lblStatementS.Name = "lblStatementS"
        lblStatementS.RightToLeft = System.Windows.Forms.RightToLeft.No
        lblStatementS.Size = New System.Drawing.Size(175, 28)
        lblStatementS.TabIndex = 973
        lblStatementS.Text = "Payment Statement"
        lblStatementS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label123
        '
        Label123.BackColor = System.Drawing.Color.Transparent
        Label123.Cursor = System.Windows.Forms.Cursors.Default
        Label123.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label123.ForeColor = System.Drawing.SystemColors.ControlText
        Label123.Location = New System.Drawing.Point(15, 502)
        Label123.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label123.Name = "Label123"
        Label123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label123.Size = New System.Drawing.Size(78, 21)
        Label123.TabIndex = 972
        Label123.Text = "Statement"
        Label123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDaysS2
        '
        txtDaysS2.AcceptsReturn = True
        txtDaysS2.BackColor = System.Drawing.SystemColors.Window
        txtDaysS2.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS2.Enabled = False
        txtDaysS2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS2.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS2.Location = New System.Drawing.Point(376, 174)
        txtDaysS2.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS2.MaxLength = 2
        txtDaysS2.Name = "txtDaysS2"
        txtDaysS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS2.Size = New System.Drawing.Size(26, 26)
        txtDaysS2.TabIndex = 933
        txtDaysS2.TabStop = False
        txtDaysS2.Text = "0"
        txtDaysS2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS3
        '
        txtDaysS3.AcceptsReturn = True
        txtDaysS3.BackColor = System.Drawing.SystemColors.Window
        txtDaysS3.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS3.Enabled = False
        txtDaysS3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS3.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS3.Location = New System.Drawing.Point(376, 206)
        txtDaysS3.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS3.MaxLength = 2
        txtDaysS3.Name = "txtDaysS3"
        txtDaysS3.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS3.Size = New System.Drawing.Size(26, 26)
        txtDaysS3.TabIndex = 932
        txtDaysS3.TabStop = False
        txtDaysS3.Text = "0"
        txtDaysS3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS4
        '
        txtDaysS4.AcceptsReturn = True
        txtDaysS4.BackColor = System.Drawing.SystemColors.Window
        txtDaysS4.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS4.Enabled = False
        txtDaysS4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS4.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS4.Location = New System.Drawing.Point(376, 239)
        txtDaysS4.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS4.MaxLength = 2
        txtDaysS4.Name = "txtDaysS4"
        txtDaysS4.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS4.Size = New System.Drawing.Size(26, 26)
        txtDaysS4.TabIndex = 931
        txtDaysS4.TabStop = False
        txtDaysS4.Text = "0"
        txtDaysS4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS5
        '
        txtDaysS5.AcceptsReturn = True
        txtDaysS5.BackColor = System.Drawing.SystemColors.Window
        txtDaysS5.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS5.Enabled = False
        txtDaysS5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS5.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS5.Location = New System.Drawing.Point(376, 271)
        txtDaysS5.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS5.MaxLength = 2
        txtDaysS5.Name = "txtDaysS5"
        txtDaysS5.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS5.Size = New System.Drawing.Size(26, 26)
        txtDaysS5.TabIndex = 930
        txtDaysS5.TabStop = False
        txtDaysS5.Text = "0"
        txtDaysS5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS6
        '
        txtDaysS6.AcceptsReturn = True
        txtDaysS6.BackColor = System.Drawing.SystemColors.Window
        txtDaysS6.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS6.Enabled = False
        txtDaysS6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS6.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS6.Location = New System.Drawing.Point(376, 304)
        txtDaysS6.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS6.MaxLength = 2
        txtDaysS6.Name = "txtDaysS6"
        txtDaysS6.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS6.Size = New System.Drawing.Size(26, 26)
        txtDaysS6.TabIndex = 929
        txtDaysS6.TabStop = False
        txtDaysS6.Text = "0"
        txtDaysS6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS7
        '
        txtDaysS7.AcceptsReturn = True
        txtDaysS7.BackColor = System.Drawing.SystemColors.Window
        txtDaysS7.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS7.Enabled = False
        txtDaysS7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS7.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS7.Location = New System.Drawing.Point(376, 336)
        txtDaysS7.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS7.MaxLength = 2
        txtDaysS7.Name = "txtDaysS7"
        txtDaysS7.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS7.Size = New System.Drawing.Size(26, 26)
        txtDaysS7.TabIndex = 928
        txtDaysS7.TabStop = False
        txtDaysS7.Text = "0"
        txtDaysS7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS8
        '
        txtDaysS8.AcceptsReturn = True
        txtDaysS8.BackColor = System.Drawing.SystemColors.Window
        txtDaysS8.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS8.Enabled = False
        txtDaysS8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS8.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS8.Location = New System.Drawing.Point(376, 369)
        txtDaysS8.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS8.MaxLength = 2
        txtDaysS8.Name = "txtDaysS8"
        txtDaysS8.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS8.Size = New System.Drawing.Size(26, 26)
        txtDaysS8.TabIndex = 927
        txtDaysS8.TabStop = False
        txtDaysS8.Text = "0"
        txtDaysS8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS9
        '
        txtDaysS9.AcceptsReturn = True
        txtDaysS9.BackColor = System.Drawing.SystemColors.Window
        txtDaysS9.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS9.Enabled = False
        txtDaysS9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS9.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS9.Location = New System.Drawing.Point(376, 401)
        txtDaysS9.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS9.MaxLength = 2
        txtDaysS9.Name = "txtDaysS9"
        txtDaysS9.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS9.Size = New System.Drawing.Size(26, 26)
        txtDaysS9.TabIndex = 926
        txtDaysS9.TabStop = False
        txtDaysS9.Text = "0"
        txtDaysS9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS10
        '
        txtDaysS10.AcceptsReturn = True
        txtDaysS10.BackColor = System.Drawing.SystemColors.Window
        txtDaysS10.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS10.Enabled = False
        txtDaysS10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS10.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS10.Location = New System.Drawing.Point(376, 434)
        txtDaysS10.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS10.MaxLength = 2
        txtDaysS10.Name = "txtDaysS10"
        txtDaysS10.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS10.Size = New System.Drawing.Size(26, 26)
        txtDaysS10.TabIndex = 925
        txtDaysS10.TabStop = False
        txtDaysS10.Text = "0"
        txtDaysS10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS11
        '
        txtDaysS11.AcceptsReturn = True
        txtDaysS11.BackColor = System.Drawing.SystemColors.Window
        txtDaysS11.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS11.Enabled = False
        txtDaysS11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS11.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS11.Location = New System.Drawing.Point(376, 466)
        txtDaysS11.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS11.MaxLength = 2
        txtDaysS11.Name = "txtDaysS11"
        txtDaysS11.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS11.Size = New System.Drawing.Size(26, 26)
        txtDaysS11.TabIndex = 924
        txtDaysS11.TabStop = False
        txtDaysS11.Text = "0"
        txtDaysS11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDaysS12
        '
        txtDaysS12.AcceptsReturn = True
        txtDaysS12.BackColor = System.Drawing.SystemColors.Window
        txtDaysS12.Cursor = System.Windows.Forms.Cursors.IBeam
        txtDaysS12.Enabled = False
        txtDaysS12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtDaysS12.ForeColor = System.Drawing.SystemColors.WindowText
        txtDaysS12.Location = New System.Drawing.Point(376, 499)
        txtDaysS12.Margin = New System.Windows.Forms.Padding(4)
        txtDaysS12.MaxLength = 2
        txtDaysS12.Name = "txtDaysS12"
        txtDaysS12.RightToLeft = System.Windows.Forms.RightToLeft.No
        txtDaysS12.Size = New System.Drawing.Size(26, 26)
        txtDaysS12.TabIndex = 923
        txtDaysS12.TabStop = False
        txtDaysS12.Text = "0"
        txtDaysS12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label140
        '
        Label140.Location = New System.Drawing.Point(340, 80)
        Label140.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label140.Name = "Label140"
        Label140.Size = New System.Drawing.Size(98, 90)
        Label140.TabIndex = 922
        Label140.Text = "Number of Days to Mail Letter Prior to Due Date"
        Label140.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label159
        '
        Label159.Location = New System.Drawing.Point(275, 126)
        Label159.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label159.Name = "Label159"
        Label159.Size = New System.Drawing.Size(60, 41)
        Label159.TabIndex = 921
        Label159.Text = "Activate Letter"
        Label159.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'chkActivateS11
        '
        chkActivateS11.AutoSize = True
        chkActivateS11.Location = New System.Drawing.Point(295, 471)
        chkActivateS11.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS11.Name = "chkActivateS11"
        chkActivateS11.Size = New System.Drawing.Size(18, 17)
        chkActivateS11.TabIndex = 920
        chkActivateS11.TabStop = False
        chkActivateS11.UseVisualStyleBackColor = True
        '
        'chkActivateS2
        '
        chkActivateS2.AutoSize = True
        chkActivateS2.Location = New System.Drawing.Point(295, 179)
        chkActivateS2.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS2.Name = "chkActivateS2"
        chkActivateS2.Size = New System.Drawing.Size(18, 17)
        chkActivateS2.TabIndex = 919
        chkActivateS2.TabStop = False
        chkActivateS2.UseVisualStyleBackColor = True
        '
        'chkActivateS3
        '
        chkActivateS3.AutoSize = True
        chkActivateS3.Location = New System.Drawing.Point(295, 211)
        chkActivateS3.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS3.Name = "chkActivateS3"
        chkActivateS3.Size = New System.Drawing.Size(18, 17)
        chkActivateS3.TabIndex = 918
        chkActivateS3.TabStop = False
        chkActivateS3.UseVisualStyleBackColor = True
        '
        'chkActivateS4
        '
        chkActivateS4.AutoSize = True
        chkActivateS4.Location = New System.Drawing.Point(295, 244)
        chkActivateS4.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS4.Name = "chkActivateS4"
        chkActivateS4.Size = New System.Drawing.Size(18, 17)
        chkActivateS4.TabIndex = 917
        chkActivateS4.TabStop = False
        chkActivateS4.UseVisualStyleBackColor = True
        '
        'chkActivateS5
        '
        chkActivateS5.AutoSize = True
        chkActivateS5.Location = New System.Drawing.Point(295, 276)
        chkActivateS5.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS5.Name = "chkActivateS5"
        chkActivateS5.Size = New System.Drawing.Size(18, 17)
        chkActivateS5.TabIndex = 916
        chkActivateS5.TabStop = False
        chkActivateS5.UseVisualStyleBackColor = True
        '
        'chkActivateS6
        '
        chkActivateS6.AutoSize = True
        chkActivateS6.Location = New System.Drawing.Point(295, 309)
        chkActivateS6.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS6.Name = "chkActivateS6"
        chkActivateS6.Size = New System.Drawing.Size(18, 17)
        chkActivateS6.TabIndex = 915
        chkActivateS6.TabStop = False
        chkActivateS6.UseVisualStyleBackColor = True
        '
        'chkActivateS7
        '
        chkActivateS7.AutoSize = True
        chkActivateS7.Location = New System.Drawing.Point(295, 341)
        chkActivateS7.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS7.Name = "chkActivateS7"
        chkActivateS7.Size = New System.Drawing.Size(18, 17)
        chkActivateS7.TabIndex = 914
        chkActivateS7.TabStop = False
        chkActivateS7.UseVisualStyleBackColor = True
        '
        'chkActivateS8
        '
        chkActivateS8.AutoSize = True
        chkActivateS8.Location = New System.Drawing.Point(295, 374)
        chkActivateS8.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS8.Name = "chkActivateS8"
        chkActivateS8.Size = New System.Drawing.Size(18, 17)
        chkActivateS8.TabIndex = 913
        chkActivateS8.TabStop = False
        chkActivateS8.UseVisualStyleBackColor = True
        '
        'chkActivateS9
        '
        chkActivateS9.AutoSize = True
        chkActivateS9.Location = New System.Drawing.Point(295, 406)
        chkActivateS9.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS9.Name = "chkActivateS9"
        chkActivateS9.Size = New System.Drawing.Size(18, 17)
        chkActivateS9.TabIndex = 912
        chkActivateS9.TabStop = False
        chkActivateS9.UseVisualStyleBackColor = True
        '
        'chkActivateS10
        '
        chkActivateS10.AutoSize = True
        chkActivateS10.Location = New System.Drawing.Point(295, 439)
        chkActivateS10.Margin = New System.Windows.Forms.Padding(4)
        chkActivateS10.Name = "chkActivateS10"
        chkActivateS10.Size = New System.Drawing.Size(18, 17)
        chkActivateS10.TabIndex = 911
        chkActivateS10.TabStop = False
        chkActivateS10.UseVisualStyleBackColor = True
        '
        'lblDemandS
        '
        lblDemandS.BackColor = System.Drawing.SystemColors.Info
        lblDemandS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lblDemandS.Cursor = System.Windows.Forms.Cursors.Default
        lblDemandS.Enabled = False
    End Sub
#End Region
End Class
