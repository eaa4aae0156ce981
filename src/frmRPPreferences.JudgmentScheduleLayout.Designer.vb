Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.Label107.Text = "Names of Judgment Letters"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label212.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label212.Location = New System.Drawing.Point(4, 571)
        Me.Label212.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(1206, 4)
        Me.Label212.TabIndex = 734
        Me.Label213.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label213.Location = New System.Drawing.Point(4, 74)
        Me.Label213.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(1206, 4)
        Me.Label213.TabIndex = 735
        Me.Label214.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label214.Location = New System.Drawing.Point(1206, 74)
        Me.Label214.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(4, 500)
        Me.Label214.TabIndex = 736
        Me.Label215.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label215.Location = New System.Drawing.Point(4, 74)
        Me.Label215.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(4, 500)
        Me.Label215.TabIndex = 737
        Me.lblStatementJ.BackColor = System.Drawing.SystemColors.Info
        Me.lblStatementJ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatementJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatementJ.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatementJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatementJ.Location = New System.Drawing.Point(98, 499)
        Me.lblStatementJ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatementJ.Name = "lblStatementJ"
        Me.lblStatementJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatementJ.Size = New System.Drawing.Size(175, 28)
        Me.lblStatementJ.TabIndex = 732
        Me.lblStatementJ.Text = "Payment Statement"
        Me.lblStatementJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtDaysJ2.AcceptsReturn = True
        Me.txtDaysJ2.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ2.Location = New System.Drawing.Point(376, 174)
        Me.txtDaysJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ2.MaxLength = 2
        Me.txtDaysJ2.Name = "txtDaysJ2"
        Me.txtDaysJ2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ2.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ2.TabIndex = 717
        Me.txtDaysJ2.TabStop = False
        Me.txtDaysJ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ3.AcceptsReturn = True
        Me.txtDaysJ3.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ3.Location = New System.Drawing.Point(376, 206)
        Me.txtDaysJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ3.MaxLength = 2
        Me.txtDaysJ3.Name = "txtDaysJ3"
        Me.txtDaysJ3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ3.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ3.TabIndex = 716
        Me.txtDaysJ3.TabStop = False
        Me.txtDaysJ3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ4.AcceptsReturn = True
        Me.txtDaysJ4.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ4.Location = New System.Drawing.Point(376, 239)
        Me.txtDaysJ4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ4.MaxLength = 2
        Me.txtDaysJ4.Name = "txtDaysJ4"
        Me.txtDaysJ4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ4.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ4.TabIndex = 715
        Me.txtDaysJ4.TabStop = False
        Me.txtDaysJ4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ5.AcceptsReturn = True
        Me.txtDaysJ5.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ5.Location = New System.Drawing.Point(376, 271)
        Me.txtDaysJ5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ5.MaxLength = 2
        Me.txtDaysJ5.Name = "txtDaysJ5"
        Me.txtDaysJ5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ5.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ5.TabIndex = 714
        Me.txtDaysJ5.TabStop = False
        Me.txtDaysJ5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ6.AcceptsReturn = True
        Me.txtDaysJ6.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ6.Location = New System.Drawing.Point(376, 304)
        Me.txtDaysJ6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ6.MaxLength = 2
        Me.txtDaysJ6.Name = "txtDaysJ6"
        Me.txtDaysJ6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ6.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ6.TabIndex = 713
        Me.txtDaysJ6.TabStop = False
        Me.txtDaysJ6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ7.AcceptsReturn = True
        Me.txtDaysJ7.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ7.Location = New System.Drawing.Point(376, 336)
        Me.txtDaysJ7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ7.MaxLength = 2
        Me.txtDaysJ7.Name = "txtDaysJ7"
        Me.txtDaysJ7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ7.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ7.TabIndex = 712
        Me.txtDaysJ7.TabStop = False
        Me.txtDaysJ7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ8.AcceptsReturn = True
        Me.txtDaysJ8.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ8.Location = New System.Drawing.Point(376, 369)
        Me.txtDaysJ8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ8.MaxLength = 2
        Me.txtDaysJ8.Name = "txtDaysJ8"
        Me.txtDaysJ8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ8.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ8.TabIndex = 711
        Me.txtDaysJ8.TabStop = False
        Me.txtDaysJ8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ9.AcceptsReturn = True
        Me.txtDaysJ9.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ9.Location = New System.Drawing.Point(376, 401)
        Me.txtDaysJ9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ9.MaxLength = 2
        Me.txtDaysJ9.Name = "txtDaysJ9"
        Me.txtDaysJ9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ9.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ9.TabIndex = 710
        Me.txtDaysJ9.TabStop = False
        Me.txtDaysJ9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ10.AcceptsReturn = True
        Me.txtDaysJ10.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ10.Location = New System.Drawing.Point(376, 434)
        Me.txtDaysJ10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ10.MaxLength = 2
        Me.txtDaysJ10.Name = "txtDaysJ10"
        Me.txtDaysJ10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ10.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ10.TabIndex = 709
        Me.txtDaysJ10.TabStop = False
        Me.txtDaysJ10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ11.AcceptsReturn = True
        Me.txtDaysJ11.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ11.Location = New System.Drawing.Point(376, 466)
        Me.txtDaysJ11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ11.MaxLength = 2
        Me.txtDaysJ11.Name = "txtDaysJ11"
        Me.txtDaysJ11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ11.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ11.TabIndex = 708
        Me.txtDaysJ11.TabStop = False
        Me.txtDaysJ11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDaysJ12.AcceptsReturn = True
        Me.txtDaysJ12.BackColor = System.Drawing.SystemColors.Window
        Me.txtDaysJ12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDaysJ12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDaysJ12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDaysJ12.Location = New System.Drawing.Point(376, 499)
        Me.txtDaysJ12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDaysJ12.MaxLength = 2
        Me.txtDaysJ12.Name = "txtDaysJ12"
        Me.txtDaysJ12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDaysJ12.Size = New System.Drawing.Size(26, 26)
        Me.txtDaysJ12.TabIndex = 707
        Me.txtDaysJ12.TabStop = False
        Me.txtDaysJ12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label106.Location = New System.Drawing.Point(340, 80)
        Me.Label106.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(98, 90)
        Me.Label106.TabIndex = 706
        Me.Label106.Text = "Number of Days to Mail Letter Prior to Due Date"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label104.Location = New System.Drawing.Point(275, 126)
        Me.Label104.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(60, 41)
        Me.Label104.TabIndex = 705
        Me.Label104.Text = "Activate Letter"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkActivateJ11.AutoSize = True
        Me.chkActivateJ11.Location = New System.Drawing.Point(295, 471)
        Me.chkActivateJ11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ11.Name = "chkActivateJ11"
        Me.chkActivateJ11.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ11.TabIndex = 704
        Me.chkActivateJ11.TabStop = False
        Me.chkActivateJ11.UseVisualStyleBackColor = True
        Me.chkActivateJ2.AutoSize = True
        Me.chkActivateJ2.Location = New System.Drawing.Point(295, 179)
        Me.chkActivateJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ2.Name = "chkActivateJ2"
        Me.chkActivateJ2.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ2.TabIndex = 703
        Me.chkActivateJ2.TabStop = False
        Me.chkActivateJ2.UseVisualStyleBackColor = True
        Me.chkActivateJ3.AutoSize = True
        Me.chkActivateJ3.Location = New System.Drawing.Point(295, 211)
        Me.chkActivateJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ3.Name = "chkActivateJ3"
        Me.chkActivateJ3.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ3.TabIndex = 702
        Me.chkActivateJ3.TabStop = False
        Me.chkActivateJ3.UseVisualStyleBackColor = True
        Me.chkActivateJ4.AutoSize = True
        Me.chkActivateJ4.Location = New System.Drawing.Point(295, 244)
        Me.chkActivateJ4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ4.Name = "chkActivateJ4"
        Me.chkActivateJ4.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ4.TabIndex = 701
        Me.chkActivateJ4.TabStop = False
        Me.chkActivateJ4.UseVisualStyleBackColor = True
        Me.chkActivateJ5.AutoSize = True
        Me.chkActivateJ5.Location = New System.Drawing.Point(295, 276)
        Me.chkActivateJ5.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ5.Name = "chkActivateJ5"
        Me.chkActivateJ5.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ5.TabIndex = 700
        Me.chkActivateJ5.TabStop = False
        Me.chkActivateJ5.UseVisualStyleBackColor = True
        Me.chkActivateJ6.AutoSize = True
        Me.chkActivateJ6.Location = New System.Drawing.Point(295, 309)
        Me.chkActivateJ6.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ6.Name = "chkActivateJ6"
        Me.chkActivateJ6.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ6.TabIndex = 699
        Me.chkActivateJ6.TabStop = False
        Me.chkActivateJ6.UseVisualStyleBackColor = True
        Me.chkActivateJ7.AutoSize = True
        Me.chkActivateJ7.Location = New System.Drawing.Point(295, 341)
        Me.chkActivateJ7.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ7.Name = "chkActivateJ7"
        Me.chkActivateJ7.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ7.TabIndex = 698
        Me.chkActivateJ7.TabStop = False
        Me.chkActivateJ7.UseVisualStyleBackColor = True
        Me.chkActivateJ8.AutoSize = True
        Me.chkActivateJ8.Location = New System.Drawing.Point(295, 374)
        Me.chkActivateJ8.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ8.Name = "chkActivateJ8"
        Me.chkActivateJ8.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ8.TabIndex = 697
        Me.chkActivateJ8.TabStop = False
        Me.chkActivateJ8.UseVisualStyleBackColor = True
        Me.chkActivateJ9.AutoSize = True
        Me.chkActivateJ9.Location = New System.Drawing.Point(295, 406)
        Me.chkActivateJ9.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ9.Name = "chkActivateJ9"
        Me.chkActivateJ9.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ9.TabIndex = 696
        Me.chkActivateJ9.TabStop = False
        Me.chkActivateJ9.UseVisualStyleBackColor = True
        Me.chkActivateJ10.AutoSize = True
        Me.chkActivateJ10.Location = New System.Drawing.Point(295, 439)
        Me.chkActivateJ10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActivateJ10.Name = "chkActivateJ10"
        Me.chkActivateJ10.Size = New System.Drawing.Size(18, 17)
        Me.chkActivateJ10.TabIndex = 695
        Me.chkActivateJ10.TabStop = False
        Me.chkActivateJ10.UseVisualStyleBackColor = True
        Me.lblDemandJ.BackColor = System.Drawing.SystemColors.Info
        Me.lblDemandJ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDemandJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemandJ.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDemandJ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemandJ.Location = New System.Drawing.Point(98, 141)
        Me.lblDemandJ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDemandJ.Name = "lblDemandJ"
        Me.lblDemandJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemandJ.Size = New System.Drawing.Size(175, 28)
        Me.lblDemandJ.TabIndex = 694
        Me.lblDemandJ.Text = "Demand Letter"
        Me.lblDemandJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(15, 178)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(78, 21)
        Me.Label36.TabIndex = 693
        Me.Label36.Text = "Letter 02"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtNameJ11.AcceptsReturn = True
        Me.txtNameJ11.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ11.Location = New System.Drawing.Point(98, 466)
        Me.txtNameJ11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ11.MaxLength = 16
        Me.txtNameJ11.Name = "txtNameJ11"
        Me.txtNameJ11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ11.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ11.TabIndex = 680
        Me.Label179.BackColor = System.Drawing.Color.Transparent
        Me.Label179.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label179.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label179.Location = New System.Drawing.Point(15, 470)
        Me.Label179.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label179.Name = "Label179"
        Me.Label179.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label179.Size = New System.Drawing.Size(78, 21)
        Me.Label179.TabIndex = 692
        Me.Label179.Text = "Letter 11"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtNameJ4.AcceptsReturn = True
        Me.txtNameJ4.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ4.Location = New System.Drawing.Point(98, 239)
        Me.txtNameJ4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ4.MaxLength = 16
        Me.txtNameJ4.Name = "txtNameJ4"
        Me.txtNameJ4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ4.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ4.TabIndex = 673
        Me.txtNameJ5.AcceptsReturn = True
        Me.txtNameJ5.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ5.Location = New System.Drawing.Point(98, 271)
        Me.txtNameJ5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ5.MaxLength = 16
        Me.txtNameJ5.Name = "txtNameJ5"
        Me.txtNameJ5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ5.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ5.TabIndex = 674
        Me.txtNameJ6.AcceptsReturn = True
        Me.txtNameJ6.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ6.Location = New System.Drawing.Point(98, 304)
        Me.txtNameJ6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ6.MaxLength = 16
        Me.txtNameJ6.Name = "txtNameJ6"
        Me.txtNameJ6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ6.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ6.TabIndex = 675
        Me.txtNameJ7.AcceptsReturn = True
        Me.txtNameJ7.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ7.Location = New System.Drawing.Point(98, 336)
        Me.txtNameJ7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ7.MaxLength = 16
        Me.txtNameJ7.Name = "txtNameJ7"
        Me.txtNameJ7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ7.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ7.TabIndex = 676
        Me.txtNameJ8.AcceptsReturn = True
        Me.txtNameJ8.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ8.Location = New System.Drawing.Point(98, 369)
        Me.txtNameJ8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ8.MaxLength = 16
        Me.txtNameJ8.Name = "txtNameJ8"
        Me.txtNameJ8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ8.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ8.TabIndex = 677
        Me.txtNameJ9.AcceptsReturn = True
        Me.txtNameJ9.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ9.Location = New System.Drawing.Point(98, 401)
        Me.txtNameJ9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ9.MaxLength = 16
        Me.txtNameJ9.Name = "txtNameJ9"
        Me.txtNameJ9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ9.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ9.TabIndex = 678
        Me.txtNameJ2.AcceptsReturn = True
        Me.txtNameJ2.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ2.Location = New System.Drawing.Point(98, 174)
        Me.txtNameJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ2.MaxLength = 16
        Me.txtNameJ2.Name = "txtNameJ2"
        Me.txtNameJ2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ2.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ2.TabIndex = 671
        Me.txtNameJ3.AcceptsReturn = True
        Me.txtNameJ3.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ3.Location = New System.Drawing.Point(98, 206)
        Me.txtNameJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ3.MaxLength = 16
        Me.txtNameJ3.Name = "txtNameJ3"
        Me.txtNameJ3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ3.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ3.TabIndex = 672
        Me.txtNameJ10.AcceptsReturn = True
        Me.txtNameJ10.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameJ10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameJ10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameJ10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameJ10.Location = New System.Drawing.Point(98, 434)
        Me.txtNameJ10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameJ10.MaxLength = 16
        Me.txtNameJ10.Name = "txtNameJ10"
        Me.txtNameJ10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameJ10.Size = New System.Drawing.Size(174, 26)
        Me.txtNameJ10.TabIndex = 679
        Me.Label182.BackColor = System.Drawing.Color.Transparent
        Me.Label182.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label182.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label182.Location = New System.Drawing.Point(15, 145)
        Me.Label182.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(78, 21)
        Me.Label182.TabIndex = 691
        Me.Label182.Text = "Demand"
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label183.BackColor = System.Drawing.Color.Transparent
        Me.Label183.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label183.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label183.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label183.Location = New System.Drawing.Point(15, 502)
        Me.Label183.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label183.Name = "Label183"
        Me.Label183.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label183.Size = New System.Drawing.Size(78, 21)
        Me.Label183.TabIndex = 690
        Me.Label183.Text = "Statement"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label184.BackColor = System.Drawing.Color.Transparent
        Me.Label184.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label184.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label184.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label184.Location = New System.Drawing.Point(15, 210)
        Me.Label184.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label184.Name = "Label184"
        Me.Label184.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label184.Size = New System.Drawing.Size(78, 21)
        Me.Label184.TabIndex = 689
        Me.Label184.Text = "Letter 03"
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label185.BackColor = System.Drawing.Color.Transparent
        Me.Label185.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label185.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label185.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label185.Location = New System.Drawing.Point(15, 242)
        Me.Label185.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label185.Name = "Label185"
        Me.Label185.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label185.Size = New System.Drawing.Size(78, 21)
        Me.Label185.TabIndex = 688
        Me.Label185.Text = "Letter 04"
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label186.BackColor = System.Drawing.Color.Transparent
        Me.Label186.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label186.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label186.Location = New System.Drawing.Point(15, 308)
        Me.Label186.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label186.Name = "Label186"
        Me.Label186.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label186.Size = New System.Drawing.Size(78, 21)
        Me.Label186.TabIndex = 686
        Me.Label186.Text = "Letter 06"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label187.BackColor = System.Drawing.Color.Transparent
        Me.Label187.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label187.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label187.Location = New System.Drawing.Point(15, 340)
        Me.Label187.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label187.Name = "Label187"
        Me.Label187.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label187.Size = New System.Drawing.Size(78, 21)
        Me.Label187.TabIndex = 685
        Me.Label187.Text = "Letter 07"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label188.BackColor = System.Drawing.Color.Transparent
        Me.Label188.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label188.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label188.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label188.Location = New System.Drawing.Point(15, 372)
        Me.Label188.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label188.Name = "Label188"
        Me.Label188.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label188.Size = New System.Drawing.Size(78, 21)
        Me.Label188.TabIndex = 684
        Me.Label188.Text = "Letter 08"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label189.BackColor = System.Drawing.Color.Transparent
        Me.Label189.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label189.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label189.Location = New System.Drawing.Point(15, 405)
        Me.Label189.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label189.Name = "Label189"
        Me.Label189.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label189.Size = New System.Drawing.Size(78, 21)
        Me.Label189.TabIndex = 683
        Me.Label189.Text = "Letter 09"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label190.BackColor = System.Drawing.Color.Transparent
        Me.Label190.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label190.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label190.Location = New System.Drawing.Point(15, 438)
        Me.Label190.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label190.Name = "Label190"
        Me.Label190.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label190.Size = New System.Drawing.Size(78, 21)
        Me.Label190.TabIndex = 682
        Me.Label190.Text = "Letter 10"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label191.BackColor = System.Drawing.Color.Transparent
        Me.Label191.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label191.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label191.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label191.Location = New System.Drawing.Point(98, 99)
        Me.Label191.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label191.Name = "Label191"
        Me.Label191.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label191.Size = New System.Drawing.Size(188, 32)
        Me.Label191.TabIndex = 681
        Me.Label191.Text = "Letter Name"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label192.BackColor = System.Drawing.Color.Transparent
        Me.Label192.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label192.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label192.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label192.Location = New System.Drawing.Point(15, 275)
        Me.Label192.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label192.Name = "Label192"
        Me.Label192.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label192.Size = New System.Drawing.Size(78, 21)
        Me.Label192.TabIndex = 687
        Me.Label192.Text = "Letter 05"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabSolicitationLetters.BackColor = System.Drawing.Color.Transparent
        Me.TabSolicitationLetters.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabSolicitationLetters.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS10)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS8)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS6)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS4)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS2)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS3)
        Me.TabSolicitationLetters.Controls.Add(Me.linkLetter4)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS2)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS5)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS3)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS4)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS7)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS5)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS6)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS9)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS7)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS8)
        Me.TabSolicitationLetters.Controls.Add(Me.txtPathS11)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS9)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS10)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS11)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS12)
        Me.TabSolicitationLetters.Controls.Add(Me.LinkCboS1)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS1)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS2)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS3)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS4)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS5)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS6)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS7)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS8)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS9)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS10)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS11)
        Me.TabSolicitationLetters.Controls.Add(Me.cboS12)
        Me.TabSolicitationLetters.Controls.Add(Me.Label138)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS12)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS11)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS10)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS9)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS8)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS7)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS6)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS5)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS4)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS3)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS2)
        Me.TabSolicitationLetters.Controls.Add(Me.txtCopiesS1)
        Me.TabSolicitationLetters.Controls.Add(Me.Label229)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel25)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel26)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel27)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel28)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel29)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel30)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel31)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel32)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel33)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel34)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel35)
        Me.TabSolicitationLetters.Controls.Add(Me.Label224)
        Me.TabSolicitationLetters.Controls.Add(Me.Label225)
        Me.TabSolicitationLetters.Controls.Add(Me.Label226)
        Me.TabSolicitationLetters.Controls.Add(Me.Panel36)
        Me.TabSolicitationLetters.Controls.Add(Me.Label227)
        Me.TabSolicitationLetters.Controls.Add(Me.Label216)
        Me.TabSolicitationLetters.Controls.Add(Me.Label217)
        Me.TabSolicitationLetters.Controls.Add(Me.Label218)
        Me.TabSolicitationLetters.Controls.Add(Me.Label219)
        Me.TabSolicitationLetters.Controls.Add(Me.Label220)
        Me.TabSolicitationLetters.Controls.Add(Me.lblStatementS)
        Me.TabSolicitationLetters.Controls.Add(Me.Label123)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS2)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS3)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS4)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS5)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS6)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS7)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS8)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS9)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS10)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS11)
        Me.TabSolicitationLetters.Controls.Add(Me.txtDaysS12)
        Me.TabSolicitationLetters.Controls.Add(Me.Label140)
        Me.TabSolicitationLetters.Controls.Add(Me.Label159)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS11)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS2)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS3)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS4)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS5)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS6)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS7)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS8)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS9)
        Me.TabSolicitationLetters.Controls.Add(Me.chkActivateS10)
        Me.TabSolicitationLetters.Controls.Add(Me.lblDemandS)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS11)
        Me.TabSolicitationLetters.Controls.Add(Me.Label193)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS4)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS5)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS6)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS7)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS8)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS9)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS2)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS3)
        Me.TabSolicitationLetters.Controls.Add(Me.txtNameS10)
        Me.TabSolicitationLetters.Controls.Add(Me.Label194)
        Me.TabSolicitationLetters.Controls.Add(Me.Label195)
        Me.TabSolicitationLetters.Controls.Add(Me.Label196)
        Me.TabSolicitationLetters.Controls.Add(Me.Label197)
        Me.TabSolicitationLetters.Controls.Add(Me.Label198)
        Me.TabSolicitationLetters.Controls.Add(Me.Label199)
        Me.TabSolicitationLetters.Controls.Add(Me.Label200)
        Me.TabSolicitationLetters.Controls.Add(Me.Label201)
        Me.TabSolicitationLetters.Controls.Add(Me.Label202)
        Me.TabSolicitationLetters.Controls.Add(Me.Label203)
        Me.TabSolicitationLetters.Controls.Add(Me.Label204)
        Me.TabSolicitationLetters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSolicitationLetters.Location = New System.Drawing.Point(4, 125)
        Me.TabSolicitationLetters.Margin = New System.Windows.Forms.Padding(4)
        Me.TabSolicitationLetters.Name = "TabSolicitationLetters"
        Me.TabSolicitationLetters.Size = New System.Drawing.Size(1224, 640)
        Me.TabSolicitationLetters.TabIndex = 10
        Me.TabSolicitationLetters.Text = "  Solicitation Letters  "
        Me.TabSolicitationLetters.UseVisualStyleBackColor = True
        Me.txtPathS10.AcceptsReturn = True
        Me.txtPathS10.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS10.Location = New System.Drawing.Point(220, 40)
        Me.txtPathS10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS10.MaxLength = 0
        Me.txtPathS10.Name = "txtPathS10"
        Me.txtPathS10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS10.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS10.TabIndex = 3070
        Me.txtPathS10.Visible = False
        Me.txtPathS8.AcceptsReturn = True
        Me.txtPathS8.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS8.Location = New System.Drawing.Point(150, 40)
        Me.txtPathS8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS8.MaxLength = 0
        Me.txtPathS8.Name = "txtPathS8"
        Me.txtPathS8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS8.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS8.TabIndex = 3069
        Me.txtPathS8.Visible = False
        Me.txtPathS6.AcceptsReturn = True
        Me.txtPathS6.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS6.Location = New System.Drawing.Point(80, 40)
        Me.txtPathS6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS6.MaxLength = 0
        Me.txtPathS6.Name = "txtPathS6"
        Me.txtPathS6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS6.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS6.TabIndex = 3068
        Me.txtPathS6.Visible = False
        Me.txtPathS4.AcceptsReturn = True
        Me.txtPathS4.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS4.Location = New System.Drawing.Point(10, 39)
        Me.txtPathS4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS4.MaxLength = 0
        Me.txtPathS4.Name = "txtPathS4"
        Me.txtPathS4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS4.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS4.TabIndex = 3067
        Me.txtPathS4.Visible = False
        Me.txtPathS2.AcceptsReturn = True
        Me.txtPathS2.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS2.Location = New System.Drawing.Point(10, 4)
        Me.txtPathS2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS2.MaxLength = 0
        Me.txtPathS2.Name = "txtPathS2"
        Me.txtPathS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS2.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS2.TabIndex = 699
        Me.txtPathS2.Visible = False
        Me.txtPathS3.AcceptsReturn = True
        Me.txtPathS3.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS3.Location = New System.Drawing.Point(80, 4)
        Me.txtPathS3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS3.MaxLength = 0
        Me.txtPathS3.Name = "txtPathS3"
        Me.txtPathS3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS3.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS3.TabIndex = 697
        Me.txtPathS3.Visible = False
        Me.linkLetter4.AutoSize = True
        Me.linkLetter4.Location = New System.Drawing.Point(812, 80)
        Me.linkLetter4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.linkLetter4.Name = "linkLetter4"
        Me.linkLetter4.Size = New System.Drawing.Size(342, 17)
        Me.linkLetter4.TabIndex = 3066
        Me.linkLetter4.TabStop = True
        Me.linkLetter4.Text = "Instructions for Custom Letter Heads / Signature Line"
        Me.LinkCboS2.AutoSize = True
        Me.LinkCboS2.Location = New System.Drawing.Point(1160, 180)
        Me.LinkCboS2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS2.Name = "LinkCboS2"
        Me.LinkCboS2.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS2.TabIndex = 3064
        Me.LinkCboS2.TabStop = True
        Me.LinkCboS2.Text = "View"
        Me.txtPathS5.AcceptsReturn = True
        Me.txtPathS5.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS5.Location = New System.Drawing.Point(150, 4)
        Me.txtPathS5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS5.MaxLength = 0
        Me.txtPathS5.Name = "txtPathS5"
        Me.txtPathS5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS5.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS5.TabIndex = 696
        Me.txtPathS5.Visible = False
        Me.LinkCboS3.AutoSize = True
        Me.LinkCboS3.Location = New System.Drawing.Point(1160, 212)
        Me.LinkCboS3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS3.Name = "LinkCboS3"
        Me.LinkCboS3.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS3.TabIndex = 3063
        Me.LinkCboS3.TabStop = True
        Me.LinkCboS3.Text = "View"
        Me.LinkCboS4.AutoSize = True
        Me.LinkCboS4.Location = New System.Drawing.Point(1160, 245)
        Me.LinkCboS4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS4.Name = "LinkCboS4"
        Me.LinkCboS4.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS4.TabIndex = 3062
        Me.LinkCboS4.TabStop = True
        Me.LinkCboS4.Text = "View"
        Me.txtPathS7.AcceptsReturn = True
        Me.txtPathS7.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS7.Location = New System.Drawing.Point(220, 4)
        Me.txtPathS7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS7.MaxLength = 0
        Me.txtPathS7.Name = "txtPathS7"
        Me.txtPathS7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS7.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS7.TabIndex = 694
        Me.txtPathS7.Visible = False
        Me.LinkCboS5.AutoSize = True
        Me.LinkCboS5.Location = New System.Drawing.Point(1160, 278)
        Me.LinkCboS5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS5.Name = "LinkCboS5"
        Me.LinkCboS5.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS5.TabIndex = 3061
        Me.LinkCboS5.TabStop = True
        Me.LinkCboS5.Text = "View"
        Me.LinkCboS6.AutoSize = True
        Me.LinkCboS6.Location = New System.Drawing.Point(1160, 310)
        Me.LinkCboS6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS6.Name = "LinkCboS6"
        Me.LinkCboS6.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS6.TabIndex = 3060
        Me.LinkCboS6.TabStop = True
        Me.LinkCboS6.Text = "View"
        Me.txtPathS9.AcceptsReturn = True
        Me.txtPathS9.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS9.Location = New System.Drawing.Point(290, 4)
        Me.txtPathS9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS9.MaxLength = 0
        Me.txtPathS9.Name = "txtPathS9"
        Me.txtPathS9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS9.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS9.TabIndex = 691
        Me.txtPathS9.Visible = False
        Me.LinkCboS7.AutoSize = True
        Me.LinkCboS7.Location = New System.Drawing.Point(1160, 342)
        Me.LinkCboS7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS7.Name = "LinkCboS7"
        Me.LinkCboS7.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS7.TabIndex = 3059
        Me.LinkCboS7.TabStop = True
        Me.LinkCboS7.Text = "View"
        Me.LinkCboS8.AutoSize = True
        Me.LinkCboS8.Location = New System.Drawing.Point(1160, 375)
        Me.LinkCboS8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS8.Name = "LinkCboS8"
        Me.LinkCboS8.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS8.TabIndex = 3058
        Me.LinkCboS8.TabStop = True
        Me.LinkCboS8.Text = "View"
        Me.txtPathS11.AcceptsReturn = True
        Me.txtPathS11.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathS11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathS11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathS11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathS11.Location = New System.Drawing.Point(360, 4)
        Me.txtPathS11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathS11.MaxLength = 0
        Me.txtPathS11.Name = "txtPathS11"
        Me.txtPathS11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathS11.Size = New System.Drawing.Size(62, 26)
        Me.txtPathS11.TabIndex = 689
        Me.txtPathS11.Visible = False
        Me.LinkCboS9.AutoSize = True
        Me.LinkCboS9.Location = New System.Drawing.Point(1160, 408)
        Me.LinkCboS9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS9.Name = "LinkCboS9"
        Me.LinkCboS9.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS9.TabIndex = 3057
        Me.LinkCboS9.TabStop = True
        Me.LinkCboS9.Text = "View"
        Me.LinkCboS10.AutoSize = True
        Me.LinkCboS10.Location = New System.Drawing.Point(1160, 440)
        Me.LinkCboS10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS10.Name = "LinkCboS10"
        Me.LinkCboS10.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS10.TabIndex = 3056
        Me.LinkCboS10.TabStop = True
        Me.LinkCboS10.Text = "View"
        Me.LinkCboS11.AutoSize = True
        Me.LinkCboS11.Location = New System.Drawing.Point(1160, 472)
        Me.LinkCboS11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS11.Name = "LinkCboS11"
        Me.LinkCboS11.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS11.TabIndex = 3055
        Me.LinkCboS11.TabStop = True
        Me.LinkCboS11.Text = "View"
        Me.LinkCboS12.AutoSize = True
        Me.LinkCboS12.Enabled = False
        Me.LinkCboS12.Location = New System.Drawing.Point(1160, 505)
        Me.LinkCboS12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS12.Name = "LinkCboS12"
        Me.LinkCboS12.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS12.TabIndex = 3054
        Me.LinkCboS12.TabStop = True
        Me.LinkCboS12.Text = "View"
        Me.LinkCboS1.AutoSize = True
        Me.LinkCboS1.Enabled = False
        Me.LinkCboS1.Location = New System.Drawing.Point(1160, 148)
        Me.LinkCboS1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboS1.Name = "LinkCboS1"
        Me.LinkCboS1.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboS1.TabIndex = 3053
        Me.LinkCboS1.TabStop = True
        Me.LinkCboS1.Text = "View"
    End Sub

End Class
