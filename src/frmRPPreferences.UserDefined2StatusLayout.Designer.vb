Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPPreferences))
        Me.txtUserDefined20.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined20.TabIndex = 19
        Me.txtUserDefined28.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefined28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefined28.Location = New System.Drawing.Point(551, 492)
        Me.txtUserDefined28.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefined28.MaxLength = 20
        Me.txtUserDefined28.Name = "txtUserDefined28"
        Me.txtUserDefined28.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefined28.TabIndex = 27
        Me.Label339.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label339.ForeColor = System.Drawing.Color.Red
        Me.Label339.Location = New System.Drawing.Point(1, 299)
        Me.Label339.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label339.Name = "Label339"
        Me.Label339.Size = New System.Drawing.Size(1218, 38)
        Me.Label339.TabIndex = 1677
        Me.Label339.Text = "You Need an Internet Connection to Use This Feature!"
        Me.Label339.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TabUserDefined2.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabUserDefined2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabUserDefined2.Controls.Add(Me.Panel37)
        Me.TabUserDefined2.Location = New System.Drawing.Point(4, 125)
        Me.TabUserDefined2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabUserDefined2.Name = "TabUserDefined2"
        Me.TabUserDefined2.Size = New System.Drawing.Size(1224, 640)
        Me.TabUserDefined2.TabIndex = 21
        Me.TabUserDefined2.Text = "  User Defined Fields 2  "
        Me.TabUserDefined2.UseVisualStyleBackColor = True
        Me.Panel37.BackColor = System.Drawing.Color.Transparent
        Me.Panel37.BackgroundImage = My.Resources.Resources.lgrey016
        Me.Panel37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel37.Controls.Add(Me.Label149)
        Me.Panel37.Controls.Add(Me.Label150)
        Me.Panel37.Controls.Add(Me.txtUserDefinedG1)
        Me.Panel37.Controls.Add(Me.txtUserDefinedG6)
        Me.Panel37.Controls.Add(Me.txtUserDefinedG5)
        Me.Panel37.Controls.Add(Me.txtUserDefinedG4)
        Me.Panel37.Controls.Add(Me.txtUserDefinedG3)
        Me.Panel37.Controls.Add(Me.txtUserDefinedG2)
        Me.Panel37.Controls.Add(Me.txtUserDefinedG8)
        Me.Panel37.Controls.Add(Me.txtUserDefinedG7)
        Me.Panel37.Controls.Add(Me.Label151)
        Me.Panel37.Controls.Add(Me.Label154)
        Me.Panel37.Controls.Add(Me.Label158)
        Me.Panel37.Controls.Add(Me.Label160)
        Me.Panel37.Controls.Add(Me.Label161)
        Me.Panel37.Controls.Add(Me.Label162)
        Me.Panel37.Controls.Add(Me.Label205)
        Me.Panel37.Controls.Add(Me.Label206)
        Me.Panel37.Controls.Add(Me.Label378)
        Me.Panel37.Controls.Add(Me.txtUserDefinedName1)
        Me.Panel37.Controls.Add(Me.Label155)
        Me.Panel37.Controls.Add(Me.Label377)
        Me.Panel37.Controls.Add(Me.Label156)
        Me.Panel37.Controls.Add(Me.txtUserDefinedName2)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD1)
        Me.Panel37.Controls.Add(Me.Label376)
        Me.Panel37.Controls.Add(Me.Label157)
        Me.Panel37.Controls.Add(Me.txtUserDefinedName3)
        Me.Panel37.Controls.Add(Me.Label375)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD6)
        Me.Panel37.Controls.Add(Me.Label372)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD10)
        Me.Panel37.Controls.Add(Me.Label374)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD9)
        Me.Panel37.Controls.Add(Me.Panel40)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD5)
        Me.Panel37.Controls.Add(Me.Label373)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD4)
        Me.Panel37.Controls.Add(Me.Label371)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD3)
        Me.Panel37.Controls.Add(Me.Panel43)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD2)
        Me.Panel37.Controls.Add(Me.Label349)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD8)
        Me.Panel37.Controls.Add(Me.Panel42)
        Me.Panel37.Controls.Add(Me.txtUserDefinedD7)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD1)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD10)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD9)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD8)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD7)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD6)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD5)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD4)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD3)
        Me.Panel37.Controls.Add(Me.lblUserDefinedD2)
        Me.Panel37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel37.Location = New System.Drawing.Point(1, 1)
        Me.Panel37.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(1212, 616)
        Me.Panel37.TabIndex = 1677
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.ForeColor = System.Drawing.Color.Red
        Me.Label149.Location = New System.Drawing.Point(412, 8)
        Me.Label149.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(391, 81)
        Me.Label149.TabIndex = 1700
        Me.Label149.Text = "User Definded fields for the Garnishment Tab"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label150.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.Location = New System.Drawing.Point(412, 96)
        Me.Label150.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(391, 150)
        Me.Label150.TabIndex = 1711
        Me.Label150.Text = resources.GetString("Label150.Text")
        Me.txtUserDefinedG1.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedG1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedG1.Location = New System.Drawing.Point(568, 268)
        Me.txtUserDefinedG1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedG1.MaxLength = 20
        Me.txtUserDefinedG1.Name = "txtUserDefinedG1"
        Me.txtUserDefinedG1.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedG1.TabIndex = 1690
        Me.txtUserDefinedG6.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedG6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedG6.Location = New System.Drawing.Point(568, 455)
        Me.txtUserDefinedG6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedG6.MaxLength = 20
        Me.txtUserDefinedG6.Name = "txtUserDefinedG6"
        Me.txtUserDefinedG6.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedG6.TabIndex = 1695
        Me.txtUserDefinedG5.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedG5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedG5.Location = New System.Drawing.Point(568, 418)
        Me.txtUserDefinedG5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedG5.MaxLength = 20
        Me.txtUserDefinedG5.Name = "txtUserDefinedG5"
        Me.txtUserDefinedG5.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedG5.TabIndex = 1694
        Me.txtUserDefinedG4.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedG4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedG4.Location = New System.Drawing.Point(568, 380)
        Me.txtUserDefinedG4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedG4.MaxLength = 20
        Me.txtUserDefinedG4.Name = "txtUserDefinedG4"
        Me.txtUserDefinedG4.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedG4.TabIndex = 1693
        Me.txtUserDefinedG3.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedG3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedG3.Location = New System.Drawing.Point(568, 342)
        Me.txtUserDefinedG3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedG3.MaxLength = 20
        Me.txtUserDefinedG3.Name = "txtUserDefinedG3"
        Me.txtUserDefinedG3.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedG3.TabIndex = 1692
        Me.txtUserDefinedG2.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedG2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedG2.Location = New System.Drawing.Point(568, 305)
        Me.txtUserDefinedG2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedG2.MaxLength = 20
        Me.txtUserDefinedG2.Name = "txtUserDefinedG2"
        Me.txtUserDefinedG2.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedG2.TabIndex = 1691
        Me.txtUserDefinedG8.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedG8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedG8.Location = New System.Drawing.Point(568, 530)
        Me.txtUserDefinedG8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedG8.MaxLength = 20
        Me.txtUserDefinedG8.Name = "txtUserDefinedG8"
        Me.txtUserDefinedG8.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedG8.TabIndex = 1697
        Me.txtUserDefinedG7.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedG7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedG7.Location = New System.Drawing.Point(568, 492)
        Me.txtUserDefinedG7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedG7.MaxLength = 20
        Me.txtUserDefinedG7.Name = "txtUserDefinedG7"
        Me.txtUserDefinedG7.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedG7.TabIndex = 1696
        Me.Label151.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.Location = New System.Drawing.Point(430, 274)
        Me.Label151.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(134, 16)
        Me.Label151.TabIndex = 1701
        Me.Label151.Text = "User Defined #1:"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label154.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.Location = New System.Drawing.Point(430, 536)
        Me.Label154.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(134, 16)
        Me.Label154.TabIndex = 1704
        Me.Label154.Text = "User Defined #8:"
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(430, 499)
        Me.Label158.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(134, 16)
        Me.Label158.TabIndex = 1705
        Me.Label158.Text = "User Defined #7:"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(430, 461)
        Me.Label160.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(134, 16)
        Me.Label160.TabIndex = 1706
        Me.Label160.Text = "User Defined #6:"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label161.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.Location = New System.Drawing.Point(430, 424)
        Me.Label161.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(134, 16)
        Me.Label161.TabIndex = 1707
        Me.Label161.Text = "User Defined #5:"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label162.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label162.Location = New System.Drawing.Point(430, 386)
        Me.Label162.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(134, 16)
        Me.Label162.TabIndex = 1708
        Me.Label162.Text = "User Defined #4:"
        Me.Label162.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label205.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label205.Location = New System.Drawing.Point(430, 349)
        Me.Label205.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(134, 16)
        Me.Label205.TabIndex = 1709
        Me.Label205.Text = "User Defined #3:"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label206.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label206.Location = New System.Drawing.Point(430, 311)
        Me.Label206.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(134, 16)
        Me.Label206.TabIndex = 1710
        Me.Label206.Text = "User Defined #2:"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label378.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label378.ForeColor = System.Drawing.Color.Red
        Me.Label378.Location = New System.Drawing.Point(804, 276)
        Me.Label378.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label378.Name = "Label378"
        Me.Label378.Size = New System.Drawing.Size(388, 56)
        Me.Label378.TabIndex = 1689
        Me.Label378.Text = "This is for you User Defined ""Status"" buttons on Main Menu and Account Screen. Sel" & _
    "ect what ""Type"" it is for letters."
        Me.Label378.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtUserDefinedName1.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedName1.Location = New System.Drawing.Point(804, 370)
        Me.txtUserDefinedName1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedName1.MaxLength = 15
        Me.txtUserDefinedName1.Name = "txtUserDefinedName1"
        Me.txtUserDefinedName1.Size = New System.Drawing.Size(162, 26)
        Me.txtUserDefinedName1.TabIndex = 1675
        Me.Label155.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.ForeColor = System.Drawing.Color.Red
        Me.Label155.Location = New System.Drawing.Point(4, 6)
        Me.Label155.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(391, 81)
        Me.Label155.TabIndex = 1575
        Me.Label155.Text = "User Definded fields for the Debtor Screen"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label377.AutoSize = True
        Me.Label377.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label377.Location = New System.Drawing.Point(804, 349)
        Me.Label377.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label377.Name = "Label377"
        Me.Label377.Size = New System.Drawing.Size(115, 17)
        Me.Label377.TabIndex = 1688
        Me.Label377.Text = "User Defined #1:"
        Me.Label377.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label156.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label156.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.Location = New System.Drawing.Point(4, 95)
        Me.Label156.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(391, 150)
        Me.Label156.TabIndex = 1674
        Me.Label156.Text = resources.GetString("Label156.Text")
        Me.txtUserDefinedName2.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedName2.Location = New System.Drawing.Point(804, 426)
        Me.txtUserDefinedName2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedName2.MaxLength = 15
        Me.txtUserDefinedName2.Name = "txtUserDefinedName2"
        Me.txtUserDefinedName2.Size = New System.Drawing.Size(162, 26)
        Me.txtUserDefinedName2.TabIndex = 1676
        Me.txtUserDefinedD1.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD1.Location = New System.Drawing.Point(159, 266)
        Me.txtUserDefinedD1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD1.MaxLength = 20
        Me.txtUserDefinedD1.Name = "txtUserDefinedD1"
        Me.txtUserDefinedD1.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD1.TabIndex = 0
        Me.Label376.AutoSize = True
        Me.Label376.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label376.Location = New System.Drawing.Point(804, 405)
        Me.Label376.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label376.Name = "Label376"
        Me.Label376.Size = New System.Drawing.Size(115, 17)
        Me.Label376.TabIndex = 1687
        Me.Label376.Text = "User Defined #2:"
        Me.Label376.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label157.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label157.Location = New System.Drawing.Point(402, 8)
        Me.Label157.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(2, 599)
        Me.Label157.TabIndex = 1673
        Me.txtUserDefinedName3.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedName3.Location = New System.Drawing.Point(804, 482)
        Me.txtUserDefinedName3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedName3.MaxLength = 15
        Me.txtUserDefinedName3.Name = "txtUserDefinedName3"
        Me.txtUserDefinedName3.Size = New System.Drawing.Size(162, 26)
        Me.txtUserDefinedName3.TabIndex = 1677
        Me.Label375.AutoSize = True
        Me.Label375.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label375.Location = New System.Drawing.Point(804, 461)
        Me.Label375.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label375.Name = "Label375"
        Me.Label375.Size = New System.Drawing.Size(115, 17)
        Me.Label375.TabIndex = 1686
        Me.Label375.Text = "User Defined #3:"
        Me.Label375.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtUserDefinedD6.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD6.Location = New System.Drawing.Point(159, 435)
        Me.txtUserDefinedD6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD6.MaxLength = 20
        Me.txtUserDefinedD6.Name = "txtUserDefinedD6"
        Me.txtUserDefinedD6.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD6.TabIndex = 5
        Me.Label372.AutoSize = True
        Me.Label372.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label372.Location = New System.Drawing.Point(979, 344)
        Me.Label372.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label372.Name = "Label372"
        Me.Label372.Size = New System.Drawing.Size(69, 17)
        Me.Label372.TabIndex = 1678
        Me.Label372.Text = "Collection"
        Me.Label372.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtUserDefinedD10.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD10.Location = New System.Drawing.Point(159, 570)
        Me.txtUserDefinedD10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD10.MaxLength = 20
        Me.txtUserDefinedD10.Name = "txtUserDefinedD10"
        Me.txtUserDefinedD10.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD10.TabIndex = 9
        Me.Label374.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label374.Location = New System.Drawing.Point(794, 266)
        Me.Label374.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New System.Drawing.Size(404, 2)
        Me.Label374.TabIndex = 1685
        Me.txtUserDefinedD9.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD9.Location = New System.Drawing.Point(159, 536)
        Me.txtUserDefinedD9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD9.MaxLength = 20
        Me.txtUserDefinedD9.Name = "txtUserDefinedD9"
        Me.txtUserDefinedD9.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD9.TabIndex = 8
        Me.Panel40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel40.Controls.Add(Me.rdoUDS1)
        Me.Panel40.Controls.Add(Me.rdoUDJ1)
        Me.Panel40.Controls.Add(Me.rdoUDC1)
        Me.Panel40.Location = New System.Drawing.Point(979, 370)
        Me.Panel40.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(205, 28)
        Me.Panel40.TabIndex = 1679
        Me.rdoUDS1.AutoSize = True
        Me.rdoUDS1.Location = New System.Drawing.Point(169, 4)
        Me.rdoUDS1.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUDS1.Name = "rdoUDS1"
        Me.rdoUDS1.Size = New System.Drawing.Size(17, 16)
        Me.rdoUDS1.TabIndex = 588
        Me.rdoUDS1.UseVisualStyleBackColor = True
        Me.rdoUDJ1.AutoSize = True
        Me.rdoUDJ1.Checked = True
        Me.rdoUDJ1.Location = New System.Drawing.Point(94, 4)
        Me.rdoUDJ1.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUDJ1.Name = "rdoUDJ1"
        Me.rdoUDJ1.Size = New System.Drawing.Size(17, 16)
        Me.rdoUDJ1.TabIndex = 587
        Me.rdoUDJ1.TabStop = True
        Me.rdoUDJ1.UseVisualStyleBackColor = True
        Me.rdoUDC1.AutoSize = True
        Me.rdoUDC1.Location = New System.Drawing.Point(19, 4)
        Me.rdoUDC1.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUDC1.Name = "rdoUDC1"
        Me.rdoUDC1.Size = New System.Drawing.Size(17, 16)
        Me.rdoUDC1.TabIndex = 0
        Me.rdoUDC1.UseVisualStyleBackColor = True
        Me.txtUserDefinedD5.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD5.Location = New System.Drawing.Point(159, 401)
        Me.txtUserDefinedD5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD5.MaxLength = 20
        Me.txtUserDefinedD5.Name = "txtUserDefinedD5"
        Me.txtUserDefinedD5.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD5.TabIndex = 4
        Me.Label373.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label373.Location = New System.Drawing.Point(794, 266)
        Me.Label373.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label373.Name = "Label373"
        Me.Label373.Size = New System.Drawing.Size(2, 340)
        Me.Label373.TabIndex = 1684
        Me.txtUserDefinedD4.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD4.Location = New System.Drawing.Point(159, 368)
        Me.txtUserDefinedD4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD4.MaxLength = 20
        Me.txtUserDefinedD4.Name = "txtUserDefinedD4"
        Me.txtUserDefinedD4.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD4.TabIndex = 3
        Me.Label371.AutoSize = True
        Me.Label371.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label371.Location = New System.Drawing.Point(1054, 344)
        Me.Label371.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label371.Name = "Label371"
        Me.Label371.Size = New System.Drawing.Size(70, 17)
        Me.Label371.TabIndex = 1680
        Me.Label371.Text = "Judgment"
        Me.Label371.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtUserDefinedD3.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD3.Location = New System.Drawing.Point(159, 334)
        Me.txtUserDefinedD3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD3.MaxLength = 20
        Me.txtUserDefinedD3.Name = "txtUserDefinedD3"
        Me.txtUserDefinedD3.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD3.TabIndex = 2
        Me.Panel43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel43.Controls.Add(Me.rdoUDS3)
        Me.Panel43.Controls.Add(Me.rdoUDJ3)
        Me.Panel43.Controls.Add(Me.rdoUDC3)
        Me.Panel43.Location = New System.Drawing.Point(979, 482)
        Me.Panel43.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(205, 28)
        Me.Panel43.TabIndex = 1683
        Me.rdoUDS3.AutoSize = True
        Me.rdoUDS3.Location = New System.Drawing.Point(169, 4)
        Me.rdoUDS3.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUDS3.Name = "rdoUDS3"
        Me.rdoUDS3.Size = New System.Drawing.Size(17, 16)
        Me.rdoUDS3.TabIndex = 588
        Me.rdoUDS3.UseVisualStyleBackColor = True
        Me.rdoUDJ3.AutoSize = True
        Me.rdoUDJ3.Checked = True
        Me.rdoUDJ3.Location = New System.Drawing.Point(94, 4)
        Me.rdoUDJ3.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUDJ3.Name = "rdoUDJ3"
        Me.rdoUDJ3.Size = New System.Drawing.Size(17, 16)
        Me.rdoUDJ3.TabIndex = 587
        Me.rdoUDJ3.TabStop = True
        Me.rdoUDJ3.UseVisualStyleBackColor = True
        Me.rdoUDC3.AutoSize = True
        Me.rdoUDC3.Location = New System.Drawing.Point(19, 4)
        Me.rdoUDC3.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUDC3.Name = "rdoUDC3"
        Me.rdoUDC3.Size = New System.Drawing.Size(17, 16)
        Me.rdoUDC3.TabIndex = 0
        Me.rdoUDC3.UseVisualStyleBackColor = True
        Me.txtUserDefinedD2.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD2.Location = New System.Drawing.Point(159, 300)
        Me.txtUserDefinedD2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD2.MaxLength = 20
        Me.txtUserDefinedD2.Name = "txtUserDefinedD2"
        Me.txtUserDefinedD2.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD2.TabIndex = 1
        Me.Label349.AutoSize = True
        Me.Label349.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label349.Location = New System.Drawing.Point(1126, 344)
        Me.Label349.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(76, 17)
        Me.Label349.TabIndex = 1681
        Me.Label349.Text = "Solicitation"
        Me.Label349.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtUserDefinedD8.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD8.Location = New System.Drawing.Point(159, 502)
        Me.txtUserDefinedD8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD8.MaxLength = 20
        Me.txtUserDefinedD8.Name = "txtUserDefinedD8"
        Me.txtUserDefinedD8.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD8.TabIndex = 7
        Me.Panel42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel42.Controls.Add(Me.rdoUDS2)
        Me.Panel42.Controls.Add(Me.rdoUDJ2)
        Me.Panel42.Controls.Add(Me.rdoUDC2)
        Me.Panel42.Location = New System.Drawing.Point(979, 426)
        Me.Panel42.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(205, 28)
        Me.Panel42.TabIndex = 1682
        Me.rdoUDS2.AutoSize = True
        Me.rdoUDS2.Location = New System.Drawing.Point(169, 4)
        Me.rdoUDS2.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUDS2.Name = "rdoUDS2"
        Me.rdoUDS2.Size = New System.Drawing.Size(17, 16)
        Me.rdoUDS2.TabIndex = 588
        Me.rdoUDS2.UseVisualStyleBackColor = True
        Me.rdoUDJ2.AutoSize = True
        Me.rdoUDJ2.Checked = True
        Me.rdoUDJ2.Location = New System.Drawing.Point(94, 4)
        Me.rdoUDJ2.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUDJ2.Name = "rdoUDJ2"
        Me.rdoUDJ2.Size = New System.Drawing.Size(17, 16)
        Me.rdoUDJ2.TabIndex = 587
        Me.rdoUDJ2.TabStop = True
        Me.rdoUDJ2.UseVisualStyleBackColor = True
        Me.rdoUDC2.AutoSize = True
        Me.rdoUDC2.Location = New System.Drawing.Point(19, 4)
        Me.rdoUDC2.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoUDC2.Name = "rdoUDC2"
        Me.rdoUDC2.Size = New System.Drawing.Size(17, 16)
        Me.rdoUDC2.TabIndex = 0
        Me.rdoUDC2.UseVisualStyleBackColor = True
        Me.txtUserDefinedD7.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserDefinedD7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserDefinedD7.Location = New System.Drawing.Point(159, 469)
        Me.txtUserDefinedD7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUserDefinedD7.MaxLength = 20
        Me.txtUserDefinedD7.Name = "txtUserDefinedD7"
        Me.txtUserDefinedD7.Size = New System.Drawing.Size(212, 26)
        Me.txtUserDefinedD7.TabIndex = 6
        Me.lblUserDefinedD1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD1.Location = New System.Drawing.Point(21, 272)
        Me.lblUserDefinedD1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD1.Name = "lblUserDefinedD1"
        Me.lblUserDefinedD1.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD1.TabIndex = 1641
        Me.lblUserDefinedD1.Text = "User Defined #1:"
        Me.lblUserDefinedD1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserDefinedD10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD10.Location = New System.Drawing.Point(21, 576)
        Me.lblUserDefinedD10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD10.Name = "lblUserDefinedD10"
        Me.lblUserDefinedD10.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD10.TabIndex = 1647
        Me.lblUserDefinedD10.Text = "User Defined #10:"
        Me.lblUserDefinedD10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserDefinedD9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD9.Location = New System.Drawing.Point(21, 542)
        Me.lblUserDefinedD9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD9.Name = "lblUserDefinedD9"
        Me.lblUserDefinedD9.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD9.TabIndex = 1648
        Me.lblUserDefinedD9.Text = "User Defined #9:"
        Me.lblUserDefinedD9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserDefinedD8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD8.Location = New System.Drawing.Point(21, 509)
        Me.lblUserDefinedD8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD8.Name = "lblUserDefinedD8"
        Me.lblUserDefinedD8.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD8.TabIndex = 1649
        Me.lblUserDefinedD8.Text = "User Defined #8:"
        Me.lblUserDefinedD8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserDefinedD7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD7.Location = New System.Drawing.Point(21, 475)
        Me.lblUserDefinedD7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD7.Name = "lblUserDefinedD7"
        Me.lblUserDefinedD7.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD7.TabIndex = 1650
        Me.lblUserDefinedD7.Text = "User Defined #7:"
        Me.lblUserDefinedD7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserDefinedD6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD6.Location = New System.Drawing.Point(21, 441)
        Me.lblUserDefinedD6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD6.Name = "lblUserDefinedD6"
        Me.lblUserDefinedD6.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD6.TabIndex = 1651
        Me.lblUserDefinedD6.Text = "User Defined #6:"
        Me.lblUserDefinedD6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserDefinedD5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD5.Location = New System.Drawing.Point(21, 408)
        Me.lblUserDefinedD5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD5.Name = "lblUserDefinedD5"
        Me.lblUserDefinedD5.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD5.TabIndex = 1652
        Me.lblUserDefinedD5.Text = "User Defined #5:"
        Me.lblUserDefinedD5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserDefinedD4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD4.Location = New System.Drawing.Point(21, 374)
        Me.lblUserDefinedD4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD4.Name = "lblUserDefinedD4"
        Me.lblUserDefinedD4.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD4.TabIndex = 1653
        Me.lblUserDefinedD4.Text = "User Defined #4:"
        Me.lblUserDefinedD4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserDefinedD3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD3.Location = New System.Drawing.Point(21, 340)
        Me.lblUserDefinedD3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD3.Name = "lblUserDefinedD3"
        Me.lblUserDefinedD3.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD3.TabIndex = 1654
        Me.lblUserDefinedD3.Text = "User Defined #3:"
        Me.lblUserDefinedD3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUserDefinedD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserDefinedD2.Location = New System.Drawing.Point(21, 306)
        Me.lblUserDefinedD2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUserDefinedD2.Name = "lblUserDefinedD2"
        Me.lblUserDefinedD2.Size = New System.Drawing.Size(134, 16)
        Me.lblUserDefinedD2.TabIndex = 1655
        Me.lblUserDefinedD2.Text = "User Defined #2:"
        Me.lblUserDefinedD2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabStatus.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabStatus.Controls.Add(Me.pnlStatus1)
        Me.TabStatus.Controls.Add(Me.Label130)
        Me.TabStatus.Location = New System.Drawing.Point(4, 125)
        Me.TabStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.TabStatus.Name = "TabStatus"
        Me.TabStatus.Size = New System.Drawing.Size(1224, 640)
        Me.TabStatus.TabIndex = 19
        Me.TabStatus.Text = "  Status / Results  "
        Me.TabStatus.UseVisualStyleBackColor = True
        Me.pnlStatus1.BackColor = System.Drawing.Color.Transparent
        Me.pnlStatus1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlStatus1.Controls.Add(Me.txtStatusName2)
        Me.pnlStatus1.Controls.Add(Me.txtStatusName1)
        Me.pnlStatus1.Controls.Add(Me.cmdStatusDelete2)
        Me.pnlStatus1.Controls.Add(Me.cmdStatusDelete1)
        Me.pnlStatus1.Controls.Add(Me.cmdStatusNew2)
        Me.pnlStatus1.Controls.Add(Me.cmdStatusSave2)
        Me.pnlStatus1.Controls.Add(Me.cmdStatusNew1)
        Me.pnlStatus1.Controls.Add(Me.cmdStatusSave1)
        Me.pnlStatus1.Controls.Add(Me.Label143)
        Me.pnlStatus1.Controls.Add(Me.Label141)
        Me.pnlStatus1.Controls.Add(Me.Label139)
        Me.pnlStatus1.Controls.Add(Me.lstStatus2)
        Me.pnlStatus1.Controls.Add(Me.lstStatus1)
        Me.pnlStatus1.Location = New System.Drawing.Point(1, 1)
        Me.pnlStatus1.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlStatus1.Name = "pnlStatus1"
        Me.pnlStatus1.Size = New System.Drawing.Size(1212, 626)
        Me.pnlStatus1.TabIndex = 1
        Me.txtStatusName2.AcceptsReturn = True
        Me.txtStatusName2.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatusName2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatusName2.Enabled = False
        Me.txtStatusName2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatusName2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatusName2.Location = New System.Drawing.Point(710, 174)
        Me.txtStatusName2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatusName2.MaxLength = 50
        Me.txtStatusName2.Name = "txtStatusName2"
        Me.txtStatusName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatusName2.Size = New System.Drawing.Size(408, 26)
        Me.txtStatusName2.TabIndex = 675
        Me.txtStatusName2.TabStop = False
        Me.txtStatusName1.AcceptsReturn = True
        Me.txtStatusName1.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatusName1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatusName1.Enabled = False
        Me.txtStatusName1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatusName1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatusName1.Location = New System.Drawing.Point(100, 174)
        Me.txtStatusName1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatusName1.MaxLength = 50
        Me.txtStatusName1.Name = "txtStatusName1"
        Me.txtStatusName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatusName1.Size = New System.Drawing.Size(408, 26)
        Me.txtStatusName1.TabIndex = 674
        Me.txtStatusName1.TabStop = False
        Me.cmdStatusDelete2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusDelete2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusDelete2.Enabled = False
        Me.cmdStatusDelete2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusDelete2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusDelete2.Location = New System.Drawing.Point(862, 221)
        Me.cmdStatusDelete2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusDelete2.Name = "cmdStatusDelete2"
        Me.cmdStatusDelete2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusDelete2.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusDelete2.TabIndex = 673
        Me.cmdStatusDelete2.TabStop = False
        Me.cmdStatusDelete2.Text = "Delete"
        Me.cmdStatusDelete2.UseVisualStyleBackColor = True
        Me.cmdStatusDelete1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusDelete1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusDelete1.Enabled = False
        Me.cmdStatusDelete1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusDelete1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusDelete1.Location = New System.Drawing.Point(252, 221)
        Me.cmdStatusDelete1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusDelete1.Name = "cmdStatusDelete1"
        Me.cmdStatusDelete1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusDelete1.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusDelete1.TabIndex = 672
        Me.cmdStatusDelete1.TabStop = False
        Me.cmdStatusDelete1.Text = "Delete"
        Me.cmdStatusDelete1.UseVisualStyleBackColor = True
        Me.cmdStatusNew2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusNew2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusNew2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusNew2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusNew2.Location = New System.Drawing.Point(710, 221)
        Me.cmdStatusNew2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusNew2.Name = "cmdStatusNew2"
        Me.cmdStatusNew2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusNew2.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusNew2.TabIndex = 671
        Me.cmdStatusNew2.TabStop = False
        Me.cmdStatusNew2.Text = "New"
        Me.cmdStatusNew2.UseVisualStyleBackColor = True
        Me.cmdStatusSave2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusSave2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusSave2.Enabled = False
        Me.cmdStatusSave2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusSave2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusSave2.Location = New System.Drawing.Point(1015, 221)
        Me.cmdStatusSave2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusSave2.Name = "cmdStatusSave2"
        Me.cmdStatusSave2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusSave2.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusSave2.TabIndex = 670
        Me.cmdStatusSave2.TabStop = False
        Me.cmdStatusSave2.Text = "Save"
        Me.cmdStatusSave2.UseVisualStyleBackColor = True
        Me.cmdStatusNew1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusNew1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusNew1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusNew1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusNew1.Location = New System.Drawing.Point(100, 221)
        Me.cmdStatusNew1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusNew1.Name = "cmdStatusNew1"
        Me.cmdStatusNew1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusNew1.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusNew1.TabIndex = 669
        Me.cmdStatusNew1.TabStop = False
        Me.cmdStatusNew1.Text = "New"
        Me.cmdStatusNew1.UseVisualStyleBackColor = True
        Me.cmdStatusSave1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusSave1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusSave1.Enabled = False
        Me.cmdStatusSave1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatusSave1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatusSave1.Location = New System.Drawing.Point(405, 221)
        Me.cmdStatusSave1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStatusSave1.Name = "cmdStatusSave1"
        Me.cmdStatusSave1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatusSave1.Size = New System.Drawing.Size(104, 39)
        Me.cmdStatusSave1.TabIndex = 668
        Me.cmdStatusSave1.TabStop = False
        Me.cmdStatusSave1.Text = "Save"
        Me.cmdStatusSave1.UseVisualStyleBackColor = True
        Me.Label143.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label143.Location = New System.Drawing.Point(610, 36)
        Me.Label143.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(4, 569)
        Me.Label143.TabIndex = 667
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label141.Location = New System.Drawing.Point(635, 18)
        Me.Label141.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(566, 139)
        Me.Label141.TabIndex = 666
        Me.Label141.Text = "Below is a list of ‘Last Phone Results’ that appear on the Account Screen (Debtor" & _
    " 1 and Debtor 2 tabs) and the Debtor Screen. These can be selected and used to ‘" & _
    "filter’ your phone campaigns."
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label139.Location = New System.Drawing.Point(21, 18)
        Me.Label139.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(566, 139)
        Me.Label139.TabIndex = 665
        Me.Label139.Text = "Below is a list of ‘Other Account Statuses’ that appear on the Account Screen (De" & _
    "bt/Exam/Print tab). These can be selected and used to ‘filter’ your Daily-to-Do " & _
    "list and the Quick Collection Menu."
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lstStatus2.BackColor = System.Drawing.SystemColors.Window
        Me.lstStatus2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstStatus2.ItemHeight = 20
        Me.lstStatus2.Location = New System.Drawing.Point(710, 275)
        Me.lstStatus2.Margin = New System.Windows.Forms.Padding(4)
        Me.lstStatus2.Name = "lstStatus2"
        Me.lstStatus2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus2.Size = New System.Drawing.Size(408, 324)
        Me.lstStatus2.Sorted = True
        Me.lstStatus2.TabIndex = 664
        Me.lstStatus2.TabStop = False
        Me.lstStatus1.BackColor = System.Drawing.SystemColors.Window
        Me.lstStatus1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstStatus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstStatus1.ItemHeight = 20
        Me.lstStatus1.Location = New System.Drawing.Point(100, 275)
        Me.lstStatus1.Margin = New System.Windows.Forms.Padding(4)
        Me.lstStatus1.Name = "lstStatus1"
        Me.lstStatus1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus1.Size = New System.Drawing.Size(408, 324)
        Me.lstStatus1.Sorted = True
        Me.lstStatus1.TabIndex = 663
        Me.lstStatus1.TabStop = False
        Me.Label130.BackColor = System.Drawing.Color.Transparent
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.Red
        Me.Label130.Location = New System.Drawing.Point(2, 308)
        Me.Label130.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(1218, 38)
        Me.Label130.TabIndex = 1680
        Me.Label130.Text = "You Need an Internet Connection to Use This Feature!"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TabJudgmentType_CollectionAccountType.BackColor = System.Drawing.Color.Transparent
        Me.TabJudgmentType_CollectionAccountType.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabJudgmentType_CollectionAccountType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabJudgmentType_CollectionAccountType.Controls.Add(Me.Panel38)
        Me.TabJudgmentType_CollectionAccountType.Controls.Add(Me.Label232)
        Me.TabJudgmentType_CollectionAccountType.Location = New System.Drawing.Point(4, 125)
        Me.TabJudgmentType_CollectionAccountType.Margin = New System.Windows.Forms.Padding(4)
        Me.TabJudgmentType_CollectionAccountType.Name = "TabJudgmentType_CollectionAccountType"
        Me.TabJudgmentType_CollectionAccountType.Size = New System.Drawing.Size(1224, 640)
        Me.TabJudgmentType_CollectionAccountType.TabIndex = 22
        Me.TabJudgmentType_CollectionAccountType.Text = "  Judgment & Collection Account Types  "
        Me.TabJudgmentType_CollectionAccountType.UseVisualStyleBackColor = True
        Me.Panel38.BackColor = System.Drawing.Color.Transparent
        Me.Panel38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel38.Controls.Add(Me.txtStatusName4)
        Me.Panel38.Controls.Add(Me.txtStatusName3)
        Me.Panel38.Controls.Add(Me.cmdStatusDelete4)
        Me.Panel38.Controls.Add(Me.cmdStatusDelete3)
        Me.Panel38.Controls.Add(Me.cmdStatusNew4)
        Me.Panel38.Controls.Add(Me.cmdStatusSave4)
        Me.Panel38.Controls.Add(Me.cmdStatusNew3)
        Me.Panel38.Controls.Add(Me.cmdStatusSave3)
        Me.Panel38.Controls.Add(Me.Label152)
        Me.Panel38.Controls.Add(Me.Label153)
        Me.Panel38.Controls.Add(Me.Label207)
        Me.Panel38.Controls.Add(Me.lstStatus4)
        Me.Panel38.Controls.Add(Me.lstStatus3)
        Me.Panel38.Location = New System.Drawing.Point(1, 1)
        Me.Panel38.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(1212, 624)
        Me.Panel38.TabIndex = 2
        Me.txtStatusName4.AcceptsReturn = True
        Me.txtStatusName4.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatusName4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatusName4.Enabled = False
        Me.txtStatusName4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatusName4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatusName4.Location = New System.Drawing.Point(710, 174)
        Me.txtStatusName4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatusName4.MaxLength = 50
        Me.txtStatusName4.Name = "txtStatusName4"
        Me.txtStatusName4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatusName4.Size = New System.Drawing.Size(408, 26)
        Me.txtStatusName4.TabIndex = 675
        Me.txtStatusName4.TabStop = False
        Me.txtStatusName3.AcceptsReturn = True
        Me.txtStatusName3.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatusName3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatusName3.Enabled = False
        Me.txtStatusName3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatusName3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatusName3.Location = New System.Drawing.Point(100, 174)
        Me.txtStatusName3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatusName3.MaxLength = 50
        Me.txtStatusName3.Name = "txtStatusName3"
        Me.txtStatusName3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatusName3.Size = New System.Drawing.Size(408, 26)
        Me.txtStatusName3.TabIndex = 674
        Me.txtStatusName3.TabStop = False
        Me.cmdStatusDelete4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatusDelete4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatusDelete4.Enabled = False
    End Sub
End Class
