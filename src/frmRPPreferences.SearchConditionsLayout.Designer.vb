Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management

Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

#Region "Windows Code"
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Me.chkIsDeadEnd09.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd09.TabIndex = 646
        Me.chkIsDeadEnd09.TabStop = False
        Me.chkIsDeadEnd09.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd12
        '
        Me.chkIsDeadEnd12.AutoSize = True
        Me.chkIsDeadEnd12.Location = New System.Drawing.Point(1144, 464)
        Me.chkIsDeadEnd12.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd12.Name = "chkIsDeadEnd12"
        Me.chkIsDeadEnd12.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd12.TabIndex = 645
        Me.chkIsDeadEnd12.TabStop = False
        Me.chkIsDeadEnd12.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd07
        '
        Me.chkIsDeadEnd07.AutoSize = True
        Me.chkIsDeadEnd07.Location = New System.Drawing.Point(1144, 304)
        Me.chkIsDeadEnd07.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd07.Name = "chkIsDeadEnd07"
        Me.chkIsDeadEnd07.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd07.TabIndex = 644
        Me.chkIsDeadEnd07.TabStop = False
        Me.chkIsDeadEnd07.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd14
        '
        Me.chkIsDeadEnd14.AutoSize = True
        Me.chkIsDeadEnd14.Location = New System.Drawing.Point(1144, 529)
        Me.chkIsDeadEnd14.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd14.Name = "chkIsDeadEnd14"
        Me.chkIsDeadEnd14.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd14.TabIndex = 643
        Me.chkIsDeadEnd14.TabStop = False
        Me.chkIsDeadEnd14.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd08
        '
        Me.chkIsDeadEnd08.AutoSize = True
        Me.chkIsDeadEnd08.Location = New System.Drawing.Point(1144, 335)
        Me.chkIsDeadEnd08.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd08.Name = "chkIsDeadEnd08"
        Me.chkIsDeadEnd08.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd08.TabIndex = 642
        Me.chkIsDeadEnd08.TabStop = False
        Me.chkIsDeadEnd08.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd15
        '
        Me.chkIsDeadEnd15.AutoSize = True
        Me.chkIsDeadEnd15.Location = New System.Drawing.Point(1144, 560)
        Me.chkIsDeadEnd15.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd15.Name = "chkIsDeadEnd15"
        Me.chkIsDeadEnd15.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd15.TabIndex = 641
        Me.chkIsDeadEnd15.TabStop = False
        Me.chkIsDeadEnd15.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd05
        '
        Me.chkIsDeadEnd05.AutoSize = True
        Me.chkIsDeadEnd05.Location = New System.Drawing.Point(1144, 239)
        Me.chkIsDeadEnd05.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd05.Name = "chkIsDeadEnd05"
        Me.chkIsDeadEnd05.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd05.TabIndex = 640
        Me.chkIsDeadEnd05.TabStop = False
        Me.chkIsDeadEnd05.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd06
        '
        Me.chkIsDeadEnd06.AutoSize = True
        Me.chkIsDeadEnd06.Location = New System.Drawing.Point(1144, 271)
        Me.chkIsDeadEnd06.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd06.Name = "chkIsDeadEnd06"
        Me.chkIsDeadEnd06.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd06.TabIndex = 639
        Me.chkIsDeadEnd06.TabStop = False
        Me.chkIsDeadEnd06.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd04
        '
        Me.chkIsDeadEnd04.AutoSize = True
        Me.chkIsDeadEnd04.Location = New System.Drawing.Point(1144, 206)
        Me.chkIsDeadEnd04.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd04.Name = "chkIsDeadEnd04"
        Me.chkIsDeadEnd04.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd04.TabIndex = 638
        Me.chkIsDeadEnd04.TabStop = False
        Me.chkIsDeadEnd04.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd03
        '
        Me.chkIsDeadEnd03.AutoSize = True
        Me.chkIsDeadEnd03.Location = New System.Drawing.Point(1144, 175)
        Me.chkIsDeadEnd03.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd03.Name = "chkIsDeadEnd03"
        Me.chkIsDeadEnd03.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd03.TabIndex = 637
        Me.chkIsDeadEnd03.TabStop = False
        Me.chkIsDeadEnd03.UseVisualStyleBackColor = True
        '
        'chkOnWelfare11
        '
        Me.chkOnWelfare11.AutoSize = True
        Me.chkOnWelfare11.Location = New System.Drawing.Point(1040, 431)
        Me.chkOnWelfare11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare11.Name = "chkOnWelfare11"
        Me.chkOnWelfare11.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare11.TabIndex = 636
        Me.chkOnWelfare11.TabStop = False
        Me.chkOnWelfare11.UseVisualStyleBackColor = True
        '
        'chkOnWelfare13
        '
        Me.chkOnWelfare13.AutoSize = True
        Me.chkOnWelfare13.Location = New System.Drawing.Point(1040, 496)
        Me.chkOnWelfare13.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare13.Name = "chkOnWelfare13"
        Me.chkOnWelfare13.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare13.TabIndex = 635
        Me.chkOnWelfare13.TabStop = False
        Me.chkOnWelfare13.UseVisualStyleBackColor = True
        '
        'chkOnWelfare10
        '
        Me.chkOnWelfare10.AutoSize = True
        Me.chkOnWelfare10.Location = New System.Drawing.Point(1040, 400)
        Me.chkOnWelfare10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare10.Name = "chkOnWelfare10"
        Me.chkOnWelfare10.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare10.TabIndex = 634
        Me.chkOnWelfare10.TabStop = False
        Me.chkOnWelfare10.UseVisualStyleBackColor = True
        '
        'chkOnWelfare09
        '
        Me.chkOnWelfare09.AutoSize = True
        Me.chkOnWelfare09.Location = New System.Drawing.Point(1040, 368)
        Me.chkOnWelfare09.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare09.Name = "chkOnWelfare09"
        Me.chkOnWelfare09.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare09.TabIndex = 633
        Me.chkOnWelfare09.TabStop = False
        Me.chkOnWelfare09.UseVisualStyleBackColor = True
        '
        'chkOnWelfare12
        '
        Me.chkOnWelfare12.AutoSize = True
        Me.chkOnWelfare12.Location = New System.Drawing.Point(1040, 464)
        Me.chkOnWelfare12.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare12.Name = "chkOnWelfare12"
        Me.chkOnWelfare12.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare12.TabIndex = 632
        Me.chkOnWelfare12.TabStop = False
        Me.chkOnWelfare12.UseVisualStyleBackColor = True
        '
        'chkOnWelfare07
        '
        Me.chkOnWelfare07.AutoSize = True
        Me.chkOnWelfare07.Location = New System.Drawing.Point(1040, 304)
        Me.chkOnWelfare07.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare07.Name = "chkOnWelfare07"
        Me.chkOnWelfare07.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare07.TabIndex = 631
        Me.chkOnWelfare07.TabStop = False
        Me.chkOnWelfare07.UseVisualStyleBackColor = True
        '
        'chkOnWelfare14
        '
        Me.chkOnWelfare14.AutoSize = True
        Me.chkOnWelfare14.Location = New System.Drawing.Point(1040, 529)
        Me.chkOnWelfare14.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare14.Name = "chkOnWelfare14"
        Me.chkOnWelfare14.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare14.TabIndex = 630
        Me.chkOnWelfare14.TabStop = False
        Me.chkOnWelfare14.UseVisualStyleBackColor = True
        '
        'chkOnWelfare08
        '
        Me.chkOnWelfare08.AutoSize = True
        Me.chkOnWelfare08.Location = New System.Drawing.Point(1040, 335)
        Me.chkOnWelfare08.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare08.Name = "chkOnWelfare08"
        Me.chkOnWelfare08.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare08.TabIndex = 629
        Me.chkOnWelfare08.TabStop = False
        Me.chkOnWelfare08.UseVisualStyleBackColor = True
        '
        'chkOnWelfare15
        '
        Me.chkOnWelfare15.AutoSize = True
        Me.chkOnWelfare15.Location = New System.Drawing.Point(1040, 560)
        Me.chkOnWelfare15.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare15.Name = "chkOnWelfare15"
        Me.chkOnWelfare15.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare15.TabIndex = 628
        Me.chkOnWelfare15.TabStop = False
        Me.chkOnWelfare15.UseVisualStyleBackColor = True
        '
        'chkOnWelfare05
        '
        Me.chkOnWelfare05.AutoSize = True
        Me.chkOnWelfare05.Location = New System.Drawing.Point(1040, 239)
        Me.chkOnWelfare05.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare05.Name = "chkOnWelfare05"
        Me.chkOnWelfare05.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare05.TabIndex = 627
        Me.chkOnWelfare05.TabStop = False
        Me.chkOnWelfare05.UseVisualStyleBackColor = True
        '
        'chkOnWelfare06
        '
        Me.chkOnWelfare06.AutoSize = True
        Me.chkOnWelfare06.Location = New System.Drawing.Point(1040, 271)
        Me.chkOnWelfare06.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare06.Name = "chkOnWelfare06"
        Me.chkOnWelfare06.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare06.TabIndex = 626
        Me.chkOnWelfare06.TabStop = False
        Me.chkOnWelfare06.UseVisualStyleBackColor = True
        '
        'chkOnWelfare04
        '
        Me.chkOnWelfare04.AutoSize = True
        Me.chkOnWelfare04.Location = New System.Drawing.Point(1040, 206)
        Me.chkOnWelfare04.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare04.Name = "chkOnWelfare04"
        Me.chkOnWelfare04.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare04.TabIndex = 625
        Me.chkOnWelfare04.TabStop = False
        Me.chkOnWelfare04.UseVisualStyleBackColor = True
        '
        'chkOnWelfare03
        '
        Me.chkOnWelfare03.AutoSize = True
        Me.chkOnWelfare03.Location = New System.Drawing.Point(1040, 175)
        Me.chkOnWelfare03.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare03.Name = "chkOnWelfare03"
        Me.chkOnWelfare03.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare03.TabIndex = 624
        Me.chkOnWelfare03.TabStop = False
        Me.chkOnWelfare03.UseVisualStyleBackColor = True
        '
        'chkIsDeadEnd02
        '
        Me.chkIsDeadEnd02.AutoSize = True
        Me.chkIsDeadEnd02.Location = New System.Drawing.Point(1144, 142)
        Me.chkIsDeadEnd02.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIsDeadEnd02.Name = "chkIsDeadEnd02"
        Me.chkIsDeadEnd02.Size = New System.Drawing.Size(18, 17)
        Me.chkIsDeadEnd02.TabIndex = 623
        Me.chkIsDeadEnd02.TabStop = False
        Me.chkIsDeadEnd02.UseVisualStyleBackColor = True
        '
        'chkOnWelfare02
        '
        Me.chkOnWelfare02.AutoSize = True
        Me.chkOnWelfare02.Location = New System.Drawing.Point(1040, 142)
        Me.chkOnWelfare02.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOnWelfare02.Name = "chkOnWelfare02"
        Me.chkOnWelfare02.Size = New System.Drawing.Size(18, 17)
        Me.chkOnWelfare02.TabIndex = 622
        Me.chkOnWelfare02.TabStop = False
        Me.chkOnWelfare02.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label64.Location = New System.Drawing.Point(1099, 20)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(1, 575)
        Me.Label64.TabIndex = 621
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label63.Location = New System.Drawing.Point(998, 20)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(1, 575)
        Me.Label63.TabIndex = 620
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(1108, 28)
        Me.Label62.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(88, 74)
        Me.Label62.TabIndex = 619
        Me.Label62.Text = "Do NOT Do Search If Debtor is a Dead End"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(1006, 28)
        Me.Label61.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(85, 74)
        Me.Label61.TabIndex = 618
        Me.Label61.Text = "Do NOT Do Search If Debtor is on Welfare"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkActiveExecution11
        '
        Me.chkActiveExecution11.AutoSize = True
        Me.chkActiveExecution11.Location = New System.Drawing.Point(922, 431)
        Me.chkActiveExecution11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution11.Name = "chkActiveExecution11"
        Me.chkActiveExecution11.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution11.TabIndex = 617
        Me.chkActiveExecution11.TabStop = False
        Me.chkActiveExecution11.UseVisualStyleBackColor = True
        '
        'chkActiveExecution13
        '
        Me.chkActiveExecution13.AutoSize = True
        Me.chkActiveExecution13.Location = New System.Drawing.Point(922, 496)
        Me.chkActiveExecution13.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution13.Name = "chkActiveExecution13"
        Me.chkActiveExecution13.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution13.TabIndex = 616
        Me.chkActiveExecution13.TabStop = False
        Me.chkActiveExecution13.UseVisualStyleBackColor = True
        '
        'chkActiveExecution10
        '
        Me.chkActiveExecution10.AutoSize = True
        Me.chkActiveExecution10.Location = New System.Drawing.Point(922, 400)
        Me.chkActiveExecution10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution10.Name = "chkActiveExecution10"
        Me.chkActiveExecution10.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution10.TabIndex = 615
        Me.chkActiveExecution10.TabStop = False
        Me.chkActiveExecution10.UseVisualStyleBackColor = True
        '
        'chkActiveExecution09
        '
        Me.chkActiveExecution09.AutoSize = True
        Me.chkActiveExecution09.Location = New System.Drawing.Point(922, 368)
        Me.chkActiveExecution09.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution09.Name = "chkActiveExecution09"
        Me.chkActiveExecution09.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution09.TabIndex = 614
        Me.chkActiveExecution09.TabStop = False
        Me.chkActiveExecution09.UseVisualStyleBackColor = True
        '
        'chkActiveExecution12
        '
        Me.chkActiveExecution12.AutoSize = True
        Me.chkActiveExecution12.Location = New System.Drawing.Point(922, 464)
        Me.chkActiveExecution12.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution12.Name = "chkActiveExecution12"
        Me.chkActiveExecution12.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution12.TabIndex = 613
        Me.chkActiveExecution12.TabStop = False
        Me.chkActiveExecution12.UseVisualStyleBackColor = True
        '
        'chkActiveExecution07
        '
        Me.chkActiveExecution07.AutoSize = True
        Me.chkActiveExecution07.Location = New System.Drawing.Point(922, 304)
        Me.chkActiveExecution07.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution07.Name = "chkActiveExecution07"
        Me.chkActiveExecution07.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution07.TabIndex = 612
        Me.chkActiveExecution07.TabStop = False
        Me.chkActiveExecution07.UseVisualStyleBackColor = True
        '
        'chkActiveExecution14
        '
        Me.chkActiveExecution14.AutoSize = True
        Me.chkActiveExecution14.Location = New System.Drawing.Point(922, 529)
        Me.chkActiveExecution14.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution14.Name = "chkActiveExecution14"
        Me.chkActiveExecution14.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution14.TabIndex = 611
        Me.chkActiveExecution14.TabStop = False
        Me.chkActiveExecution14.UseVisualStyleBackColor = True
        '
        'chkActiveExecution08
        '
        Me.chkActiveExecution08.AutoSize = True
        Me.chkActiveExecution08.Location = New System.Drawing.Point(922, 335)
        Me.chkActiveExecution08.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution08.Name = "chkActiveExecution08"
        Me.chkActiveExecution08.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution08.TabIndex = 610
        Me.chkActiveExecution08.TabStop = False
        Me.chkActiveExecution08.UseVisualStyleBackColor = True
        '
        'chkActiveExecution15
        '
        Me.chkActiveExecution15.AutoSize = True
        Me.chkActiveExecution15.Location = New System.Drawing.Point(922, 560)
        Me.chkActiveExecution15.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution15.Name = "chkActiveExecution15"
        Me.chkActiveExecution15.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution15.TabIndex = 609
        Me.chkActiveExecution15.TabStop = False
        Me.chkActiveExecution15.UseVisualStyleBackColor = True
        '
        'chkActiveExecution05
        '
        Me.chkActiveExecution05.AutoSize = True
        Me.chkActiveExecution05.Location = New System.Drawing.Point(922, 239)
        Me.chkActiveExecution05.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution05.Name = "chkActiveExecution05"
        Me.chkActiveExecution05.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution05.TabIndex = 608
        Me.chkActiveExecution05.TabStop = False
        Me.chkActiveExecution05.UseVisualStyleBackColor = True
        '
        'chkActiveExecution06
        '
        Me.chkActiveExecution06.AutoSize = True
        Me.chkActiveExecution06.Location = New System.Drawing.Point(922, 271)
        Me.chkActiveExecution06.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution06.Name = "chkActiveExecution06"
        Me.chkActiveExecution06.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution06.TabIndex = 607
        Me.chkActiveExecution06.TabStop = False
        Me.chkActiveExecution06.UseVisualStyleBackColor = True
        '
        'chkActiveExecution04
        '
        Me.chkActiveExecution04.AutoSize = True
        Me.chkActiveExecution04.Location = New System.Drawing.Point(922, 206)
        Me.chkActiveExecution04.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution04.Name = "chkActiveExecution04"
        Me.chkActiveExecution04.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution04.TabIndex = 606
        Me.chkActiveExecution04.TabStop = False
        Me.chkActiveExecution04.UseVisualStyleBackColor = True
        '
        'chkActiveExecution03
        '
        Me.chkActiveExecution03.AutoSize = True
        Me.chkActiveExecution03.Location = New System.Drawing.Point(922, 175)
        Me.chkActiveExecution03.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution03.Name = "chkActiveExecution03"
        Me.chkActiveExecution03.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution03.TabIndex = 605
        Me.chkActiveExecution03.TabStop = False
        Me.chkActiveExecution03.UseVisualStyleBackColor = True
        '
        'chkActiveExecution02
        '
        Me.chkActiveExecution02.AutoSize = True
        Me.chkActiveExecution02.Location = New System.Drawing.Point(922, 142)
        Me.chkActiveExecution02.Margin = New System.Windows.Forms.Padding(4)
        Me.chkActiveExecution02.Name = "chkActiveExecution02"
        Me.chkActiveExecution02.Size = New System.Drawing.Size(18, 17)
        Me.chkActiveExecution02.TabIndex = 604
        Me.chkActiveExecution02.TabStop = False
        Me.chkActiveExecution02.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(1202, 20)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(4, 575)
        Me.Label9.TabIndex = 603
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(872, 28)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(118, 74)
        Me.Label10.TabIndex = 602
        Me.Label10.Text = "Do NOT Do Search If There Is An Active Execution"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(864, 20)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1, 575)
        Me.Label11.TabIndex = 601
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(746, 28)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(110, 74)
        Me.Label12.TabIndex = 600
        Me.Label12.Text = "Do NOT Do Search If Payments Are Being Made"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(648, 28)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(84, 74)
        Me.Label13.TabIndex = 599
        Me.Label13.Text = "Do NOT Do Search If Address Is Known"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkPaymentsMade11
        '
        Me.chkPaymentsMade11.AutoSize = True
        Me.chkPaymentsMade11.Location = New System.Drawing.Point(792, 431)
        Me.chkPaymentsMade11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade11.Name = "chkPaymentsMade11"
        Me.chkPaymentsMade11.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade11.TabIndex = 598
        Me.chkPaymentsMade11.TabStop = False
        Me.chkPaymentsMade11.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade13
        '
        Me.chkPaymentsMade13.AutoSize = True
        Me.chkPaymentsMade13.Location = New System.Drawing.Point(792, 496)
        Me.chkPaymentsMade13.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade13.Name = "chkPaymentsMade13"
        Me.chkPaymentsMade13.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade13.TabIndex = 597
        Me.chkPaymentsMade13.TabStop = False
        Me.chkPaymentsMade13.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade10
        '
        Me.chkPaymentsMade10.AutoSize = True
        Me.chkPaymentsMade10.Location = New System.Drawing.Point(792, 400)
        Me.chkPaymentsMade10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade10.Name = "chkPaymentsMade10"
        Me.chkPaymentsMade10.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade10.TabIndex = 596
        Me.chkPaymentsMade10.TabStop = False
        Me.chkPaymentsMade10.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade09
        '
        Me.chkPaymentsMade09.AutoSize = True
        Me.chkPaymentsMade09.Location = New System.Drawing.Point(792, 368)
        Me.chkPaymentsMade09.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade09.Name = "chkPaymentsMade09"
        Me.chkPaymentsMade09.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade09.TabIndex = 595
        Me.chkPaymentsMade09.TabStop = False
        Me.chkPaymentsMade09.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade12
        '
        Me.chkPaymentsMade12.AutoSize = True
        Me.chkPaymentsMade12.Location = New System.Drawing.Point(792, 464)
        Me.chkPaymentsMade12.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade12.Name = "chkPaymentsMade12"
        Me.chkPaymentsMade12.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade12.TabIndex = 594
        Me.chkPaymentsMade12.TabStop = False
        Me.chkPaymentsMade12.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade07
        '
        Me.chkPaymentsMade07.AutoSize = True
        Me.chkPaymentsMade07.Location = New System.Drawing.Point(792, 304)
        Me.chkPaymentsMade07.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade07.Name = "chkPaymentsMade07"
        Me.chkPaymentsMade07.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade07.TabIndex = 593
        Me.chkPaymentsMade07.TabStop = False
        Me.chkPaymentsMade07.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade14
        '
        Me.chkPaymentsMade14.AutoSize = True
        Me.chkPaymentsMade14.Location = New System.Drawing.Point(792, 529)
        Me.chkPaymentsMade14.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade14.Name = "chkPaymentsMade14"
        Me.chkPaymentsMade14.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade14.TabIndex = 592
        Me.chkPaymentsMade14.TabStop = False
        Me.chkPaymentsMade14.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade08
        '
        Me.chkPaymentsMade08.AutoSize = True
        Me.chkPaymentsMade08.Location = New System.Drawing.Point(792, 335)
        Me.chkPaymentsMade08.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade08.Name = "chkPaymentsMade08"
        Me.chkPaymentsMade08.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade08.TabIndex = 591
        Me.chkPaymentsMade08.TabStop = False
        Me.chkPaymentsMade08.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade15
        '
        Me.chkPaymentsMade15.AutoSize = True
        Me.chkPaymentsMade15.Location = New System.Drawing.Point(792, 560)
        Me.chkPaymentsMade15.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade15.Name = "chkPaymentsMade15"
        Me.chkPaymentsMade15.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade15.TabIndex = 590
        Me.chkPaymentsMade15.TabStop = False
        Me.chkPaymentsMade15.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade05
        '
        Me.chkPaymentsMade05.AutoSize = True
        Me.chkPaymentsMade05.Location = New System.Drawing.Point(792, 239)
        Me.chkPaymentsMade05.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade05.Name = "chkPaymentsMade05"
        Me.chkPaymentsMade05.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade05.TabIndex = 589
        Me.chkPaymentsMade05.TabStop = False
        Me.chkPaymentsMade05.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade06
        '
        Me.chkPaymentsMade06.AutoSize = True
        Me.chkPaymentsMade06.Location = New System.Drawing.Point(792, 271)
        Me.chkPaymentsMade06.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade06.Name = "chkPaymentsMade06"
        Me.chkPaymentsMade06.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade06.TabIndex = 588
        Me.chkPaymentsMade06.TabStop = False
        Me.chkPaymentsMade06.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade04
        '
        Me.chkPaymentsMade04.AutoSize = True
        Me.chkPaymentsMade04.Location = New System.Drawing.Point(792, 206)
        Me.chkPaymentsMade04.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade04.Name = "chkPaymentsMade04"
        Me.chkPaymentsMade04.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade04.TabIndex = 587
        Me.chkPaymentsMade04.TabStop = False
        Me.chkPaymentsMade04.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade03
        '
        Me.chkPaymentsMade03.AutoSize = True
        Me.chkPaymentsMade03.Location = New System.Drawing.Point(792, 175)
        Me.chkPaymentsMade03.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade03.Name = "chkPaymentsMade03"
        Me.chkPaymentsMade03.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade03.TabIndex = 586
        Me.chkPaymentsMade03.TabStop = False
        Me.chkPaymentsMade03.UseVisualStyleBackColor = True
        '
        'chkPaymentsMade02
        '
        Me.chkPaymentsMade02.AutoSize = True
        Me.chkPaymentsMade02.Location = New System.Drawing.Point(792, 142)
        Me.chkPaymentsMade02.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPaymentsMade02.Name = "chkPaymentsMade02"
        Me.chkPaymentsMade02.Size = New System.Drawing.Size(18, 17)
        Me.chkPaymentsMade02.TabIndex = 585
        Me.chkPaymentsMade02.TabStop = False
        Me.chkPaymentsMade02.UseVisualStyleBackColor = True
        '
        'chkAddressKnown11
        '
        Me.chkAddressKnown11.AutoSize = True
        Me.chkAddressKnown11.Location = New System.Drawing.Point(681, 431)
        Me.chkAddressKnown11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown11.Name = "chkAddressKnown11"
        Me.chkAddressKnown11.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown11.TabIndex = 584
        Me.chkAddressKnown11.TabStop = False
        Me.chkAddressKnown11.UseVisualStyleBackColor = True
        '
        'chkAddressKnown13
        '
        Me.chkAddressKnown13.AutoSize = True
        Me.chkAddressKnown13.Location = New System.Drawing.Point(681, 496)
        Me.chkAddressKnown13.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown13.Name = "chkAddressKnown13"
        Me.chkAddressKnown13.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown13.TabIndex = 583
        Me.chkAddressKnown13.TabStop = False
        Me.chkAddressKnown13.UseVisualStyleBackColor = True
        '
        'chkAddressKnown10
        '
        Me.chkAddressKnown10.AutoSize = True
        Me.chkAddressKnown10.Location = New System.Drawing.Point(681, 400)
        Me.chkAddressKnown10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown10.Name = "chkAddressKnown10"
        Me.chkAddressKnown10.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown10.TabIndex = 582
        Me.chkAddressKnown10.TabStop = False
        Me.chkAddressKnown10.UseVisualStyleBackColor = True
        '
        'chkAddressKnown09
        '
        Me.chkAddressKnown09.AutoSize = True
        Me.chkAddressKnown09.Location = New System.Drawing.Point(681, 368)
        Me.chkAddressKnown09.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown09.Name = "chkAddressKnown09"
        Me.chkAddressKnown09.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown09.TabIndex = 581
        Me.chkAddressKnown09.TabStop = False
        Me.chkAddressKnown09.UseVisualStyleBackColor = True
        '
        'chkAddressKnown12
        '
        Me.chkAddressKnown12.AutoSize = True
        Me.chkAddressKnown12.Location = New System.Drawing.Point(681, 464)
        Me.chkAddressKnown12.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown12.Name = "chkAddressKnown12"
        Me.chkAddressKnown12.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown12.TabIndex = 580
        Me.chkAddressKnown12.TabStop = False
        Me.chkAddressKnown12.UseVisualStyleBackColor = True
        '
        'chkAddressKnown07
        '
        Me.chkAddressKnown07.AutoSize = True
        Me.chkAddressKnown07.Location = New System.Drawing.Point(681, 304)
        Me.chkAddressKnown07.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown07.Name = "chkAddressKnown07"
        Me.chkAddressKnown07.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown07.TabIndex = 579
        Me.chkAddressKnown07.TabStop = False
        Me.chkAddressKnown07.UseVisualStyleBackColor = True
        '
        'chkAddressKnown14
        '
        Me.chkAddressKnown14.AutoSize = True
        Me.chkAddressKnown14.Location = New System.Drawing.Point(681, 529)
        Me.chkAddressKnown14.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown14.Name = "chkAddressKnown14"
        Me.chkAddressKnown14.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown14.TabIndex = 578
        Me.chkAddressKnown14.TabStop = False
        Me.chkAddressKnown14.UseVisualStyleBackColor = True
        '
        'chkAddressKnown08
        '
        Me.chkAddressKnown08.AutoSize = True
        Me.chkAddressKnown08.Location = New System.Drawing.Point(681, 335)
        Me.chkAddressKnown08.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown08.Name = "chkAddressKnown08"
        Me.chkAddressKnown08.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown08.TabIndex = 577
        Me.chkAddressKnown08.TabStop = False
        Me.chkAddressKnown08.UseVisualStyleBackColor = True
        '
        'chkAddressKnown15
        '
        Me.chkAddressKnown15.AutoSize = True
        Me.chkAddressKnown15.Location = New System.Drawing.Point(681, 560)
        Me.chkAddressKnown15.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown15.Name = "chkAddressKnown15"
        Me.chkAddressKnown15.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown15.TabIndex = 576
        Me.chkAddressKnown15.TabStop = False
        Me.chkAddressKnown15.UseVisualStyleBackColor = True
        '
        'chkAddressKnown05
        '
        Me.chkAddressKnown05.AutoSize = True
        Me.chkAddressKnown05.Location = New System.Drawing.Point(681, 239)
        Me.chkAddressKnown05.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown05.Name = "chkAddressKnown05"
        Me.chkAddressKnown05.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown05.TabIndex = 575
        Me.chkAddressKnown05.TabStop = False
        Me.chkAddressKnown05.UseVisualStyleBackColor = True
        '
        'chkAddressKnown06
        '
        Me.chkAddressKnown06.AutoSize = True
        Me.chkAddressKnown06.Location = New System.Drawing.Point(681, 271)
        Me.chkAddressKnown06.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown06.Name = "chkAddressKnown06"
        Me.chkAddressKnown06.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown06.TabIndex = 574
        Me.chkAddressKnown06.TabStop = False
        Me.chkAddressKnown06.UseVisualStyleBackColor = True
        '
        'chkAddressKnown04
        '
        Me.chkAddressKnown04.AutoSize = True
        Me.chkAddressKnown04.Location = New System.Drawing.Point(681, 206)
        Me.chkAddressKnown04.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown04.Name = "chkAddressKnown04"
        Me.chkAddressKnown04.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown04.TabIndex = 573
        Me.chkAddressKnown04.TabStop = False
        Me.chkAddressKnown04.UseVisualStyleBackColor = True
        '
        'chkAddressKnown03
        '
        Me.chkAddressKnown03.AutoSize = True
        Me.chkAddressKnown03.Location = New System.Drawing.Point(681, 175)
        Me.chkAddressKnown03.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown03.Name = "chkAddressKnown03"
        Me.chkAddressKnown03.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown03.TabIndex = 572
        Me.chkAddressKnown03.TabStop = False
        Me.chkAddressKnown03.UseVisualStyleBackColor = True
        '
        'chkAddressKnown02
        '
        Me.chkAddressKnown02.AutoSize = True
        Me.chkAddressKnown02.Location = New System.Drawing.Point(681, 142)
        Me.chkAddressKnown02.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAddressKnown02.Name = "chkAddressKnown02"
        Me.chkAddressKnown02.Size = New System.Drawing.Size(18, 17)
        Me.chkAddressKnown02.TabIndex = 571
        Me.chkAddressKnown02.TabStop = False
        Me.chkAddressKnown02.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(738, 20)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(1, 575)
        Me.Label17.TabIndex = 570
        '
        'chkCollection11
        '
        Me.chkCollection11.Location = New System.Drawing.Point(559, 431)
        Me.chkCollection11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection11.Name = "chkCollection11"
        Me.chkCollection11.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection11.TabIndex = 569
        Me.chkCollection11.TabStop = False
        Me.chkCollection11.UseVisualStyleBackColor = True
        '
        'chkCollection13
        '
        Me.chkCollection13.Location = New System.Drawing.Point(559, 496)
        Me.chkCollection13.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection13.Name = "chkCollection13"
        Me.chkCollection13.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection13.TabIndex = 568
        Me.chkCollection13.TabStop = False
        Me.chkCollection13.UseVisualStyleBackColor = True
        '
        'chkCollection10
        '
        Me.chkCollection10.Location = New System.Drawing.Point(559, 400)
        Me.chkCollection10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection10.Name = "chkCollection10"
        Me.chkCollection10.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection10.TabIndex = 567
        Me.chkCollection10.TabStop = False
        Me.chkCollection10.UseVisualStyleBackColor = True
        '
        'chkCollection09
        '
        Me.chkCollection09.Location = New System.Drawing.Point(559, 370)
        Me.chkCollection09.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection09.Name = "chkCollection09"
        Me.chkCollection09.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection09.TabIndex = 566
        Me.chkCollection09.TabStop = False
        Me.chkCollection09.UseVisualStyleBackColor = True
        '
        'chkJudgment08
        '
        Me.chkJudgment08.Location = New System.Drawing.Point(479, 335)
        Me.chkJudgment08.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment08.Name = "chkJudgment08"
        Me.chkJudgment08.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment08.TabIndex = 565
        Me.chkJudgment08.TabStop = False
        Me.chkJudgment08.UseVisualStyleBackColor = True
        '
        'chkJudgment11
        '
        Me.chkJudgment11.Location = New System.Drawing.Point(479, 431)
        Me.chkJudgment11.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment11.Name = "chkJudgment11"
        Me.chkJudgment11.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment11.TabIndex = 564
        Me.chkJudgment11.TabStop = False
        Me.chkJudgment11.UseVisualStyleBackColor = True
        '
        'chkJudgment12
        '
        Me.chkJudgment12.Location = New System.Drawing.Point(479, 464)
        Me.chkJudgment12.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment12.Name = "chkJudgment12"
        Me.chkJudgment12.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment12.TabIndex = 563
        Me.chkJudgment12.TabStop = False
        Me.chkJudgment12.UseVisualStyleBackColor = True
        '
        'chkCollection12
        '
        Me.chkCollection12.Location = New System.Drawing.Point(559, 464)
        Me.chkCollection12.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection12.Name = "chkCollection12"
        Me.chkCollection12.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection12.TabIndex = 562
        Me.chkCollection12.TabStop = False
        Me.chkCollection12.UseVisualStyleBackColor = True
        '
        'chkCollection07
        '
        Me.chkCollection07.Location = New System.Drawing.Point(559, 304)
        Me.chkCollection07.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection07.Name = "chkCollection07"
        Me.chkCollection07.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection07.TabIndex = 561
        Me.chkCollection07.TabStop = False
        Me.chkCollection07.UseVisualStyleBackColor = True
        '
        'chkJudgment13
        '
        Me.chkJudgment13.Location = New System.Drawing.Point(479, 496)
        Me.chkJudgment13.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment13.Name = "chkJudgment13"
        Me.chkJudgment13.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment13.TabIndex = 560
        Me.chkJudgment13.TabStop = False
        Me.chkJudgment13.UseVisualStyleBackColor = True
        '
        'chkJudgment10
        '
        Me.chkJudgment10.Location = New System.Drawing.Point(479, 400)
        Me.chkJudgment10.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment10.Name = "chkJudgment10"
        Me.chkJudgment10.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment10.TabIndex = 559
        Me.chkJudgment10.TabStop = False
        Me.chkJudgment10.UseVisualStyleBackColor = True
        '
        'chkJudgment09
        '
        Me.chkJudgment09.Location = New System.Drawing.Point(479, 368)
        Me.chkJudgment09.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment09.Name = "chkJudgment09"
        Me.chkJudgment09.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment09.TabIndex = 558
        Me.chkJudgment09.TabStop = False
        Me.chkJudgment09.UseVisualStyleBackColor = True
        '
        'chkJudgment14
        '
        Me.chkJudgment14.Location = New System.Drawing.Point(479, 529)
        Me.chkJudgment14.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment14.Name = "chkJudgment14"
        Me.chkJudgment14.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment14.TabIndex = 557
        Me.chkJudgment14.TabStop = False
        Me.chkJudgment14.UseVisualStyleBackColor = True
        '
        'chkCollection14
        '
        Me.chkCollection14.Location = New System.Drawing.Point(559, 529)
        Me.chkCollection14.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection14.Name = "chkCollection14"
        Me.chkCollection14.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection14.TabIndex = 556
        Me.chkCollection14.TabStop = False
        Me.chkCollection14.UseVisualStyleBackColor = True
        '
        'chkJudgment15
        '
        Me.chkJudgment15.Location = New System.Drawing.Point(479, 560)
        Me.chkJudgment15.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment15.Name = "chkJudgment15"
        Me.chkJudgment15.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment15.TabIndex = 555
        Me.chkJudgment15.TabStop = False
        Me.chkJudgment15.UseVisualStyleBackColor = True
        '
        'chkCollection08
        '
        Me.chkCollection08.Location = New System.Drawing.Point(559, 335)
        Me.chkCollection08.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection08.Name = "chkCollection08"
        Me.chkCollection08.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection08.TabIndex = 554
        Me.chkCollection08.TabStop = False
        Me.chkCollection08.UseVisualStyleBackColor = True
        '
        'chkJudgment05
        '
        Me.chkJudgment05.Location = New System.Drawing.Point(479, 239)
        Me.chkJudgment05.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment05.Name = "chkJudgment05"
        Me.chkJudgment05.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment05.TabIndex = 553
        Me.chkJudgment05.TabStop = False
        Me.chkJudgment05.UseVisualStyleBackColor = True
        '
        'chkCollection15
        '
        Me.chkCollection15.Location = New System.Drawing.Point(559, 560)
        Me.chkCollection15.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection15.Name = "chkCollection15"
        Me.chkCollection15.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection15.TabIndex = 552
        Me.chkCollection15.TabStop = False
        Me.chkCollection15.UseVisualStyleBackColor = True
        '
        'chkJudgment07
        '
        Me.chkJudgment07.Location = New System.Drawing.Point(479, 304)
        Me.chkJudgment07.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment07.Name = "chkJudgment07"
        Me.chkJudgment07.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment07.TabIndex = 551
        Me.chkJudgment07.TabStop = False
        Me.chkJudgment07.UseVisualStyleBackColor = True
        '
        'chkCollection05
        '
        Me.chkCollection05.Location = New System.Drawing.Point(559, 239)
        Me.chkCollection05.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection05.Name = "chkCollection05"
        Me.chkCollection05.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection05.TabIndex = 550
        Me.chkCollection05.TabStop = False
        Me.chkCollection05.UseVisualStyleBackColor = True
        '
        'chkJudgment06
        '
        Me.chkJudgment06.Location = New System.Drawing.Point(479, 271)
        Me.chkJudgment06.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment06.Name = "chkJudgment06"
        Me.chkJudgment06.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment06.TabIndex = 549
        Me.chkJudgment06.TabStop = False
        Me.chkJudgment06.UseVisualStyleBackColor = True
        '
        'chkCollection06
        '
        Me.chkCollection06.Location = New System.Drawing.Point(559, 271)
        Me.chkCollection06.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection06.Name = "chkCollection06"
        Me.chkCollection06.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection06.TabIndex = 548
        Me.chkCollection06.TabStop = False
        Me.chkCollection06.UseVisualStyleBackColor = True
        '
        'chkCollection04
        '
        Me.chkCollection04.Location = New System.Drawing.Point(559, 206)
        Me.chkCollection04.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection04.Name = "chkCollection04"
        Me.chkCollection04.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection04.TabIndex = 547
        Me.chkCollection04.TabStop = False
        Me.chkCollection04.UseVisualStyleBackColor = True
        '
        'chkJudgment04
        '
        Me.chkJudgment04.Location = New System.Drawing.Point(479, 206)
        Me.chkJudgment04.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment04.Name = "chkJudgment04"
        Me.chkJudgment04.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment04.TabIndex = 546
        Me.chkJudgment04.TabStop = False
        Me.chkJudgment04.UseVisualStyleBackColor = True
        '
        'chkJudgment03
        '
        Me.chkJudgment03.Location = New System.Drawing.Point(479, 175)
        Me.chkJudgment03.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment03.Name = "chkJudgment03"
        Me.chkJudgment03.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment03.TabIndex = 545
        Me.chkJudgment03.TabStop = False
        Me.chkJudgment03.UseVisualStyleBackColor = True
        '
        'chkCollection03
        '
        Me.chkCollection03.Location = New System.Drawing.Point(559, 175)
        Me.chkCollection03.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection03.Name = "chkCollection03"
        Me.chkCollection03.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection03.TabIndex = 544
        Me.chkCollection03.TabStop = False
        Me.chkCollection03.UseVisualStyleBackColor = True
        '
        'chkCollection02
        '
        Me.chkCollection02.Location = New System.Drawing.Point(559, 142)
        Me.chkCollection02.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCollection02.Name = "chkCollection02"
        Me.chkCollection02.Size = New System.Drawing.Size(19, 18)
        Me.chkCollection02.TabIndex = 543
        Me.chkCollection02.TabStop = False
        Me.chkCollection02.UseVisualStyleBackColor = True
        '
        'chkJudgment02
        '
        Me.chkJudgment02.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJudgment02.Location = New System.Drawing.Point(479, 142)
        Me.chkJudgment02.Margin = New System.Windows.Forms.Padding(4)
        Me.chkJudgment02.Name = "chkJudgment02"
        Me.chkJudgment02.Size = New System.Drawing.Size(19, 18)
        Me.chkJudgment02.TabIndex = 542
        Me.chkJudgment02.TabStop = False
        Me.chkJudgment02.UseVisualStyleBackColor = True
        '
        'txtSearch04_Days
        '
        Me.txtSearch04_Days.AcceptsReturn = True
        Me.txtSearch04_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch04_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch04_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch04_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch04_Days.Location = New System.Drawing.Point(369, 201)
        Me.txtSearch04_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch04_Days.MaxLength = 3
        Me.txtSearch04_Days.Name = "txtSearch04_Days"
        Me.txtSearch04_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch04_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch04_Days.TabIndex = 6
        Me.txtSearch04_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch05_Days
        '
        Me.txtSearch05_Days.AcceptsReturn = True
        Me.txtSearch05_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch05_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch05_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch05_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch05_Days.Location = New System.Drawing.Point(369, 234)
        Me.txtSearch05_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch05_Days.MaxLength = 3
        Me.txtSearch05_Days.Name = "txtSearch05_Days"
        Me.txtSearch05_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch05_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch05_Days.TabIndex = 8
        Me.txtSearch05_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch06_Days
        '
        Me.txtSearch06_Days.AcceptsReturn = True
        Me.txtSearch06_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch06_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch06_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch06_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch06_Days.Location = New System.Drawing.Point(369, 266)
        Me.txtSearch06_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch06_Days.MaxLength = 3
        Me.txtSearch06_Days.Name = "txtSearch06_Days"
        Me.txtSearch06_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch06_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch06_Days.TabIndex = 10
        Me.txtSearch06_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch07_Days
        '
        Me.txtSearch07_Days.AcceptsReturn = True
        Me.txtSearch07_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch07_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch07_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch07_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch07_Days.Location = New System.Drawing.Point(369, 299)
        Me.txtSearch07_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch07_Days.MaxLength = 3
        Me.txtSearch07_Days.Name = "txtSearch07_Days"
        Me.txtSearch07_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch07_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch07_Days.TabIndex = 12
        Me.txtSearch07_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch08_Days
        '
        Me.txtSearch08_Days.AcceptsReturn = True
        Me.txtSearch08_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch08_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch08_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch08_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch08_Days.Location = New System.Drawing.Point(369, 330)
        Me.txtSearch08_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch08_Days.MaxLength = 3
        Me.txtSearch08_Days.Name = "txtSearch08_Days"
        Me.txtSearch08_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch08_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch08_Days.TabIndex = 14
        Me.txtSearch08_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch09_Days
        '
        Me.txtSearch09_Days.AcceptsReturn = True
        Me.txtSearch09_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch09_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch09_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch09_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch09_Days.Location = New System.Drawing.Point(369, 362)
        Me.txtSearch09_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch09_Days.MaxLength = 3
        Me.txtSearch09_Days.Name = "txtSearch09_Days"
        Me.txtSearch09_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch09_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch09_Days.TabIndex = 16
        Me.txtSearch09_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch10_Days
        '
        Me.txtSearch10_Days.AcceptsReturn = True
        Me.txtSearch10_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch10_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch10_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch10_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch10_Days.Location = New System.Drawing.Point(369, 395)
        Me.txtSearch10_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch10_Days.MaxLength = 3
        Me.txtSearch10_Days.Name = "txtSearch10_Days"
        Me.txtSearch10_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch10_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch10_Days.TabIndex = 18
        Me.txtSearch10_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch15_Days
        '
        Me.txtSearch15_Days.AcceptsReturn = True
        Me.txtSearch15_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch15_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch15_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch15_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch15_Days.Location = New System.Drawing.Point(369, 555)
        Me.txtSearch15_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch15_Days.MaxLength = 3
        Me.txtSearch15_Days.Name = "txtSearch15_Days"
        Me.txtSearch15_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch15_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch15_Days.TabIndex = 28
        Me.txtSearch15_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch14_Days
        '
        Me.txtSearch14_Days.AcceptsReturn = True
        Me.txtSearch14_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch14_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch14_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch14_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch14_Days.Location = New System.Drawing.Point(369, 524)
        Me.txtSearch14_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch14_Days.MaxLength = 3
        Me.txtSearch14_Days.Name = "txtSearch14_Days"
        Me.txtSearch14_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch14_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch14_Days.TabIndex = 26
        Me.txtSearch14_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch13_Days
        '
        Me.txtSearch13_Days.AcceptsReturn = True
        Me.txtSearch13_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch13_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch13_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch13_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch13_Days.Location = New System.Drawing.Point(369, 491)
        Me.txtSearch13_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch13_Days.MaxLength = 3
        Me.txtSearch13_Days.Name = "txtSearch13_Days"
        Me.txtSearch13_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch13_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch13_Days.TabIndex = 24
        Me.txtSearch13_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch12_Days
        '
        Me.txtSearch12_Days.AcceptsReturn = True
        Me.txtSearch12_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch12_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch12_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch12_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch12_Days.Location = New System.Drawing.Point(369, 459)
        Me.txtSearch12_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch12_Days.MaxLength = 3
        Me.txtSearch12_Days.Name = "txtSearch12_Days"
        Me.txtSearch12_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch12_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch12_Days.TabIndex = 22
        Me.txtSearch12_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch11_Days
        '
        Me.txtSearch11_Days.AcceptsReturn = True
        Me.txtSearch11_Days.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch11_Days.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch11_Days.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch11_Days.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch11_Days.Location = New System.Drawing.Point(369, 426)
        Me.txtSearch11_Days.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch11_Days.MaxLength = 3
        Me.txtSearch11_Days.Name = "txtSearch11_Days"
        Me.txtSearch11_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch11_Days.Size = New System.Drawing.Size(36, 26)
        Me.txtSearch11_Days.TabIndex = 20
        Me.txtSearch11_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSearch08
        '
        Me.txtSearch08.AcceptsReturn = True
        Me.txtSearch08.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch08.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch08.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch08.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch08.Location = New System.Drawing.Point(125, 330)
        Me.txtSearch08.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch08.MaxLength = 15
        Me.txtSearch08.Name = "txtSearch08"
        Me.txtSearch08.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch08.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch08.TabIndex = 13
        '
        'txtSearch07
        '
        Me.txtSearch07.AcceptsReturn = True
        Me.txtSearch07.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch07.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch07.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch07.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch07.Location = New System.Drawing.Point(125, 299)
        Me.txtSearch07.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch07.MaxLength = 15
        Me.txtSearch07.Name = "txtSearch07"
        Me.txtSearch07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch07.Size = New System.Drawing.Size(198, 26)
        Me.txtSearch07.TabIndex = 11
        '
        'txtSearch06
        '
        Me.txtSearch06.AcceptsReturn = True
        Me.txtSearch06.BackColor = System.Drawing.SystemColors.Window
    End Sub
#End Region

End Class
