Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPPreferences))
        Me.txtSearch06.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch06.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch06.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch06.Location = New System.Drawing.Point(125, 266)
        Me.txtSearch06.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch06.MaxLength = 15
        Me.txtSearch06.Name = "txtSearch06"
        Me.txtSearch06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch06.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch06.TabIndex = 9
        '
        'txtSearch05
        '
        Me.txtSearch05.AcceptsReturn = True
        Me.txtSearch05.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch05.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch05.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch05.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch05.Location = New System.Drawing.Point(125, 234)
        Me.txtSearch05.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch05.MaxLength = 15
        Me.txtSearch05.Name = "txtSearch05"
        Me.txtSearch05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch05.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch05.TabIndex = 7
        '
        'txtSearch09
        '
        Me.txtSearch09.AcceptsReturn = True
        Me.txtSearch09.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch09.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch09.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch09.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch09.Location = New System.Drawing.Point(125, 362)
        Me.txtSearch09.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch09.MaxLength = 15
        Me.txtSearch09.Name = "txtSearch09"
        Me.txtSearch09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch09.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch09.TabIndex = 15
        '
        'txtSearch04
        '
        Me.txtSearch04.AcceptsReturn = True
        Me.txtSearch04.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch04.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch04.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch04.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch04.Location = New System.Drawing.Point(125, 201)
        Me.txtSearch04.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch04.MaxLength = 15
        Me.txtSearch04.Name = "txtSearch04"
        Me.txtSearch04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch04.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch04.TabIndex = 5
        '
        'txtSearch02
        '
        Me.txtSearch02.AcceptsReturn = True
        Me.txtSearch02.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch02.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch02.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch02.Location = New System.Drawing.Point(125, 138)
        Me.txtSearch02.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch02.MaxLength = 15
        Me.txtSearch02.Name = "txtSearch02"
        Me.txtSearch02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch02.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch02.TabIndex = 1
        '
        'txtSearch10
        '
        Me.txtSearch10.AcceptsReturn = True
        Me.txtSearch10.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch10.Location = New System.Drawing.Point(125, 395)
        Me.txtSearch10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch10.MaxLength = 15
        Me.txtSearch10.Name = "txtSearch10"
        Me.txtSearch10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch10.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch10.TabIndex = 17
        '
        'txtSearch11
        '
        Me.txtSearch11.AcceptsReturn = True
        Me.txtSearch11.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch11.Location = New System.Drawing.Point(125, 426)
        Me.txtSearch11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch11.MaxLength = 15
        Me.txtSearch11.Name = "txtSearch11"
        Me.txtSearch11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch11.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch11.TabIndex = 19
        '
        'txtSearch12
        '
        Me.txtSearch12.AcceptsReturn = True
        Me.txtSearch12.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch12.Location = New System.Drawing.Point(125, 459)
        Me.txtSearch12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch12.MaxLength = 15
        Me.txtSearch12.Name = "txtSearch12"
        Me.txtSearch12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch12.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch12.TabIndex = 21
        '
        'txtSearch13
        '
        Me.txtSearch13.AcceptsReturn = True
        Me.txtSearch13.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch13.Location = New System.Drawing.Point(125, 491)
        Me.txtSearch13.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch13.MaxLength = 15
        Me.txtSearch13.Name = "txtSearch13"
        Me.txtSearch13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch13.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch13.TabIndex = 23
        '
        'txtSearch14
        '
        Me.txtSearch14.AcceptsReturn = True
        Me.txtSearch14.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch14.Location = New System.Drawing.Point(125, 524)
        Me.txtSearch14.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch14.MaxLength = 15
        Me.txtSearch14.Name = "txtSearch14"
        Me.txtSearch14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch14.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch14.TabIndex = 25
        '
        'txtSearch15
        '
        Me.txtSearch15.AcceptsReturn = True
        Me.txtSearch15.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch15.Location = New System.Drawing.Point(125, 555)
        Me.txtSearch15.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch15.MaxLength = 15
        Me.txtSearch15.Name = "txtSearch15"
        Me.txtSearch15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch15.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch15.TabIndex = 27
        '
        'txtSkipTrace_Days
        '
        Me.txtSkipTrace_Days.AcceptsReturn = True
        Me.txtSkipTrace_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSkipTrace_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSkipTrace_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSkipTrace_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSkipTrace_Days.Location = New System.Drawing.Point(369, 105)
        Me.txtSkipTrace_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSkipTrace_Days.MaxLength = 3
        Me.txtSkipTrace_Days.Name = "txtSkipTrace_Days"
        Me.txtSkipTrace_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSkipTrace_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSkipTrace_Days.TabIndex = 0
        Me.txtSkipTrace_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch02_Days
        '
        Me.txtSearch02_Days.AcceptsReturn = True
        Me.txtSearch02_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch02_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch02_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch02_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch02_Days.Location = New System.Drawing.Point(369, 138)
        Me.txtSearch02_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch02_Days.MaxLength = 3
        Me.txtSearch02_Days.Name = "txtSearch02_Days"
        Me.txtSearch02_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch02_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch02_Days.TabIndex = 2
        Me.txtSearch02_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch03_Days
        '
        Me.txtSearch03_Days.AcceptsReturn = True
        Me.txtSearch03_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch03_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch03_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch03_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch03_Days.Location = New System.Drawing.Point(369, 170)
        Me.txtSearch03_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch03_Days.MaxLength = 3
        Me.txtSearch03_Days.Name = "txtSearch03_Days"
        Me.txtSearch03_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch03_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch03_Days.TabIndex = 4
        Me.txtSearch03_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch03
        '
        Me.txtSearch03.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch03.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch03.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch03.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch03.Location = New System.Drawing.Point(125, 170)
        Me.txtSearch03.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch03.MaxLength = 15
        Me.txtSearch03.Name = "txtSearch03"
        Me.txtSearch03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch03.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch03.TabIndex = 3
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(465, 62)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(126, 21)
        Me.Label51.TabIndex = 537
        Me.Label51.Text = "Do Search For:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(429, 85)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(200, 22)
        Me.Label50.TabIndex = 536
        Me.Label50.Text = "Judgments / Collections"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Info
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(125, 105)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(199, 26)
        Me.Label18.TabIndex = 535
        Me.Label18.Text = "SkipTrace"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Line12
        '
        Me.Line12.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line12.Location = New System.Drawing.Point(9, 592)
        Me.Line12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line12.Name = "Line12"
        Me.Line12.Size = New System.Drawing.Size(1196, 4)
        Me.Line12.TabIndex = 538
        '
        'Line11
        '
        Me.Line11.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line11.Location = New System.Drawing.Point(9, 20)
        Me.Line11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line11.Name = "Line11"
        Me.Line11.Size = New System.Drawing.Size(1196, 4)
        Me.Line11.TabIndex = 539
        '
        'Line10
        '
        Me.Line10.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line10.Location = New System.Drawing.Point(639, 20)
        Me.Line10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line10.Name = "Line10"
        Me.Line10.Size = New System.Drawing.Size(1, 575)
        Me.Line10.TabIndex = 540
        '
        'Line9
        '
        Me.Line9.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line9.Location = New System.Drawing.Point(9, 20)
        Me.Line9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line9.Name = "Line9"
        Me.Line9.Size = New System.Drawing.Size(4, 575)
        Me.Line9.TabIndex = 541
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(136, 35)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(172, 32)
        Me.Label25.TabIndex = 534
        Me.Label25.Text = "Search Names"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(20, 559)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(98, 21)
        Me.Label24.TabIndex = 533
        Me.Label24.Text = "Search 15:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(20, 270)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(98, 21)
        Me.Label23.TabIndex = 532
        Me.Label23.Text = "Search 06:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(20, 302)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(98, 21)
        Me.Label22.TabIndex = 531
        Me.Label22.Text = "Search 07:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(20, 334)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(98, 21)
        Me.Label21.TabIndex = 530
        Me.Label21.Text = "Search 08:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(20, 366)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(98, 21)
        Me.Label20.TabIndex = 529
        Me.Label20.Text = "Search 09:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(20, 399)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(98, 21)
        Me.Label19.TabIndex = 528
        Me.Label19.Text = "Search 10:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(20, 431)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(98, 21)
        Me.Label26.TabIndex = 527
        Me.Label26.Text = "Search 11:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(324, 24)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(130, 49)
        Me.Label52.TabIndex = 526
        Me.Label52.Text = "Days Between Searches"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(20, 108)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(98, 21)
        Me.Label53.TabIndex = 525
        Me.Label53.Text = "Search 01:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(20, 141)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(98, 21)
        Me.Label54.TabIndex = 524
        Me.Label54.Text = "Search 02:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(20, 174)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(98, 21)
        Me.Label55.TabIndex = 523
        Me.Label55.Text = "Search 03:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(20, 206)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(98, 21)
        Me.Label56.TabIndex = 522
        Me.Label56.Text = "Search 04:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(20, 529)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(98, 21)
        Me.Label57.TabIndex = 521
        Me.Label57.Text = "Search 14:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(20, 495)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(98, 21)
        Me.Label58.TabIndex = 520
        Me.Label58.Text = "Search 13:"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(20, 462)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(98, 21)
        Me.Label59.TabIndex = 519
        Me.Label59.Text = "Search 12:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(20, 238)
        Me.Label60.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(98, 21)
        Me.Label60.TabIndex = 518
        Me.Label60.Text = "Search 05:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabClientWatch
        '
        Me.TabClientWatch.BackColor = System.Drawing.Color.Transparent
        Me.TabClientWatch.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabClientWatch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabClientWatch.Controls.Add(Me.lblListHeader)
        Me.TabClientWatch.Controls.Add(Me.pnlClientWatch)
        Me.TabClientWatch.Controls.Add(Me.Label340)
        Me.TabClientWatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabClientWatch.Location = New System.Drawing.Point(4, 125)
        Me.TabClientWatch.Margin = New System.Windows.Forms.Padding(4)
        Me.TabClientWatch.Name = "TabClientWatch"
        Me.TabClientWatch.Size = New System.Drawing.Size(1224, 640)
        Me.TabClientWatch.TabIndex = 13
        Me.TabClientWatch.Text = "  Client Watch  "
        Me.TabClientWatch.UseVisualStyleBackColor = True
        '
        'lblListHeader
        '
        Me.lblListHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListHeader.ForeColor = System.Drawing.Color.Red
        Me.lblListHeader.Location = New System.Drawing.Point(45, 26)
        Me.lblListHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblListHeader.Name = "lblListHeader"
        Me.lblListHeader.Size = New System.Drawing.Size(556, 30)
        Me.lblListHeader.TabIndex = 1526
        Me.lblListHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlClientWatch
        '
        Me.pnlClientWatch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlClientWatch.Controls.Add(Me.cmdSave1)
        Me.pnlClientWatch.Controls.Add(Me.Label277)
        Me.pnlClientWatch.Controls.Add(Me.lstAccess)
        Me.pnlClientWatch.Controls.Add(Me.Label275)
        Me.pnlClientWatch.Controls.Add(Me.cmdCreditorsWith)
        Me.pnlClientWatch.Controls.Add(Me.Label271)
        Me.pnlClientWatch.Controls.Add(Me.txtCNumber)
        Me.pnlClientWatch.Controls.Add(Me.txtClientUser)
        Me.pnlClientWatch.Controls.Add(Me.cmdCreditorsWithOut)
        Me.pnlClientWatch.Controls.Add(Me.txtClientPass)
        Me.pnlClientWatch.Controls.Add(Me.Label276)
        Me.pnlClientWatch.Controls.Add(Me.txtCompanyUser)
        Me.pnlClientWatch.Controls.Add(Me.lblClientName)
        Me.pnlClientWatch.Controls.Add(Me.Label274)
        Me.pnlClientWatch.Controls.Add(Me.Label272)
        Me.pnlClientWatch.Controls.Add(Me.Label273)
        Me.pnlClientWatch.Location = New System.Drawing.Point(1, 1)
        Me.pnlClientWatch.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlClientWatch.Name = "pnlClientWatch"
        Me.pnlClientWatch.Size = New System.Drawing.Size(1212, 650)
        Me.pnlClientWatch.TabIndex = 1530
        '
        'cmdSave1
        '
        Me.cmdSave1.AutoSize = True
        Me.cmdSave1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave1.Enabled = False
        Me.cmdSave1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave1.Location = New System.Drawing.Point(905, 508)
        Me.cmdSave1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSave1.Name = "cmdSave1"
        Me.cmdSave1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave1.Size = New System.Drawing.Size(104, 42)
        Me.cmdSave1.TabIndex = 674
        Me.cmdSave1.TabStop = False
        Me.cmdSave1.Text = "Save"
        Me.cmdSave1.UseVisualStyleBackColor = True
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.BackColor = System.Drawing.Color.Transparent
        Me.Label277.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label277.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label277.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label277.Location = New System.Drawing.Point(1059, 451)
        Me.Label277.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label277.Name = "Label277"
        Me.Label277.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label277.Size = New System.Drawing.Size(132, 34)
        Me.Label277.TabIndex = 1528
        Me.Label277.Text = "A - Z : 0 - 9 Only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not Case Sensitive"
        '
        'lstAccess
        '
        Me.lstAccess.BackColor = System.Drawing.SystemColors.Window
        Me.lstAccess.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAccess.Enabled = False
        Me.lstAccess.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAccess.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstAccess.ItemHeight = 27
        Me.lstAccess.Location = New System.Drawing.Point(19, 59)
        Me.lstAccess.Margin = New System.Windows.Forms.Padding(4)
        Me.lstAccess.Name = "lstAccess"
        Me.lstAccess.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstAccess.Size = New System.Drawing.Size(580, 382)
        Me.lstAccess.Sorted = True
        Me.lstAccess.TabIndex = 675
        Me.lstAccess.TabStop = False
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.BackColor = System.Drawing.Color.Transparent
        Me.Label275.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label275.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label275.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label275.Location = New System.Drawing.Point(1059, 345)
        Me.Label275.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label275.Name = "Label275"
        Me.Label275.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label275.Size = New System.Drawing.Size(132, 34)
        Me.Label275.TabIndex = 1527
        Me.Label275.Text = "A - Z : 0 - 9 Only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not Case Sensitive"
        '
        'cmdCreditorsWith
        '
        Me.cmdCreditorsWith.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCreditorsWith.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCreditorsWith.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreditorsWith.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCreditorsWith.Location = New System.Drawing.Point(19, 474)
        Me.cmdCreditorsWith.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCreditorsWith.Name = "cmdCreditorsWith"
        Me.cmdCreditorsWith.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCreditorsWith.Size = New System.Drawing.Size(262, 39)
        Me.cmdCreditorsWith.TabIndex = 676
        Me.cmdCreditorsWith.TabStop = False
        Me.cmdCreditorsWith.Text = "Creditors WITH Access"
        Me.cmdCreditorsWith.UseVisualStyleBackColor = True
        '
        'Label271
        '
        Me.Label271.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label271.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label271.Location = New System.Drawing.Point(608, 25)
        Me.Label271.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(601, 304)
        Me.Label271.TabIndex = 678
        Me.Label271.Text = resources.GetString("Label271.Text")
        '
        'txtCNumber
        '
        Me.txtCNumber.AcceptsReturn = True
        Me.txtCNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtCNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCNumber.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCNumber.Location = New System.Drawing.Point(708, 514)
        Me.txtCNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCNumber.MaxLength = 50
        Me.txtCNumber.Name = "txtCNumber"
        Me.txtCNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCNumber.Size = New System.Drawing.Size(153, 26)
        Me.txtCNumber.TabIndex = 1525
        Me.txtCNumber.TabStop = False
        Me.txtCNumber.Visible = False
        '
        'txtClientUser
        '
        Me.txtClientUser.AcceptsReturn = True
        Me.txtClientUser.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientUser.Enabled = False
        Me.txtClientUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientUser.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientUser.Location = New System.Drawing.Point(864, 439)
        Me.txtClientUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientUser.MaxLength = 25
        Me.txtClientUser.Name = "txtClientUser"
        Me.txtClientUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientUser.Size = New System.Drawing.Size(186, 26)
        Me.txtClientUser.TabIndex = 2
        '
        'cmdCreditorsWithOut
        '
        Me.cmdCreditorsWithOut.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCreditorsWithOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCreditorsWithOut.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreditorsWithOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCreditorsWithOut.Location = New System.Drawing.Point(290, 474)
        Me.cmdCreditorsWithOut.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCreditorsWithOut.Name = "cmdCreditorsWithOut"
        Me.cmdCreditorsWithOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCreditorsWithOut.Size = New System.Drawing.Size(310, 39)
        Me.cmdCreditorsWithOut.TabIndex = 1524
        Me.cmdCreditorsWithOut.TabStop = False
        Me.cmdCreditorsWithOut.Text = "Creditors WITHOUT Access"
        Me.cmdCreditorsWithOut.UseVisualStyleBackColor = True
        '
        'txtClientPass
        '
        Me.txtClientPass.AcceptsReturn = True
        Me.txtClientPass.BackColor = System.Drawing.SystemColors.Window
        Me.txtClientPass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClientPass.Enabled = False
        Me.txtClientPass.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientPass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClientPass.Location = New System.Drawing.Point(864, 472)
        Me.txtClientPass.Margin = New System.Windows.Forms.Padding(4)
        Me.txtClientPass.MaxLength = 25
        Me.txtClientPass.Name = "txtClientPass"
        Me.txtClientPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClientPass.Size = New System.Drawing.Size(186, 26)
        Me.txtClientPass.TabIndex = 3
        '
        'Label276
        '
        Me.Label276.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label276.Location = New System.Drawing.Point(645, 381)
        Me.Label276.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(406, 4)
        Me.Label276.TabIndex = 1523
        '
        'txtCompanyUser
        '
        Me.txtCompanyUser.AcceptsReturn = True
        Me.txtCompanyUser.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyUser.Enabled = False
        Me.txtCompanyUser.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyUser.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyUser.Location = New System.Drawing.Point(864, 350)
        Me.txtCompanyUser.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyUser.MaxLength = 25
        Me.txtCompanyUser.Name = "txtCompanyUser"
        Me.txtCompanyUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyUser.Size = New System.Drawing.Size(186, 26)
        Me.txtCompanyUser.TabIndex = 1
        Me.txtCompanyUser.TabStop = False
        '
        'lblClientName
        '
        Me.lblClientName.BackColor = System.Drawing.SystemColors.Info
        Me.lblClientName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClientName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClientName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClientName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClientName.Location = New System.Drawing.Point(675, 405)
        Me.lblClientName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblClientName.Name = "lblClientName"
        Me.lblClientName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClientName.Size = New System.Drawing.Size(376, 28)
        Me.lblClientName.TabIndex = 1522
        Me.lblClientName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label274
        '
        Me.Label274.BackColor = System.Drawing.Color.Transparent
        Me.Label274.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label274.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label274.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label274.Location = New System.Drawing.Point(642, 476)
        Me.Label274.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label274.Name = "Label274"
        Me.Label274.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label274.Size = New System.Drawing.Size(219, 21)
        Me.Label274.TabIndex = 1519
        Me.Label274.Text = "Client Password:"
        Me.Label274.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label272
        '
        Me.Label272.BackColor = System.Drawing.Color.Transparent
        Me.Label272.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label272.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label272.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label272.Location = New System.Drawing.Point(611, 354)
        Me.Label272.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label272.Name = "Label272"
        Me.Label272.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label272.Size = New System.Drawing.Size(250, 21)
        Me.Label272.TabIndex = 1521
        Me.Label272.Text = "Your Company User Name:"
        Me.Label272.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label273
        '
        Me.Label273.BackColor = System.Drawing.Color.Transparent
        Me.Label273.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label273.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label273.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label273.Location = New System.Drawing.Point(639, 442)
        Me.Label273.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label273.Name = "Label273"
        Me.Label273.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label273.Size = New System.Drawing.Size(222, 21)
        Me.Label273.TabIndex = 1520
        Me.Label273.Text = "Client User Name:"
        Me.Label273.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label340
        '
        Me.Label340.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label340.ForeColor = System.Drawing.Color.Red
        Me.Label340.Location = New System.Drawing.Point(190, 295)
        Me.Label340.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New System.Drawing.Size(842, 79)
        Me.Label340.TabIndex = 1678
        Me.Label340.Text = "You Need an Internet Connection to Use This Feature!  Or You Have Logged In From " & _
    "a Remote Computer!"
        Me.Label340.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabDefaultSettings
        '
        Me.TabDefaultSettings.BackColor = System.Drawing.Color.Transparent
        Me.TabDefaultSettings.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabDefaultSettings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabDefaultSettings.Controls.Add(Me.Label102)
        Me.TabDefaultSettings.Controls.Add(Me.Label103)
        Me.TabDefaultSettings.Controls.Add(Me.Label285)
        Me.TabDefaultSettings.Controls.Add(Me.Label7)
        Me.TabDefaultSettings.Controls.Add(Me.Label230)
        Me.TabDefaultSettings.Controls.Add(Me.Label6)
        Me.TabDefaultSettings.Controls.Add(Me.txtPrefix)
        Me.TabDefaultSettings.Controls.Add(Me.Label233)
        Me.TabDefaultSettings.Controls.Add(Me.Label5)
        Me.TabDefaultSettings.Controls.Add(Me.Label231)
        Me.TabDefaultSettings.Controls.Add(Me.txtPostfix)
        Me.TabDefaultSettings.Controls.Add(Me.Label234)
        Me.TabDefaultSettings.Controls.Add(Me.Label14)
        Me.TabDefaultSettings.Controls.Add(Me.txtCounty)
        Me.TabDefaultSettings.Controls.Add(Me.txtAgreeDays)
        Me.TabDefaultSettings.Controls.Add(Me.Label15)
        Me.TabDefaultSettings.Controls.Add(Me.Label236)
        Me.TabDefaultSettings.Controls.Add(Me.txtCourt)
        Me.TabDefaultSettings.Controls.Add(Me.Label235)
        Me.TabDefaultSettings.Controls.Add(Me.Label16)
        Me.TabDefaultSettings.Controls.Add(Me.txtAgreeCompany)
        Me.TabDefaultSettings.Controls.Add(Me.txtState)
        Me.TabDefaultSettings.Controls.Add(Me.Label237)
        Me.TabDefaultSettings.Controls.Add(Me.Label47)
        Me.TabDefaultSettings.Controls.Add(Me.txtAgreeType)
        Me.TabDefaultSettings.Controls.Add(Me.txtSOL_J)
        Me.TabDefaultSettings.Controls.Add(Me.Label48)
        Me.TabDefaultSettings.Controls.Add(Me.txtAgreeState)
        Me.TabDefaultSettings.Controls.Add(Me.txtCreditorsPercent_J)
        Me.TabDefaultSettings.Controls.Add(Me.Label238)
        Me.TabDefaultSettings.Controls.Add(Me.Label49)
        Me.TabDefaultSettings.Controls.Add(Me.Line16)
        Me.TabDefaultSettings.Controls.Add(Me.txtSOL_C)
        Me.TabDefaultSettings.Controls.Add(Me.txtCreditorsPercent_C)
        Me.TabDefaultSettings.Controls.Add(Me.Line13)
        Me.TabDefaultSettings.Controls.Add(Me.Line15)
        Me.TabDefaultSettings.Controls.Add(Me.txtMyFee_J)
        Me.TabDefaultSettings.Controls.Add(Me.txtMyFee_C)
        Me.TabDefaultSettings.Controls.Add(Me.Line14)
        Me.TabDefaultSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDefaultSettings.Location = New System.Drawing.Point(4, 125)
        Me.TabDefaultSettings.Margin = New System.Windows.Forms.Padding(4)
        Me.TabDefaultSettings.Name = "TabDefaultSettings"
        Me.TabDefaultSettings.Size = New System.Drawing.Size(1224, 640)
        Me.TabDefaultSettings.TabIndex = 14
        Me.TabDefaultSettings.Text = "  Default Settings  "
        Me.TabDefaultSettings.UseVisualStyleBackColor = True
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(599, 22)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(585, 38)
        Me.Label102.TabIndex = 367
        Me.Label102.Text = "Default Settings"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label103.Location = New System.Drawing.Point(590, 64)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(600, 4)
        Me.Label103.TabIndex = 368
        '
        'Label285
        '
        Me.Label285.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label285.Location = New System.Drawing.Point(16, 15)
        Me.Label285.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(4, 501)
        Me.Label285.TabIndex = 631
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(596, 134)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(104, 19)
        Me.Label7.TabIndex = 354
        Me.Label7.Text = "Case Prefix:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label230
        '
        Me.Label230.BackColor = System.Drawing.Color.Transparent
        Me.Label230.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label230.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label230.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label230.Location = New System.Drawing.Point(28, 28)
        Me.Label230.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label230.Name = "Label230"
        Me.Label230.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label230.Size = New System.Drawing.Size(544, 41)
        Me.Label230.TabIndex = 615
        Me.Label230.Text = "Information For Judgment Agreements"
        Me.Label230.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(944, 134)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(111, 19)
        Me.Label6.TabIndex = 355
        Me.Label6.Text = "Case Postfix:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrefix
        '
        Me.txtPrefix.AcceptsReturn = True
        Me.txtPrefix.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrefix.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrefix.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrefix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrefix.Location = New System.Drawing.Point(704, 129)
        Me.txtPrefix.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrefix.MaxLength = 10
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrefix.Size = New System.Drawing.Size(118, 26)
        Me.txtPrefix.TabIndex = 6
        '
        'Label233
        '
        Me.Label233.AutoSize = True
        Me.Label233.BackColor = System.Drawing.Color.Transparent
        Me.Label233.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label233.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label233.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label233.Location = New System.Drawing.Point(29, 240)
        Me.Label233.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label233.Name = "Label233"
        Me.Label233.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label233.Size = New System.Drawing.Size(488, 17)
        Me.Label233.TabIndex = 623
        Me.Label233.Text = "Agreement Business Type: Ex: business or corporation (do not capitalize)."
        Me.Label233.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(678, 168)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(72, 19)
        Me.Label5.TabIndex = 356
        Me.Label5.Text = "County:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label231
        '
        Me.Label231.BackColor = System.Drawing.Color.Transparent
        Me.Label231.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label231.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label231.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label231.Location = New System.Drawing.Point(29, 308)
        Me.Label231.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label231.Name = "Label231"
        Me.Label231.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label231.Size = New System.Drawing.Size(508, 42)
        Me.Label231.TabIndex = 621
        Me.Label231.Text = "Agreement Days: Number of days in your agreement after which funds are paid (30, " & _
    "60, 90, etc)."
        Me.Label231.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPostfix
        '
        Me.txtPostfix.AcceptsReturn = True
        Me.txtPostfix.BackColor = System.Drawing.SystemColors.Window
        Me.txtPostfix.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPostfix.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostfix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPostfix.Location = New System.Drawing.Point(1059, 129)
        Me.txtPostfix.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPostfix.MaxLength = 10
        Me.txtPostfix.Name = "txtPostfix"
        Me.txtPostfix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPostfix.Size = New System.Drawing.Size(118, 26)
        Me.txtPostfix.TabIndex = 7
        '
        'Label234
        '
        Me.Label234.BackColor = System.Drawing.Color.Transparent
        Me.Label234.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label234.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label234.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label234.Location = New System.Drawing.Point(29, 164)
        Me.Label234.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label234.Name = "Label234"
        Me.Label234.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label234.Size = New System.Drawing.Size(519, 21)
        Me.Label234.TabIndex = 624
        Me.Label234.Text = "Agreement State: This is your home State spelled out."
        Me.Label234.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(838, 302)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(105, 21)
        Me.Label14.TabIndex = 357
        Me.Label14.Text = "Creditor's %"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtCounty
        '
        Me.txtCounty.AcceptsReturn = True
        Me.txtCounty.BackColor = System.Drawing.SystemColors.Window
        Me.txtCounty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCounty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCounty.Location = New System.Drawing.Point(754, 162)
        Me.txtCounty.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCounty.MaxLength = 20
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCounty.Size = New System.Drawing.Size(236, 26)
        Me.txtCounty.TabIndex = 8
        '
        'txtAgreeDays
        '
        Me.txtAgreeDays.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgreeDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAgreeDays.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgreeDays.ForeColor = System.Drawing.SystemColors.WindowText
    End Sub
#End Region
End Class
