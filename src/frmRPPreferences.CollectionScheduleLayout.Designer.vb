Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.txtPathJ4.Location = New System.Drawing.Point(511, 39)
        Me.txtPathJ4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ4.MaxLength = 0
        Me.txtPathJ4.Name = "txtPathJ4"
        Me.txtPathJ4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ4.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ4.TabIndex = 532
        Me.txtPathJ4.Visible = False
        '
        'txtPathJ6
        '
        Me.txtPathJ6.AcceptsReturn = True
        Me.txtPathJ6.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ6.Location = New System.Drawing.Point(581, 39)
        Me.txtPathJ6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ6.MaxLength = 0
        Me.txtPathJ6.Name = "txtPathJ6"
        Me.txtPathJ6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ6.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ6.TabIndex = 529
        Me.txtPathJ6.Visible = False
        '
        'txtPathJ8
        '
        Me.txtPathJ8.AcceptsReturn = True
        Me.txtPathJ8.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ8.Location = New System.Drawing.Point(651, 39)
        Me.txtPathJ8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ8.MaxLength = 0
        Me.txtPathJ8.Name = "txtPathJ8"
        Me.txtPathJ8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ8.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ8.TabIndex = 527
        Me.txtPathJ8.Visible = False
        '
        'txtPathJ10
        '
        Me.txtPathJ10.AcceptsReturn = True
        Me.txtPathJ10.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ10.Location = New System.Drawing.Point(721, 39)
        Me.txtPathJ10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ10.MaxLength = 0
        Me.txtPathJ10.Name = "txtPathJ10"
        Me.txtPathJ10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ10.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ10.TabIndex = 526
        Me.txtPathJ10.Visible = False
        '
        'txtPathJ12
        '
        Me.txtPathJ12.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ12.Location = New System.Drawing.Point(791, 39)
        Me.txtPathJ12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ12.MaxLength = 0
        Me.txtPathJ12.Name = "txtPathJ12"
        Me.txtPathJ12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ12.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ12.TabIndex = 524
        Me.txtPathJ12.Visible = False
        '
        'txtPathC2
        '
        Me.txtPathC2.AcceptsReturn = True
        Me.txtPathC2.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC2.Location = New System.Drawing.Point(4, 39)
        Me.txtPathC2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC2.MaxLength = 0
        Me.txtPathC2.Name = "txtPathC2"
        Me.txtPathC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC2.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC2.TabIndex = 508
        Me.txtPathC2.Visible = False
        '
        'txtPathC3
        '
        Me.txtPathC3.AcceptsReturn = True
        Me.txtPathC3.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC3.Location = New System.Drawing.Point(74, 4)
        Me.txtPathC3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC3.MaxLength = 0
        Me.txtPathC3.Name = "txtPathC3"
        Me.txtPathC3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC3.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC3.TabIndex = 506
        Me.txtPathC3.Visible = False
        '
        'txtPathC5
        '
        Me.txtPathC5.AcceptsReturn = True
        Me.txtPathC5.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC5.Location = New System.Drawing.Point(144, 4)
        Me.txtPathC5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC5.MaxLength = 0
        Me.txtPathC5.Name = "txtPathC5"
        Me.txtPathC5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC5.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC5.TabIndex = 505
        Me.txtPathC5.Visible = False
        '
        'txtPathC6
        '
        Me.txtPathC6.AcceptsReturn = True
        Me.txtPathC6.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC6.Location = New System.Drawing.Point(144, 39)
        Me.txtPathC6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC6.MaxLength = 0
        Me.txtPathC6.Name = "txtPathC6"
        Me.txtPathC6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC6.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC6.TabIndex = 504
        Me.txtPathC6.Visible = False
        '
        'txtPathC7
        '
        Me.txtPathC7.AcceptsReturn = True
        Me.txtPathC7.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC7.Location = New System.Drawing.Point(214, 4)
        Me.txtPathC7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC7.MaxLength = 0
        Me.txtPathC7.Name = "txtPathC7"
        Me.txtPathC7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC7.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC7.TabIndex = 503
        Me.txtPathC7.Visible = False
        '
        'txtPathC8
        '
        Me.txtPathC8.AcceptsReturn = True
        Me.txtPathC8.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC8.Location = New System.Drawing.Point(214, 39)
        Me.txtPathC8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC8.MaxLength = 0
        Me.txtPathC8.Name = "txtPathC8"
        Me.txtPathC8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC8.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC8.TabIndex = 502
        Me.txtPathC8.Visible = False
        '
        'txtPathC10
        '
        Me.txtPathC10.AcceptsReturn = True
        Me.txtPathC10.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC10.Location = New System.Drawing.Point(284, 39)
        Me.txtPathC10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC10.MaxLength = 0
        Me.txtPathC10.Name = "txtPathC10"
        Me.txtPathC10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC10.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC10.TabIndex = 501
        Me.txtPathC10.Visible = False
        '
        'txtPathC9
        '
        Me.txtPathC9.AcceptsReturn = True
        Me.txtPathC9.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC9.Location = New System.Drawing.Point(284, 4)
        Me.txtPathC9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC9.MaxLength = 0
        Me.txtPathC9.Name = "txtPathC9"
        Me.txtPathC9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC9.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC9.TabIndex = 500
        Me.txtPathC9.Visible = False
        '
        'txtPathC12
        '
        Me.txtPathC12.AcceptsReturn = True
        Me.txtPathC12.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC12.Location = New System.Drawing.Point(354, 39)
        Me.txtPathC12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC12.MaxLength = 0
        Me.txtPathC12.Name = "txtPathC12"
        Me.txtPathC12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC12.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC12.TabIndex = 499
        Me.txtPathC12.Visible = False
        '
        'txtPathC11
        '
        Me.txtPathC11.AcceptsReturn = True
        Me.txtPathC11.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC11.Location = New System.Drawing.Point(354, 4)
        Me.txtPathC11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC11.MaxLength = 0
        Me.txtPathC11.Name = "txtPathC11"
        Me.txtPathC11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC11.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC11.TabIndex = 498
        Me.txtPathC11.Visible = False
        '
        'txtDaysC5
        '
        Me.txtDaysC5.AcceptsReturn = True
        Me.txtDaysC5.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC5.Location = New System.Drawing.Point(376, 271)
        Me.txtDaysC5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC5.MaxLength = 2
        Me.txtDaysC5.Name = "txtDaysC5"
        Me.txtDaysC5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC5.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC5.TabIndex = 461
        Me.txtDaysC5.TabStop = False
        Me.txtDaysC5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC6
        '
        Me.txtDaysC6.AcceptsReturn = True
        Me.txtDaysC6.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC6.Location = New System.Drawing.Point(376, 304)
        Me.txtDaysC6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC6.MaxLength = 2
        Me.txtDaysC6.Name = "txtDaysC6"
        Me.txtDaysC6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC6.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC6.TabIndex = 460
        Me.txtDaysC6.TabStop = False
        Me.txtDaysC6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC7
        '
        Me.txtDaysC7.AcceptsReturn = True
        Me.txtDaysC7.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC7.Location = New System.Drawing.Point(376, 336)
        Me.txtDaysC7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC7.MaxLength = 2
        Me.txtDaysC7.Name = "txtDaysC7"
        Me.txtDaysC7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC7.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC7.TabIndex = 459
        Me.txtDaysC7.TabStop = False
        Me.txtDaysC7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC8
        '
        Me.txtDaysC8.AcceptsReturn = True
        Me.txtDaysC8.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC8.Location = New System.Drawing.Point(376, 369)
        Me.txtDaysC8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC8.MaxLength = 2
        Me.txtDaysC8.Name = "txtDaysC8"
        Me.txtDaysC8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC8.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC8.TabIndex = 458
        Me.txtDaysC8.TabStop = False
        Me.txtDaysC8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC9
        '
        Me.txtDaysC9.AcceptsReturn = True
        Me.txtDaysC9.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC9.Location = New System.Drawing.Point(376, 401)
        Me.txtDaysC9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC9.MaxLength = 2
        Me.txtDaysC9.Name = "txtDaysC9"
        Me.txtDaysC9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC9.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC9.TabIndex = 457
        Me.txtDaysC9.TabStop = False
        Me.txtDaysC9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC10
        '
        Me.txtDaysC10.AcceptsReturn = True
        Me.txtDaysC10.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC10.Location = New System.Drawing.Point(376, 434)
        Me.txtDaysC10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC10.MaxLength = 2
        Me.txtDaysC10.Name = "txtDaysC10"
        Me.txtDaysC10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC10.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC10.TabIndex = 456
        Me.txtDaysC10.TabStop = False
        Me.txtDaysC10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC11
        '
        Me.txtDaysC11.AcceptsReturn = True
        Me.txtDaysC11.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC11.Location = New System.Drawing.Point(376, 466)
        Me.txtDaysC11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC11.MaxLength = 2
        Me.txtDaysC11.Name = "txtDaysC11"
        Me.txtDaysC11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC11.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC11.TabIndex = 455
        Me.txtDaysC11.TabStop = False
        Me.txtDaysC11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC12
        '
        Me.txtDaysC12.AcceptsReturn = True
        Me.txtDaysC12.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC12.Location = New System.Drawing.Point(376, 499)
        Me.txtDaysC12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC12.MaxLength = 2
        Me.txtDaysC12.Name = "txtDaysC12"
        Me.txtDaysC12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC12.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC12.TabIndex = 443
        Me.txtDaysC12.TabStop = False
        Me.txtDaysC12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC3
        '
        Me.txtDaysC3.AcceptsReturn = True
        Me.txtDaysC3.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC3.Location = New System.Drawing.Point(376, 206)
        Me.txtDaysC3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC3.MaxLength = 2
        Me.txtDaysC3.Name = "txtDaysC3"
        Me.txtDaysC3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC3.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC3.TabIndex = 441
        Me.txtDaysC3.TabStop = False
        Me.txtDaysC3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC4
        '
        Me.txtDaysC4.AcceptsReturn = True
        Me.txtDaysC4.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC4.Location = New System.Drawing.Point(376, 239)
        Me.txtDaysC4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC4.MaxLength = 2
        Me.txtDaysC4.Name = "txtDaysC4"
        Me.txtDaysC4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC4.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC4.TabIndex = 440
        Me.txtDaysC4.TabStop = False
        Me.txtDaysC4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDaysC2
        '
        Me.txtDaysC2.AcceptsReturn = True
        Me.txtDaysC2.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysC2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysC2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysC2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysC2.Location = New System.Drawing.Point(376, 174)
        Me.txtDaysC2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysC2.MaxLength = 2
        Me.txtDaysC2.Name = "txtDaysC2"
        Me.txtDaysC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysC2.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysC2.TabIndex = 439
        Me.txtDaysC2.TabStop = False
        Me.txtDaysC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(340, 80)
        Me.Label105.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(98, 90)
        Me.Label105.TabIndex = 437
        Me.Label105.Text = "Number of Days to Mail Letter Prior to Due Date"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'chkActivateC3
        '
        Me.chkActivateC3.AutoSize = True
        Me.chkActivateC3.Location = New System.Drawing.Point(295, 211)
        Me.chkActivateC3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC3.Name = "chkActivateC3"
        Me.chkActivateC3.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC3.TabIndex = 433
        Me.chkActivateC3.TabStop = False
        Me.chkActivateC3.UseVisualStyleBackColor = True
        '
        'chkActivateC4
        '
        Me.chkActivateC4.AutoSize = True
        Me.chkActivateC4.Location = New System.Drawing.Point(295, 244)
        Me.chkActivateC4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC4.Name = "chkActivateC4"
        Me.chkActivateC4.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC4.TabIndex = 432
        Me.chkActivateC4.TabStop = False
        Me.chkActivateC4.UseVisualStyleBackColor = True
        '
        'chkActivateC5
        '
        Me.chkActivateC5.AutoSize = True
        Me.chkActivateC5.Location = New System.Drawing.Point(295, 276)
        Me.chkActivateC5.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC5.Name = "chkActivateC5"
        Me.chkActivateC5.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC5.TabIndex = 431
        Me.chkActivateC5.TabStop = False
        Me.chkActivateC5.UseVisualStyleBackColor = True
        '
        'chkActivateC6
        '
        Me.chkActivateC6.AutoSize = True
        Me.chkActivateC6.Location = New System.Drawing.Point(295, 309)
        Me.chkActivateC6.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC6.Name = "chkActivateC6"
        Me.chkActivateC6.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC6.TabIndex = 430
        Me.chkActivateC6.TabStop = False
        Me.chkActivateC6.UseVisualStyleBackColor = True
        '
        'chkActivateC7
        '
        Me.chkActivateC7.AutoSize = True
        Me.chkActivateC7.Location = New System.Drawing.Point(295, 341)
        Me.chkActivateC7.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC7.Name = "chkActivateC7"
        Me.chkActivateC7.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC7.TabIndex = 429
        Me.chkActivateC7.TabStop = False
        Me.chkActivateC7.UseVisualStyleBackColor = True
        '
        'chkActivateC8
        '
        Me.chkActivateC8.AutoSize = True
        Me.chkActivateC8.Location = New System.Drawing.Point(295, 374)
        Me.chkActivateC8.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC8.Name = "chkActivateC8"
        Me.chkActivateC8.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC8.TabIndex = 428
        Me.chkActivateC8.TabStop = False
        Me.chkActivateC8.UseVisualStyleBackColor = True
        '
        'chkActivateC9
        '
        Me.chkActivateC9.AutoSize = True
        Me.chkActivateC9.Location = New System.Drawing.Point(295, 406)
        Me.chkActivateC9.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC9.Name = "chkActivateC9"
        Me.chkActivateC9.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC9.TabIndex = 427
        Me.chkActivateC9.TabStop = False
        Me.chkActivateC9.UseVisualStyleBackColor = True
        '
        'chkActivateC10
        '
        Me.chkActivateC10.AutoSize = True
        Me.chkActivateC10.Location = New System.Drawing.Point(295, 439)
        Me.chkActivateC10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC10.Name = "chkActivateC10"
        Me.chkActivateC10.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC10.TabIndex = 426
        Me.chkActivateC10.TabStop = False
        Me.chkActivateC10.UseVisualStyleBackColor = True
        '
        'chkActivateC11
        '
        Me.chkActivateC11.AutoSize = True
        Me.chkActivateC11.Location = New System.Drawing.Point(295, 471)
        Me.chkActivateC11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC11.Name = "chkActivateC11"
        Me.chkActivateC11.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC11.TabIndex = 425
        Me.chkActivateC11.TabStop = False
        Me.chkActivateC11.UseVisualStyleBackColor = True
        '
        'chkActivateC2
        '
        Me.chkActivateC2.AutoSize = True
        Me.chkActivateC2.Location = New System.Drawing.Point(295, 179)
        Me.chkActivateC2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateC2.Name = "chkActivateC2"
        Me.chkActivateC2.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateC2.TabIndex = 414
        Me.chkActivateC2.TabStop = False
        Me.chkActivateC2.UseVisualStyleBackColor = True
        '
        'lblDemandC
        '
        Me.lblDemandC.BackColor = System.Drawing.SystemColors.Info
        Me.lblDemandC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDemandC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemandC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemandC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemandC.Location = New System.Drawing.Point(98, 141)
        Me.lblDemandC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDemandC.Name = "lblDemandC"
        Me.lblDemandC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemandC.Size = New System.Drawing.Size(175, 28)
        Me.lblDemandC.TabIndex = 413
        Me.lblDemandC.Text = "Demand Letter"
        Me.lblDemandC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.Transparent
        Me.Label101.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label101.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label101.Location = New System.Drawing.Point(15, 178)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label101.Size = New System.Drawing.Size(78, 21)
        Me.Label101.TabIndex = 411
        Me.Label101.Text = "Letter 02"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNameC11
        '
        Me.txtNameC11.AcceptsReturn = True
        Me.txtNameC11.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC11.Location = New System.Drawing.Point(98, 466)
        Me.txtNameC11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC11.MaxLength = 16
        Me.txtNameC11.Name = "txtNameC11"
        Me.txtNameC11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC11.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC11.TabIndex = 20
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label100.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label100.Location = New System.Drawing.Point(15, 470)
        Me.Label100.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label100.Name = "Label100"
        Me.Label100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label100.Size = New System.Drawing.Size(78, 21)
        Me.Label100.TabIndex = 408
        Me.Label100.Text = "Letter 11"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(275, 126)
        Me.Label99.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(60, 41)
        Me.Label99.TabIndex = 405
        Me.Label99.Text = "Activate Letter"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtNameC2
        '
        Me.txtNameC2.AcceptsReturn = True
        Me.txtNameC2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC2.Location = New System.Drawing.Point(98, 174)
        Me.txtNameC2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC2.MaxLength = 16
        Me.txtNameC2.Name = "txtNameC2"
        Me.txtNameC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC2.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC2.TabIndex = 11
        '
        'txtNameC3
        '
        Me.txtNameC3.AcceptsReturn = True
        Me.txtNameC3.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC3.Location = New System.Drawing.Point(98, 206)
        Me.txtNameC3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC3.MaxLength = 16
        Me.txtNameC3.Name = "txtNameC3"
        Me.txtNameC3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC3.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC3.TabIndex = 12
        '
        'txtNameC4
        '
        Me.txtNameC4.AcceptsReturn = True
        Me.txtNameC4.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC4.Location = New System.Drawing.Point(98, 239)
        Me.txtNameC4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC4.MaxLength = 16
        Me.txtNameC4.Name = "txtNameC4"
        Me.txtNameC4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC4.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC4.TabIndex = 13
        '
        'txtNameC5
        '
        Me.txtNameC5.AcceptsReturn = True
        Me.txtNameC5.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC5.Location = New System.Drawing.Point(98, 271)
        Me.txtNameC5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC5.MaxLength = 16
        Me.txtNameC5.Name = "txtNameC5"
        Me.txtNameC5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC5.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC5.TabIndex = 14
        '
        'txtNameC6
        '
        Me.txtNameC6.AcceptsReturn = True
        Me.txtNameC6.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC6.Location = New System.Drawing.Point(98, 304)
        Me.txtNameC6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC6.MaxLength = 16
        Me.txtNameC6.Name = "txtNameC6"
        Me.txtNameC6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC6.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC6.TabIndex = 15
        '
        'txtNameC7
        '
        Me.txtNameC7.AcceptsReturn = True
        Me.txtNameC7.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC7.Location = New System.Drawing.Point(98, 336)
        Me.txtNameC7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC7.MaxLength = 16
        Me.txtNameC7.Name = "txtNameC7"
        Me.txtNameC7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC7.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC7.TabIndex = 16
        '
        'txtNameC8
        '
        Me.txtNameC8.AcceptsReturn = True
        Me.txtNameC8.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC8.Location = New System.Drawing.Point(98, 369)
        Me.txtNameC8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC8.MaxLength = 16
        Me.txtNameC8.Name = "txtNameC8"
        Me.txtNameC8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC8.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC8.TabIndex = 17
        '
        'txtNameC9
        '
        Me.txtNameC9.AcceptsReturn = True
        Me.txtNameC9.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC9.Location = New System.Drawing.Point(98, 401)
        Me.txtNameC9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC9.MaxLength = 16
        Me.txtNameC9.Name = "txtNameC9"
        Me.txtNameC9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC9.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC9.TabIndex = 18
        '
        'txtNameC10
        '
        Me.txtNameC10.AcceptsReturn = True
        Me.txtNameC10.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameC10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameC10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameC10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameC10.Location = New System.Drawing.Point(98, 434)
        Me.txtNameC10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameC10.MaxLength = 16
        Me.txtNameC10.Name = "txtNameC10"
        Me.txtNameC10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameC10.Size = New System.Drawing.Size(174, 26)
        Me.txtNameC10.TabIndex = 19
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line4.Location = New System.Drawing.Point(4, 571)
        Me.Line4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(1206, 4)
        Me.Line4.TabIndex = 401
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Location = New System.Drawing.Point(4, 74)
        Me.Line3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1206, 4)
        Me.Line3.TabIndex = 402
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Location = New System.Drawing.Point(1206, 74)
        Me.Line2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(4, 500)
        Me.Line2.TabIndex = 403
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(4, 74)
        Me.Line1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(4, 500)
        Me.Line1.TabIndex = 404
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(15, 145)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(78, 21)
        Me.Label46.TabIndex = 400
        Me.Label46.Text = "Demand"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(15, 502)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(78, 21)
        Me.Label45.TabIndex = 399
        Me.Label45.Text = "Statement"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(15, 210)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(78, 21)
        Me.Label44.TabIndex = 398
        Me.Label44.Text = "Letter 03"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(15, 242)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(78, 21)
        Me.Label43.TabIndex = 397
        Me.Label43.Text = "Letter 04"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(15, 308)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(78, 21)
        Me.Label41.TabIndex = 395
        Me.Label41.Text = "Letter 06"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(15, 340)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(78, 21)
        Me.Label40.TabIndex = 394
        Me.Label40.Text = "Letter 07"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(15, 372)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(78, 21)
        Me.Label39.TabIndex = 393
        Me.Label39.Text = "Letter 08"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(15, 405)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(78, 21)
        Me.Label38.TabIndex = 392
        Me.Label38.Text = "Letter 09"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(15, 438)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(78, 21)
        Me.Label37.TabIndex = 391
        Me.Label37.Text = "Letter 10"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(98, 99)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(188, 32)
        Me.Label35.TabIndex = 389
        Me.Label35.Text = "Letter Name"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(15, 275)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(78, 21)
        Me.Label42.TabIndex = 396
        Me.Label42.Text = "Letter 05"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPathC4
        '
        Me.txtPathC4.AcceptsReturn = True
        Me.txtPathC4.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathC4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathC4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathC4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathC4.Location = New System.Drawing.Point(74, 39)
        Me.txtPathC4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathC4.MaxLength = 0
        Me.txtPathC4.Name = "txtPathC4"
        Me.txtPathC4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathC4.Size = New System.Drawing.Size(62, 26)
        Me.txtPathC4.TabIndex = 507
        Me.txtPathC4.Visible = False
        '
        'cboC1
        '
        Me.cboC1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC1.FormattingEnabled = True
        Me.cboC1.Items.AddRange(New Object() {"Demand - Style 1", "Demand - Style 2 - ""No Make Check Payable""", "Demand - Style 3", "Demand - Perforated Paper; Style 1", "Demand - Perforated Paper; Style 2 - ""No Check""", "", "Demand - Custom Header; Style 1", "Demand - Custom Header; Style 2 - ""No Check""", "Demand - Custom Header; Style 3", "Demand - Custom Header; Perforated Paper; Style 1", "Demand - Custom Header; Perforated Paper; Style 2", "", "California", "CA Demand - Style 1", "CA Demand - Custom Header; Style 1"})
        Me.cboC1.Location = New System.Drawing.Point(731, 141)
        Me.cboC1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC1.Name = "cboC1"
        Me.cboC1.Size = New System.Drawing.Size(424, 26)
        Me.cboC1.TabIndex = 3014
        Me.cboC1.TabStop = False
        '
        'cboC2
        '
        Me.cboC2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC2.FormattingEnabled = True
        Me.cboC2.Location = New System.Drawing.Point(731, 174)
        Me.cboC2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC2.Name = "cboC2"
        Me.cboC2.Size = New System.Drawing.Size(424, 26)
        Me.cboC2.TabIndex = 3015
        Me.cboC2.TabStop = False
        '
        'cboC3
        '
        Me.cboC3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC3.FormattingEnabled = True
        Me.cboC3.Location = New System.Drawing.Point(731, 206)
        Me.cboC3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC3.Name = "cboC3"
        Me.cboC3.Size = New System.Drawing.Size(424, 26)
        Me.cboC3.TabIndex = 3024
        Me.cboC3.TabStop = False
        '
        'cboC4
        '
        Me.cboC4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC4.FormattingEnabled = True
        Me.cboC4.Location = New System.Drawing.Point(731, 239)
        Me.cboC4.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC4.Name = "cboC4"
        Me.cboC4.Size = New System.Drawing.Size(424, 26)
        Me.cboC4.TabIndex = 3023
        Me.cboC4.TabStop = False
        '
        'cboC5
        '
        Me.cboC5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC5.FormattingEnabled = True
        Me.cboC5.Location = New System.Drawing.Point(731, 271)
        Me.cboC5.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC5.Name = "cboC5"
        Me.cboC5.Size = New System.Drawing.Size(424, 26)
        Me.cboC5.TabIndex = 3022
        Me.cboC5.TabStop = False
        '
        'cboC6
        '
        Me.cboC6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC6.FormattingEnabled = True
        Me.cboC6.Location = New System.Drawing.Point(731, 304)
        Me.cboC6.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC6.Name = "cboC6"
        Me.cboC6.Size = New System.Drawing.Size(424, 26)
        Me.cboC6.TabIndex = 3021
        Me.cboC6.TabStop = False
        '
        'cboC7
        '
        Me.cboC7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC7.FormattingEnabled = True
        Me.cboC7.Location = New System.Drawing.Point(731, 336)
        Me.cboC7.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC7.Name = "cboC7"
        Me.cboC7.Size = New System.Drawing.Size(424, 26)
        Me.cboC7.TabIndex = 3020
        Me.cboC7.TabStop = False
        '
        'cboC8
        '
        Me.cboC8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC8.FormattingEnabled = True
        Me.cboC8.Location = New System.Drawing.Point(731, 369)
        Me.cboC8.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC8.Name = "cboC8"
        Me.cboC8.Size = New System.Drawing.Size(424, 26)
        Me.cboC8.TabIndex = 3019
        Me.cboC8.TabStop = False
        '
        'cboC9
        '
        Me.cboC9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC9.FormattingEnabled = True
        Me.cboC9.Location = New System.Drawing.Point(731, 401)
        Me.cboC9.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC9.Name = "cboC9"
        Me.cboC9.Size = New System.Drawing.Size(424, 26)
        Me.cboC9.TabIndex = 3018
        Me.cboC9.TabStop = False
        '
        'cboC10
        '
        Me.cboC10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC10.FormattingEnabled = True
        Me.cboC10.Location = New System.Drawing.Point(731, 434)
        Me.cboC10.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC10.Name = "cboC10"
        Me.cboC10.Size = New System.Drawing.Size(424, 26)
        Me.cboC10.TabIndex = 3017
        Me.cboC10.TabStop = False
        '
        'cboC11
        '
        Me.cboC11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC11.FormattingEnabled = True
        Me.cboC11.Location = New System.Drawing.Point(731, 466)
        Me.cboC11.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC11.Name = "cboC11"
        Me.cboC11.Size = New System.Drawing.Size(424, 26)
        Me.cboC11.TabIndex = 3016
        Me.cboC11.TabStop = False
        '
        'cboC12
        '
        Me.cboC12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboC12.FormattingEnabled = True
        Me.cboC12.Items.AddRange(New Object() {"Payment Statement - Style 1", "Payment Statement - Style 1 - Settlement Offer", "Payment Statement - Style 2 - ""No Make Check Payable""", "Payment Statement - Style 2 - Settlement; ""No Check""", "", "Payment Statement - Custom Header; Style 1", "Payment Statement - Custom Header; Style 1 - Settlement", "Payment Statement - Custom; Style 2 - ""No Check""", "Payment Statement - Custom; Style 2 - Settle; ""No Check""", "", "Payment Statement - Perforated Paper; Style 1", "Payment Statement - Perforated Paper; Style 1 - Settlement", "Payment Statement - Perforated Paper; Style 2 - ""No Check""", "Payment Statement - Perforated Paper; Style 2 - Set; No Ch", "", "Payment Statement - Perf Paper; Custom Header; Style 1", "Payment Statement - Perf Paper; Custom; Style 1 - Settle", "Payment Statement - Perf Paper; Custom; Style 2 - No Ch", "Payment Statement - Perf; Cust; Style 2 - Settle; No Check"})
        Me.cboC12.Location = New System.Drawing.Point(731, 499)
        Me.cboC12.Margin = New System.Windows.Forms.Padding(4)
        Me.cboC12.Name = "cboC12"
        Me.cboC12.Size = New System.Drawing.Size(424, 26)
        Me.cboC12.TabIndex = 3025
        Me.cboC12.TabStop = False
        '
        'TabJudgmentLetters
        '
        Me.TabJudgmentLetters.BackColor = System.Drawing.Color.Transparent
        Me.TabJudgmentLetters.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabJudgmentLetters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabJudgmentLetters.Controls.Add(Me.txtPathJ13)
        Me.TabJudgmentLetters.Controls.Add(Me.Label327)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ13)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ13)
        Me.TabJudgmentLetters.Controls.Add(Me.linkLetter3)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ2)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ3)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ4)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ5)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ6)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ7)
        Me.TabJudgmentLetters.Controls.Add(Me.txtPathJ1)
        Me.TabJudgmentLetters.Controls.Add(Me.txtPathJ11)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ8)
        Me.TabJudgmentLetters.Controls.Add(Me.txtPathJ9)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ9)
        Me.TabJudgmentLetters.Controls.Add(Me.txtPathJ7)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ10)
        Me.TabJudgmentLetters.Controls.Add(Me.txtPathJ5)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ11)
        Me.TabJudgmentLetters.Controls.Add(Me.txtPathJ3)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ12)
        Me.TabJudgmentLetters.Controls.Add(Me.LinkCboJ1)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ1)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ2)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ3)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ4)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ5)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ6)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ7)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ8)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ9)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ10)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ11)
        Me.TabJudgmentLetters.Controls.Add(Me.cboJ12)
        Me.TabJudgmentLetters.Controls.Add(Me.Label137)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ12)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ11)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ10)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ9)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ8)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ7)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ6)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ5)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ4)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ3)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ2)
        Me.TabJudgmentLetters.Controls.Add(Me.txtCopiesJ1)
        Me.TabJudgmentLetters.Controls.Add(Me.Label228)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel45)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel2)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel3)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel4)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel5)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel6)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel7)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel8)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel9)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel10)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel11)
    End Sub

End Class
