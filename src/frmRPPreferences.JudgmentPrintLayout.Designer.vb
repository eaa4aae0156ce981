Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.TabJudgmentLetters.Controls.Add(Me.Label136)
        Me.TabJudgmentLetters.Controls.Add(Me.Label221)
        Me.TabJudgmentLetters.Controls.Add(Me.Label222)
        Me.TabJudgmentLetters.Controls.Add(Me.Panel12)
        Me.TabJudgmentLetters.Controls.Add(Me.Label223)
        Me.TabJudgmentLetters.Controls.Add(Me.Label107)
        Me.TabJudgmentLetters.Controls.Add(Me.Label212)
        Me.TabJudgmentLetters.Controls.Add(Me.Label213)
        Me.TabJudgmentLetters.Controls.Add(Me.Label214)
        Me.TabJudgmentLetters.Controls.Add(Me.Label215)
        Me.TabJudgmentLetters.Controls.Add(Me.lblStatementJ)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ2)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ3)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ4)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ5)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ6)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ7)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ8)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ9)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ10)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ11)
        Me.TabJudgmentLetters.Controls.Add(Me.txtDaysJ12)
        Me.TabJudgmentLetters.Controls.Add(Me.Label106)
        Me.TabJudgmentLetters.Controls.Add(Me.Label104)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ11)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ2)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ3)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ4)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ5)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ6)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ7)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ8)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ9)
        Me.TabJudgmentLetters.Controls.Add(Me.chkActivateJ10)
        Me.TabJudgmentLetters.Controls.Add(Me.lblDemandJ)
        Me.TabJudgmentLetters.Controls.Add(Me.Label36)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ11)
        Me.TabJudgmentLetters.Controls.Add(Me.Label179)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ4)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ5)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ6)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ7)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ8)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ9)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ2)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ3)
        Me.TabJudgmentLetters.Controls.Add(Me.txtNameJ10)
        Me.TabJudgmentLetters.Controls.Add(Me.Label182)
        Me.TabJudgmentLetters.Controls.Add(Me.Label183)
        Me.TabJudgmentLetters.Controls.Add(Me.Label184)
        Me.TabJudgmentLetters.Controls.Add(Me.Label185)
        Me.TabJudgmentLetters.Controls.Add(Me.Label186)
        Me.TabJudgmentLetters.Controls.Add(Me.Label187)
        Me.TabJudgmentLetters.Controls.Add(Me.Label188)
        Me.TabJudgmentLetters.Controls.Add(Me.Label189)
        Me.TabJudgmentLetters.Controls.Add(Me.Label190)
        Me.TabJudgmentLetters.Controls.Add(Me.Label191)
        Me.TabJudgmentLetters.Controls.Add(Me.Label192)
        Me.TabJudgmentLetters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabJudgmentLetters.Location = New System.Drawing.Point(4, 125)
        Me.TabJudgmentLetters.Margin = New System.Windows.Forms.Padding(4)
        Me.TabJudgmentLetters.Name = "TabJudgmentLetters"
        Me.TabJudgmentLetters.Size = New System.Drawing.Size(1224, 640)
        Me.TabJudgmentLetters.TabIndex = 9
        Me.TabJudgmentLetters.Text = "  Judgment Letters  "
        Me.TabJudgmentLetters.UseVisualStyleBackColor = True
        '
        'txtPathJ13
        '
        Me.txtPathJ13.AcceptsReturn = True
        Me.txtPathJ13.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ13.Location = New System.Drawing.Point(428, 1)
        Me.txtPathJ13.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ13.MaxLength = 0
        Me.txtPathJ13.Name = "txtPathJ13"
        Me.txtPathJ13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ13.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ13.TabIndex = 3071
        Me.txtPathJ13.Visible = False
        '
        'Label327
        '
        Me.Label327.BackColor = System.Drawing.Color.Transparent
        Me.Label327.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label327.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label327.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label327.Location = New System.Drawing.Point(428, 535)
        Me.Label327.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label327.Name = "Label327"
        Me.Label327.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label327.Size = New System.Drawing.Size(296, 21)
        Me.Label327.TabIndex = 3072
        Me.Label327.Text = "Voluntary Payroll Deduction Form:"
        Me.Label327.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LinkCboJ13
        '
        Me.LinkCboJ13.AutoSize = True
        Me.LinkCboJ13.Location = New System.Drawing.Point(1160, 538)
        Me.LinkCboJ13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ13.Name = "LinkCboJ13"
        Me.LinkCboJ13.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ13.TabIndex = 3071
        Me.LinkCboJ13.TabStop = True
        Me.LinkCboJ13.Text = "View"
        '
        'cboJ13
        '
        Me.cboJ13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ13.FormattingEnabled = True
        Me.cboJ13.Items.AddRange(New Object() {"Payroll Deduction - Style 1", "Payroll Deduction - Custom Header; Style 1", "", "Payroll Deduction - Style 2", "Payroll Deduction - Custom Header; Style 2"})
        Me.cboJ13.Location = New System.Drawing.Point(731, 531)
        Me.cboJ13.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ13.Name = "cboJ13"
        Me.cboJ13.Size = New System.Drawing.Size(424, 26)
        Me.cboJ13.TabIndex = 3070
        Me.cboJ13.TabStop = False
        '
        'linkLetter3
        '
        Me.linkLetter3.AutoSize = True
        Me.linkLetter3.Location = New System.Drawing.Point(812, 80)
        Me.linkLetter3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.linkLetter3.Name = "linkLetter3"
        Me.linkLetter3.Size = New System.Drawing.Size(342, 17)
        Me.linkLetter3.TabIndex = 3066
        Me.linkLetter3.TabStop = True
        Me.linkLetter3.Text = "Instructions for Custom Letter Heads / Signature Line"
        '
        'LinkCboJ2
        '
        Me.LinkCboJ2.AutoSize = True
        Me.LinkCboJ2.Location = New System.Drawing.Point(1160, 180)
        Me.LinkCboJ2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ2.Name = "LinkCboJ2"
        Me.LinkCboJ2.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ2.TabIndex = 3064
        Me.LinkCboJ2.TabStop = True
        Me.LinkCboJ2.Text = "View"
        '
        'LinkCboJ3
        '
        Me.LinkCboJ3.AutoSize = True
        Me.LinkCboJ3.Location = New System.Drawing.Point(1160, 212)
        Me.LinkCboJ3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ3.Name = "LinkCboJ3"
        Me.LinkCboJ3.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ3.TabIndex = 3063
        Me.LinkCboJ3.TabStop = True
        Me.LinkCboJ3.Text = "View"
        '
        'LinkCboJ4
        '
        Me.LinkCboJ4.AutoSize = True
        Me.LinkCboJ4.Location = New System.Drawing.Point(1160, 245)
        Me.LinkCboJ4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ4.Name = "LinkCboJ4"
        Me.LinkCboJ4.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ4.TabIndex = 3062
        Me.LinkCboJ4.TabStop = True
        Me.LinkCboJ4.Text = "View"
        '
        'LinkCboJ5
        '
        Me.LinkCboJ5.AutoSize = True
        Me.LinkCboJ5.Location = New System.Drawing.Point(1160, 278)
        Me.LinkCboJ5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ5.Name = "LinkCboJ5"
        Me.LinkCboJ5.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ5.TabIndex = 3061
        Me.LinkCboJ5.TabStop = True
        Me.LinkCboJ5.Text = "View"
        '
        'LinkCboJ6
        '
        Me.LinkCboJ6.AutoSize = True
        Me.LinkCboJ6.Location = New System.Drawing.Point(1160, 310)
        Me.LinkCboJ6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ6.Name = "LinkCboJ6"
        Me.LinkCboJ6.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ6.TabIndex = 3060
        Me.LinkCboJ6.TabStop = True
        Me.LinkCboJ6.Text = "View"
        '
        'LinkCboJ7
        '
        Me.LinkCboJ7.AutoSize = True
        Me.LinkCboJ7.Location = New System.Drawing.Point(1160, 342)
        Me.LinkCboJ7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ7.Name = "LinkCboJ7"
        Me.LinkCboJ7.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ7.TabIndex = 3059
        Me.LinkCboJ7.TabStop = True
        Me.LinkCboJ7.Text = "View"
        '
        'txtPathJ1
        '
        Me.txtPathJ1.AcceptsReturn = True
        Me.txtPathJ1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ1.Location = New System.Drawing.Point(8, 4)
        Me.txtPathJ1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ1.MaxLength = 0
        Me.txtPathJ1.Name = "txtPathJ1"
        Me.txtPathJ1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ1.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ1.TabIndex = 522
        Me.txtPathJ1.Visible = False
        '
        'txtPathJ11
        '
        Me.txtPathJ11.AcceptsReturn = True
        Me.txtPathJ11.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ11.Location = New System.Drawing.Point(358, 4)
        Me.txtPathJ11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ11.MaxLength = 0
        Me.txtPathJ11.Name = "txtPathJ11"
        Me.txtPathJ11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ11.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ11.TabIndex = 523
        Me.txtPathJ11.Visible = False
        '
        'LinkCboJ8
        '
        Me.LinkCboJ8.AutoSize = True
        Me.LinkCboJ8.Location = New System.Drawing.Point(1160, 375)
        Me.LinkCboJ8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ8.Name = "LinkCboJ8"
        Me.LinkCboJ8.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ8.TabIndex = 3058
        Me.LinkCboJ8.TabStop = True
        Me.LinkCboJ8.Text = "View"
        '
        'txtPathJ9
        '
        Me.txtPathJ9.AcceptsReturn = True
        Me.txtPathJ9.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ9.Location = New System.Drawing.Point(288, 4)
        Me.txtPathJ9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ9.MaxLength = 0
        Me.txtPathJ9.Name = "txtPathJ9"
        Me.txtPathJ9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ9.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ9.TabIndex = 525
        Me.txtPathJ9.Visible = False
        '
        'LinkCboJ9
        '
        Me.LinkCboJ9.AutoSize = True
        Me.LinkCboJ9.Location = New System.Drawing.Point(1160, 408)
        Me.LinkCboJ9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ9.Name = "LinkCboJ9"
        Me.LinkCboJ9.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ9.TabIndex = 3057
        Me.LinkCboJ9.TabStop = True
        Me.LinkCboJ9.Text = "View"
        '
        'txtPathJ7
        '
        Me.txtPathJ7.AcceptsReturn = True
        Me.txtPathJ7.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ7.Location = New System.Drawing.Point(218, 4)
        Me.txtPathJ7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ7.MaxLength = 0
        Me.txtPathJ7.Name = "txtPathJ7"
        Me.txtPathJ7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ7.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ7.TabIndex = 528
        Me.txtPathJ7.Visible = False
        '
        'LinkCboJ10
        '
        Me.LinkCboJ10.AutoSize = True
        Me.LinkCboJ10.Location = New System.Drawing.Point(1160, 440)
        Me.LinkCboJ10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ10.Name = "LinkCboJ10"
        Me.LinkCboJ10.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ10.TabIndex = 3056
        Me.LinkCboJ10.TabStop = True
        Me.LinkCboJ10.Text = "View"
        '
        'txtPathJ5
        '
        Me.txtPathJ5.AcceptsReturn = True
        Me.txtPathJ5.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ5.Location = New System.Drawing.Point(148, 4)
        Me.txtPathJ5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ5.MaxLength = 0
        Me.txtPathJ5.Name = "txtPathJ5"
        Me.txtPathJ5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ5.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ5.TabIndex = 530
        Me.txtPathJ5.Visible = False
        '
        'LinkCboJ11
        '
        Me.LinkCboJ11.AutoSize = True
        Me.LinkCboJ11.Location = New System.Drawing.Point(1160, 472)
        Me.LinkCboJ11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ11.Name = "LinkCboJ11"
        Me.LinkCboJ11.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ11.TabIndex = 3055
        Me.LinkCboJ11.TabStop = True
        Me.LinkCboJ11.Text = "View"
        '
        'txtPathJ3
        '
        Me.txtPathJ3.AcceptsReturn = True
        Me.txtPathJ3.BackColor = System.Drawing.SystemColors.Window
        Me.txtPathJ3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPathJ3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPathJ3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPathJ3.Location = New System.Drawing.Point(78, 4)
        Me.txtPathJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPathJ3.MaxLength = 0
        Me.txtPathJ3.Name = "txtPathJ3"
        Me.txtPathJ3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPathJ3.Size = New System.Drawing.Size(62, 26)
        Me.txtPathJ3.TabIndex = 531
        Me.txtPathJ3.Visible = False
        '
        'LinkCboJ12
        '
        Me.LinkCboJ12.AutoSize = True
        Me.LinkCboJ12.Location = New System.Drawing.Point(1160, 505)
        Me.LinkCboJ12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ12.Name = "LinkCboJ12"
        Me.LinkCboJ12.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ12.TabIndex = 3054
        Me.LinkCboJ12.TabStop = True
        Me.LinkCboJ12.Text = "View"
        '
        'LinkCboJ1
        '
        Me.LinkCboJ1.AutoSize = True
        Me.LinkCboJ1.Location = New System.Drawing.Point(1160, 148)
        Me.LinkCboJ1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkCboJ1.Name = "LinkCboJ1"
        Me.LinkCboJ1.Size = New System.Drawing.Size(37, 17)
        Me.LinkCboJ1.TabIndex = 3053
        Me.LinkCboJ1.TabStop = True
        Me.LinkCboJ1.Text = "View"
        '
        'cboJ1
        '
        Me.cboJ1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ1.FormattingEnabled = True
        Me.cboJ1.Items.AddRange(New Object() {"Demand - Style 1", "Demand - Style 2 - ""No Make Check Payable""", "Demand - Perforated Paper; Style 1", "Demand - Perforated Paper; Style 2 - ""No Check""", "", "Demand - Custom Header; Style 1", "Demand - Custom Header; Style 2 - ""No Check""", "Demand - Custom Header; Perforated Paper; Style 1", "Demand - Custom Header; Perforated Paper; Style 2", "", "", "California", "CA Demand - Style 1", "CA Demand - Style 2 - ""No Make Check Payable""", "CA Demand - Custom Header; Style 1", "CA Demand - Custom Header; Style 2 - No Check", "", "", "Colorado", "CO Demand - Style 1", "CO Demand - Custom Header; Style 1"})
        Me.cboJ1.Location = New System.Drawing.Point(731, 141)
        Me.cboJ1.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ1.Name = "cboJ1"
        Me.cboJ1.Size = New System.Drawing.Size(424, 26)
        Me.cboJ1.TabIndex = 3041
        Me.cboJ1.TabStop = False
        '
        'cboJ2
        '
        Me.cboJ2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ2.FormattingEnabled = True
        Me.cboJ2.Location = New System.Drawing.Point(731, 174)
        Me.cboJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ2.Name = "cboJ2"
        Me.cboJ2.Size = New System.Drawing.Size(424, 26)
        Me.cboJ2.TabIndex = 3042
        Me.cboJ2.TabStop = False
        '
        'cboJ3
        '
        Me.cboJ3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ3.FormattingEnabled = True
        Me.cboJ3.Location = New System.Drawing.Point(731, 206)
        Me.cboJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ3.Name = "cboJ3"
        Me.cboJ3.Size = New System.Drawing.Size(424, 26)
        Me.cboJ3.TabIndex = 3051
        Me.cboJ3.TabStop = False
        '
        'cboJ4
        '
        Me.cboJ4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ4.FormattingEnabled = True
        Me.cboJ4.Location = New System.Drawing.Point(731, 239)
        Me.cboJ4.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ4.Name = "cboJ4"
        Me.cboJ4.Size = New System.Drawing.Size(424, 26)
        Me.cboJ4.TabIndex = 3050
        Me.cboJ4.TabStop = False
        '
        'cboJ5
        '
        Me.cboJ5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ5.FormattingEnabled = True
        Me.cboJ5.Location = New System.Drawing.Point(731, 271)
        Me.cboJ5.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ5.Name = "cboJ5"
        Me.cboJ5.Size = New System.Drawing.Size(424, 26)
        Me.cboJ5.TabIndex = 3049
        Me.cboJ5.TabStop = False
        '
        'cboJ6
        '
        Me.cboJ6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ6.FormattingEnabled = True
        Me.cboJ6.Location = New System.Drawing.Point(731, 304)
        Me.cboJ6.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ6.Name = "cboJ6"
        Me.cboJ6.Size = New System.Drawing.Size(424, 26)
        Me.cboJ6.TabIndex = 3048
        Me.cboJ6.TabStop = False
        '
        'cboJ7
        '
        Me.cboJ7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ7.FormattingEnabled = True
        Me.cboJ7.Location = New System.Drawing.Point(731, 336)
        Me.cboJ7.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ7.Name = "cboJ7"
        Me.cboJ7.Size = New System.Drawing.Size(424, 26)
        Me.cboJ7.TabIndex = 3047
        Me.cboJ7.TabStop = False
        '
        'cboJ8
        '
        Me.cboJ8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ8.FormattingEnabled = True
        Me.cboJ8.Location = New System.Drawing.Point(731, 369)
        Me.cboJ8.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ8.Name = "cboJ8"
        Me.cboJ8.Size = New System.Drawing.Size(424, 26)
        Me.cboJ8.TabIndex = 3046
        Me.cboJ8.TabStop = False
        '
        'cboJ9
        '
        Me.cboJ9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ9.FormattingEnabled = True
        Me.cboJ9.Location = New System.Drawing.Point(731, 401)
        Me.cboJ9.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ9.Name = "cboJ9"
        Me.cboJ9.Size = New System.Drawing.Size(424, 26)
        Me.cboJ9.TabIndex = 3045
        Me.cboJ9.TabStop = False
        '
        'cboJ10
        '
        Me.cboJ10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ10.FormattingEnabled = True
        Me.cboJ10.Location = New System.Drawing.Point(731, 434)
        Me.cboJ10.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ10.Name = "cboJ10"
        Me.cboJ10.Size = New System.Drawing.Size(424, 26)
        Me.cboJ10.TabIndex = 3044
        Me.cboJ10.TabStop = False
        '
        'cboJ11
        '
        Me.cboJ11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ11.FormattingEnabled = True
        Me.cboJ11.Location = New System.Drawing.Point(731, 466)
        Me.cboJ11.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ11.Name = "cboJ11"
        Me.cboJ11.Size = New System.Drawing.Size(424, 26)
        Me.cboJ11.TabIndex = 3043
        Me.cboJ11.TabStop = False
        '
        'cboJ12
        '
        Me.cboJ12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJ12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJ12.FormattingEnabled = True
        Me.cboJ12.Items.AddRange(New Object() {"Payment Statement - Style 1", "Payment Statement - Style 1 - Settlement Offer", "Payment Statement - Style 2 - ""No Make Check Payable""", "Payment Statement - Style 2 - Settlement; ""No Check""", "", "Payment Statement - Custom Header; Style 1", "Payment Statement - Custom Header; Style 1 - Settlement", "Payment Statement - Custom; Style 2 - ""No Check""", "Payment Statement - Custom; Style 2 - Settle; ""No Check""", "", "Payment Statement - Perforated Paper; Style 1", "Payment Statement - Perforated Paper; Style 1 - Settlement", "Payment Statement - Perforated Paper; Style 2 - ""No Check""", "Payment Statement - Perforated Paper; Style 2 - Set; No Ch", "", "Payment Statement - Perf Paper; Custom Header; Style 1", "Payment Statement - Perf Paper; Custom; Style 1 - Settle", "Payment Statement - Perf Paper; Custom; Style 2 - No Ch", "Payment Statement - Perf; Cust; Style 2 - Settle; No Check"})
        Me.cboJ12.Location = New System.Drawing.Point(731, 499)
        Me.cboJ12.Margin = New System.Windows.Forms.Padding(4)
        Me.cboJ12.Name = "cboJ12"
        Me.cboJ12.Size = New System.Drawing.Size(424, 26)
        Me.cboJ12.TabIndex = 3052
        Me.cboJ12.TabStop = False
        '
        'Label137
        '
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.Location = New System.Drawing.Point(731, 106)
        Me.Label137.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(425, 25)
        Me.Label137.TabIndex = 3014
        Me.Label137.Text = "Select Letter From Pulldown"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtCopiesJ12
        '
        Me.txtCopiesJ12.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ12.Location = New System.Drawing.Point(471, 499)
        Me.txtCopiesJ12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ12.MaxLength = 1
        Me.txtCopiesJ12.Name = "txtCopiesJ12"
        Me.txtCopiesJ12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ12.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ12.TabIndex = 1284
        Me.txtCopiesJ12.TabStop = False
        Me.txtCopiesJ12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ11
        '
        Me.txtCopiesJ11.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ11.Location = New System.Drawing.Point(471, 466)
        Me.txtCopiesJ11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ11.MaxLength = 1
        Me.txtCopiesJ11.Name = "txtCopiesJ11"
        Me.txtCopiesJ11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ11.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ11.TabIndex = 1283
        Me.txtCopiesJ11.TabStop = False
        Me.txtCopiesJ11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ10
        '
        Me.txtCopiesJ10.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ10.Location = New System.Drawing.Point(471, 434)
        Me.txtCopiesJ10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ10.MaxLength = 1
        Me.txtCopiesJ10.Name = "txtCopiesJ10"
        Me.txtCopiesJ10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ10.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ10.TabIndex = 1282
        Me.txtCopiesJ10.TabStop = False
        Me.txtCopiesJ10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ9
        '
        Me.txtCopiesJ9.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ9.Location = New System.Drawing.Point(471, 401)
        Me.txtCopiesJ9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ9.MaxLength = 1
        Me.txtCopiesJ9.Name = "txtCopiesJ9"
        Me.txtCopiesJ9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ9.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ9.TabIndex = 1281
        Me.txtCopiesJ9.TabStop = False
        Me.txtCopiesJ9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ8
        '
        Me.txtCopiesJ8.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ8.Location = New System.Drawing.Point(471, 369)
        Me.txtCopiesJ8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ8.MaxLength = 1
        Me.txtCopiesJ8.Name = "txtCopiesJ8"
        Me.txtCopiesJ8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ8.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ8.TabIndex = 1280
        Me.txtCopiesJ8.TabStop = False
        Me.txtCopiesJ8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ7
        '
        Me.txtCopiesJ7.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ7.Location = New System.Drawing.Point(471, 336)
        Me.txtCopiesJ7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ7.MaxLength = 1
        Me.txtCopiesJ7.Name = "txtCopiesJ7"
        Me.txtCopiesJ7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ7.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ7.TabIndex = 1279
        Me.txtCopiesJ7.TabStop = False
        Me.txtCopiesJ7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ6
        '
        Me.txtCopiesJ6.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ6.Location = New System.Drawing.Point(471, 304)
        Me.txtCopiesJ6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ6.MaxLength = 1
        Me.txtCopiesJ6.Name = "txtCopiesJ6"
        Me.txtCopiesJ6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ6.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ6.TabIndex = 1278
        Me.txtCopiesJ6.TabStop = False
        Me.txtCopiesJ6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ5
        '
        Me.txtCopiesJ5.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ5.Location = New System.Drawing.Point(471, 271)
        Me.txtCopiesJ5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ5.MaxLength = 1
        Me.txtCopiesJ5.Name = "txtCopiesJ5"
        Me.txtCopiesJ5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ5.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ5.TabIndex = 1277
        Me.txtCopiesJ5.TabStop = False
        Me.txtCopiesJ5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ4
        '
        Me.txtCopiesJ4.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ4.Location = New System.Drawing.Point(471, 239)
        Me.txtCopiesJ4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ4.MaxLength = 1
        Me.txtCopiesJ4.Name = "txtCopiesJ4"
        Me.txtCopiesJ4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ4.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ4.TabIndex = 1276
        Me.txtCopiesJ4.TabStop = False
        Me.txtCopiesJ4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ3
        '
        Me.txtCopiesJ3.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ3.Location = New System.Drawing.Point(471, 206)
        Me.txtCopiesJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ3.MaxLength = 1
        Me.txtCopiesJ3.Name = "txtCopiesJ3"
        Me.txtCopiesJ3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ3.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ3.TabIndex = 1275
        Me.txtCopiesJ3.TabStop = False
        Me.txtCopiesJ3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ2
        '
        Me.txtCopiesJ2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ2.Location = New System.Drawing.Point(471, 174)
        Me.txtCopiesJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ2.MaxLength = 1
        Me.txtCopiesJ2.Name = "txtCopiesJ2"
        Me.txtCopiesJ2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ2.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ2.TabIndex = 1274
        Me.txtCopiesJ2.TabStop = False
        Me.txtCopiesJ2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCopiesJ1
        '
        Me.txtCopiesJ1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCopiesJ1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCopiesJ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopiesJ1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCopiesJ1.Location = New System.Drawing.Point(471, 141)
        Me.txtCopiesJ1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCopiesJ1.MaxLength = 1
        Me.txtCopiesJ1.Name = "txtCopiesJ1"
        Me.txtCopiesJ1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCopiesJ1.Size = New System.Drawing.Size(24, 26)
        Me.txtCopiesJ1.TabIndex = 1272
        Me.txtCopiesJ1.TabStop = False
        Me.txtCopiesJ1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label228
        '
        Me.Label228.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label228.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label228.Location = New System.Drawing.Point(440, 100)
        Me.Label228.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(88, 38)
        Me.Label228.TabIndex = 1273
        Me.Label228.Text = "Number of Copies"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel45
        '
        Me.Panel45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel45.Controls.Add(Me.chkOtherJ10)
        Me.Panel45.Controls.Add(Me.chkPerfJ10)
        Me.Panel45.Controls.Add(Me.rdoRegJ10)
        Me.Panel45.Location = New System.Drawing.Point(528, 434)
        Me.Panel45.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(190, 26)
        Me.Panel45.TabIndex = 1271
        '
        'chkOtherJ10
        '
        Me.chkOtherJ10.AutoSize = True
        Me.chkOtherJ10.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ10.Name = "chkOtherJ10"
        Me.chkOtherJ10.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ10.TabIndex = 588
        Me.chkOtherJ10.UseVisualStyleBackColor = True
        '
        'chkPerfJ10
        '
        Me.chkPerfJ10.AutoSize = True
        Me.chkPerfJ10.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ10.Name = "chkPerfJ10"
        Me.chkPerfJ10.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ10.TabIndex = 587
        Me.chkPerfJ10.UseVisualStyleBackColor = True
        '
        'rdoRegJ10
        '
        Me.rdoRegJ10.AutoSize = True
        Me.rdoRegJ10.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ10.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ10.Name = "rdoRegJ10"
        Me.rdoRegJ10.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ10.TabIndex = 0
        Me.rdoRegJ10.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.chkOtherJ9)
        Me.Panel2.Controls.Add(Me.chkPerfJ9)
        Me.Panel2.Controls.Add(Me.rdoRegJ9)
        Me.Panel2.Location = New System.Drawing.Point(528, 401)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(190, 26)
        Me.Panel2.TabIndex = 1270
        '
        'chkOtherJ9
        '
        Me.chkOtherJ9.AutoSize = True
        Me.chkOtherJ9.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ9.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ9.Name = "chkOtherJ9"
        Me.chkOtherJ9.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ9.TabIndex = 588
        Me.chkOtherJ9.UseVisualStyleBackColor = True
        '
        'chkPerfJ9
        '
        Me.chkPerfJ9.AutoSize = True
        Me.chkPerfJ9.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ9.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ9.Name = "chkPerfJ9"
        Me.chkPerfJ9.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ9.TabIndex = 587
        Me.chkPerfJ9.UseVisualStyleBackColor = True
        '
        'rdoRegJ9
        '
        Me.rdoRegJ9.AutoSize = True
        Me.rdoRegJ9.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ9.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ9.Name = "rdoRegJ9"
        Me.rdoRegJ9.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ9.TabIndex = 0
        Me.rdoRegJ9.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.chkOtherJ8)
        Me.Panel3.Controls.Add(Me.chkPerfJ8)
        Me.Panel3.Controls.Add(Me.rdoRegJ8)
        Me.Panel3.Location = New System.Drawing.Point(528, 369)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(190, 26)
        Me.Panel3.TabIndex = 1269
        '
        'chkOtherJ8
        '
        Me.chkOtherJ8.AutoSize = True
        Me.chkOtherJ8.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ8.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ8.Name = "chkOtherJ8"
        Me.chkOtherJ8.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ8.TabIndex = 588
        Me.chkOtherJ8.UseVisualStyleBackColor = True
        '
        'chkPerfJ8
        '
        Me.chkPerfJ8.AutoSize = True
        Me.chkPerfJ8.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ8.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ8.Name = "chkPerfJ8"
        Me.chkPerfJ8.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ8.TabIndex = 587
        Me.chkPerfJ8.UseVisualStyleBackColor = True
        '
        'rdoRegJ8
        '
        Me.rdoRegJ8.AutoSize = True
        Me.rdoRegJ8.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ8.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ8.Name = "rdoRegJ8"
        Me.rdoRegJ8.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ8.TabIndex = 0
        Me.rdoRegJ8.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.chkOtherJ7)
        Me.Panel4.Controls.Add(Me.chkPerfJ7)
        Me.Panel4.Controls.Add(Me.rdoRegJ7)
        Me.Panel4.Location = New System.Drawing.Point(528, 336)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(190, 26)
        Me.Panel4.TabIndex = 1268
        '
        'chkOtherJ7
        '
        Me.chkOtherJ7.AutoSize = True
        Me.chkOtherJ7.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ7.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ7.Name = "chkOtherJ7"
        Me.chkOtherJ7.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ7.TabIndex = 588
        Me.chkOtherJ7.UseVisualStyleBackColor = True
        '
        'chkPerfJ7
        '
        Me.chkPerfJ7.AutoSize = True
        Me.chkPerfJ7.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ7.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ7.Name = "chkPerfJ7"
        Me.chkPerfJ7.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ7.TabIndex = 587
        Me.chkPerfJ7.UseVisualStyleBackColor = True
        '
        'rdoRegJ7
        '
        Me.rdoRegJ7.AutoSize = True
        Me.rdoRegJ7.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ7.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ7.Name = "rdoRegJ7"
        Me.rdoRegJ7.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ7.TabIndex = 0
        Me.rdoRegJ7.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.chkOtherJ6)
        Me.Panel5.Controls.Add(Me.chkPerfJ6)
        Me.Panel5.Controls.Add(Me.rdoRegJ6)
        Me.Panel5.Location = New System.Drawing.Point(528, 304)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(190, 26)
        Me.Panel5.TabIndex = 1267
        '
        'chkOtherJ6
        '
        Me.chkOtherJ6.AutoSize = True
        Me.chkOtherJ6.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ6.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ6.Name = "chkOtherJ6"
        Me.chkOtherJ6.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ6.TabIndex = 588
        Me.chkOtherJ6.UseVisualStyleBackColor = True
        '
        'chkPerfJ6
        '
        Me.chkPerfJ6.AutoSize = True
        Me.chkPerfJ6.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ6.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ6.Name = "chkPerfJ6"
        Me.chkPerfJ6.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ6.TabIndex = 587
        Me.chkPerfJ6.UseVisualStyleBackColor = True
        '
        'rdoRegJ6
        '
        Me.rdoRegJ6.AutoSize = True
        Me.rdoRegJ6.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ6.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ6.Name = "rdoRegJ6"
        Me.rdoRegJ6.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ6.TabIndex = 0
        Me.rdoRegJ6.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.chkOtherJ11)
        Me.Panel6.Controls.Add(Me.chkPerfJ11)
        Me.Panel6.Controls.Add(Me.rdoRegJ11)
        Me.Panel6.Location = New System.Drawing.Point(528, 466)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(190, 26)
        Me.Panel6.TabIndex = 1266
        '
        'chkOtherJ11
        '
        Me.chkOtherJ11.AutoSize = True
        Me.chkOtherJ11.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ11.Name = "chkOtherJ11"
        Me.chkOtherJ11.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ11.TabIndex = 588
        Me.chkOtherJ11.UseVisualStyleBackColor = True
        '
        'chkPerfJ11
        '
        Me.chkPerfJ11.AutoSize = True
        Me.chkPerfJ11.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ11.Name = "chkPerfJ11"
        Me.chkPerfJ11.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ11.TabIndex = 587
        Me.chkPerfJ11.UseVisualStyleBackColor = True
        '
        'rdoRegJ11
        '
        Me.rdoRegJ11.AutoSize = True
        Me.rdoRegJ11.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ11.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ11.Name = "rdoRegJ11"
        Me.rdoRegJ11.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ11.TabIndex = 0
        Me.rdoRegJ11.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.chkOtherJ12)
        Me.Panel7.Controls.Add(Me.chkPerfJ12)
        Me.Panel7.Controls.Add(Me.rdoRegJ12)
        Me.Panel7.Location = New System.Drawing.Point(528, 499)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(190, 26)
        Me.Panel7.TabIndex = 1265
        '
        'chkOtherJ12
        '
        Me.chkOtherJ12.AutoSize = True
        Me.chkOtherJ12.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ12.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ12.Name = "chkOtherJ12"
        Me.chkOtherJ12.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ12.TabIndex = 588
        Me.chkOtherJ12.UseVisualStyleBackColor = True
        '
        'chkPerfJ12
        '
        Me.chkPerfJ12.AutoSize = True
        Me.chkPerfJ12.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ12.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ12.Name = "chkPerfJ12"
        Me.chkPerfJ12.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ12.TabIndex = 587
        Me.chkPerfJ12.UseVisualStyleBackColor = True
        '
        'rdoRegJ12
        '
        Me.rdoRegJ12.AutoSize = True
        Me.rdoRegJ12.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ12.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ12.Name = "rdoRegJ12"
        Me.rdoRegJ12.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ12.TabIndex = 0
        Me.rdoRegJ12.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.chkOtherJ5)
        Me.Panel8.Controls.Add(Me.chkPerfJ5)
        Me.Panel8.Controls.Add(Me.rdoRegJ5)
        Me.Panel8.Location = New System.Drawing.Point(528, 271)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(190, 26)
        Me.Panel8.TabIndex = 1264
        '
        'chkOtherJ5
        '
        Me.chkOtherJ5.AutoSize = True
        Me.chkOtherJ5.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ5.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ5.Name = "chkOtherJ5"
        Me.chkOtherJ5.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ5.TabIndex = 588
        Me.chkOtherJ5.UseVisualStyleBackColor = True
        '
        'chkPerfJ5
        '
        Me.chkPerfJ5.AutoSize = True
        Me.chkPerfJ5.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ5.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ5.Name = "chkPerfJ5"
        Me.chkPerfJ5.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ5.TabIndex = 587
        Me.chkPerfJ5.UseVisualStyleBackColor = True
        '
        'rdoRegJ5
        '
        Me.rdoRegJ5.AutoSize = True
        Me.rdoRegJ5.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ5.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ5.Name = "rdoRegJ5"
        Me.rdoRegJ5.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ5.TabIndex = 0
        Me.rdoRegJ5.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.chkOtherJ4)
        Me.Panel9.Controls.Add(Me.chkPerfJ4)
        Me.Panel9.Controls.Add(Me.rdoRegJ4)
        Me.Panel9.Location = New System.Drawing.Point(528, 239)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(190, 26)
        Me.Panel9.TabIndex = 1263
        '
        'chkOtherJ4
        '
        Me.chkOtherJ4.AutoSize = True
        Me.chkOtherJ4.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ4.Name = "chkOtherJ4"
        Me.chkOtherJ4.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ4.TabIndex = 588
        Me.chkOtherJ4.UseVisualStyleBackColor = True
        '
        'chkPerfJ4
        '
        Me.chkPerfJ4.AutoSize = True
        Me.chkPerfJ4.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ4.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ4.Name = "chkPerfJ4"
        Me.chkPerfJ4.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ4.TabIndex = 587
        Me.chkPerfJ4.UseVisualStyleBackColor = True
        '
        'rdoRegJ4
        '
        Me.rdoRegJ4.AutoSize = True
        Me.rdoRegJ4.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ4.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ4.Name = "rdoRegJ4"
        Me.rdoRegJ4.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ4.TabIndex = 0
        Me.rdoRegJ4.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.chkOtherJ3)
        Me.Panel10.Controls.Add(Me.chkPerfJ3)
        Me.Panel10.Controls.Add(Me.rdoRegJ3)
        Me.Panel10.Location = New System.Drawing.Point(528, 206)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(190, 26)
        Me.Panel10.TabIndex = 1262
        '
        'chkOtherJ3
        '
        Me.chkOtherJ3.AutoSize = True
        Me.chkOtherJ3.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ3.Name = "chkOtherJ3"
        Me.chkOtherJ3.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ3.TabIndex = 588
        Me.chkOtherJ3.UseVisualStyleBackColor = True
        '
        'chkPerfJ3
        '
        Me.chkPerfJ3.AutoSize = True
        Me.chkPerfJ3.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ3.Name = "chkPerfJ3"
        Me.chkPerfJ3.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ3.TabIndex = 587
        Me.chkPerfJ3.UseVisualStyleBackColor = True
        '
        'rdoRegJ3
        '
        Me.rdoRegJ3.AutoSize = True
        Me.rdoRegJ3.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ3.Name = "rdoRegJ3"
        Me.rdoRegJ3.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ3.TabIndex = 0
        Me.rdoRegJ3.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.chkOtherJ2)
        Me.Panel11.Controls.Add(Me.chkPerfJ2)
        Me.Panel11.Controls.Add(Me.rdoRegJ2)
        Me.Panel11.Location = New System.Drawing.Point(528, 174)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(190, 26)
        Me.Panel11.TabIndex = 1261
        '
        'chkOtherJ2
        '
        Me.chkOtherJ2.AutoSize = True
        Me.chkOtherJ2.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ2.Name = "chkOtherJ2"
        Me.chkOtherJ2.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ2.TabIndex = 588
        Me.chkOtherJ2.UseVisualStyleBackColor = True
        '
        'chkPerfJ2
        '
        Me.chkPerfJ2.AutoSize = True
        Me.chkPerfJ2.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ2.Name = "chkPerfJ2"
        Me.chkPerfJ2.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ2.TabIndex = 587
        Me.chkPerfJ2.UseVisualStyleBackColor = True
        '
        'rdoRegJ2
        '
        Me.rdoRegJ2.AutoSize = True
        Me.rdoRegJ2.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ2.Name = "rdoRegJ2"
        Me.rdoRegJ2.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ2.TabIndex = 0
        Me.rdoRegJ2.UseVisualStyleBackColor = True
        '
        'Label136
        '
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(528, 88)
        Me.Label136.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(191, 25)
        Me.Label136.TabIndex = 1260
        Me.Label136.Text = "Paper Type"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label221.Location = New System.Drawing.Point(678, 115)
        Me.Label221.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(44, 17)
        Me.Label221.TabIndex = 1259
        Me.Label221.Text = "Other"
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label222.Location = New System.Drawing.Point(595, 115)
        Me.Label222.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(75, 17)
        Me.Label222.TabIndex = 1258
        Me.Label222.Text = "Perforated"
        Me.Label222.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Controls.Add(Me.chkOtherJ1)
        Me.Panel12.Controls.Add(Me.chkPerfJ1)
        Me.Panel12.Controls.Add(Me.rdoRegJ1)
        Me.Panel12.Location = New System.Drawing.Point(528, 141)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(190, 26)
        Me.Panel12.TabIndex = 1257
        '
        'chkOtherJ1
        '
        Me.chkOtherJ1.AutoSize = True
        Me.chkOtherJ1.Location = New System.Drawing.Point(161, 5)
        Me.chkOtherJ1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOtherJ1.Name = "chkOtherJ1"
        Me.chkOtherJ1.Size = New System.Drawing.Size(17, 16)
        Me.chkOtherJ1.TabIndex = 588
        Me.chkOtherJ1.UseVisualStyleBackColor = True
        '
        'chkPerfJ1
        '
        Me.chkPerfJ1.AutoSize = True
        Me.chkPerfJ1.Location = New System.Drawing.Point(90, 5)
        Me.chkPerfJ1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPerfJ1.Name = "chkPerfJ1"
        Me.chkPerfJ1.Size = New System.Drawing.Size(17, 16)
        Me.chkPerfJ1.TabIndex = 587
        Me.chkPerfJ1.UseVisualStyleBackColor = True
        '
        'rdoRegJ1
        '
        Me.rdoRegJ1.AutoSize = True
        Me.rdoRegJ1.Location = New System.Drawing.Point(19, 5)
        Me.rdoRegJ1.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoRegJ1.Name = "rdoRegJ1"
        Me.rdoRegJ1.Size = New System.Drawing.Size(17, 16)
        Me.rdoRegJ1.TabIndex = 0
        Me.rdoRegJ1.UseVisualStyleBackColor = True
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label223.Location = New System.Drawing.Point(528, 115)
        Me.Label223.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(58, 17)
        Me.Label223.TabIndex = 1256
        Me.Label223.Text = "Regular"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.Transparent
        Me.Label107.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label107.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label107.Location = New System.Drawing.Point(4, 28)
        Me.Label107.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label107.Size = New System.Drawing.Size(1206, 42)
        Me.Label107.TabIndex = 733
    End Sub

End Class
