Partial Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPOwedCreditors))
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTempOwed = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lstCreditorList = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblOwed2Creditors = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdSummary = New System.Windows.Forms.Button()
        Me.cmdStatement = New System.Windows.Forms.Button()
        Me.lstPrinted = New System.Windows.Forms.ListBox()
        Me.lstDebtors = New System.Windows.Forms.ListBox()
        Me.lstCreditors = New System.Windows.Forms.ListBox()
        Me.chkNotice = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label578 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lstCreditorNames = New System.Windows.Forms.ListBox()
        Me.lblCreditorName = New System.Windows.Forms.Label()
        Me.lblIdNumber = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSummaryEmail = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.txtMessage = New System.Windows.Forms.RichTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lstDB = New System.Windows.Forms.ListBox()
        Me.reportDocument1 = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.chkCollection = New System.Windows.Forms.CheckBox()
        Me.TimerUser = New System.Windows.Forms.Timer(Me.components)
        Me.cmdGarnisheeStatements = New System.Windows.Forms.Button()
        Me.txtStatementStart = New System.Windows.Forms.TextBox()
        Me.txtStatementEnd = New System.Windows.Forms.TextBox()
        Me.cmdDebtorStatements = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(1101, 28)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(154, 61)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "Close"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(181, 168)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(932, 61)
        Me.Label10.TabIndex = 1471
        Me.Label10.Text = "Owed Creditors"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(34, 150)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1198, 4)
        Me.Label9.TabIndex = 1470
        '
        'lblTempOwed
        '
        Me.lblTempOwed.BackColor = System.Drawing.SystemColors.Info
        Me.lblTempOwed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTempOwed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTempOwed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempOwed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTempOwed.Location = New System.Drawing.Point(38, 694)
        Me.lblTempOwed.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTempOwed.Name = "lblTempOwed"
        Me.lblTempOwed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTempOwed.Size = New System.Drawing.Size(106, 24)
        Me.lblTempOwed.TabIndex = 1469
        Me.lblTempOwed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTempOwed.Visible = False
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label49.Location = New System.Drawing.Point(34, 682)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(1198, 4)
        Me.Label49.TabIndex = 1468
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label48.Location = New System.Drawing.Point(34, 248)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(1198, 4)
        Me.Label48.TabIndex = 1467
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label47.Location = New System.Drawing.Point(34, 150)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(4, 536)
        Me.Label47.TabIndex = 1466
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label46.Location = New System.Drawing.Point(1228, 150)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(4, 536)
        Me.Label46.TabIndex = 1465
        '
        'lstCreditorList
        '
        Me.lstCreditorList.BackColor = System.Drawing.SystemColors.Window
        Me.lstCreditorList.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstCreditorList.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCreditorList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstCreditorList.ItemHeight = 18
        Me.lstCreditorList.Location = New System.Drawing.Point(40, 254)
        Me.lstCreditorList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstCreditorList.Name = "lstCreditorList"
        Me.lstCreditorList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstCreditorList.Size = New System.Drawing.Size(1184, 418)
        Me.lstCreditorList.Sorted = True
        Me.lstCreditorList.TabIndex = 1464
        Me.lstCreditorList.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 154)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 46)
        Me.Label3.TabIndex = 1463
        Me.Label3.Text = "Current Owed to Creditors"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblOwed2Creditors
        '
        Me.lblOwed2Creditors.BackColor = System.Drawing.SystemColors.Info
        Me.lblOwed2Creditors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOwed2Creditors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOwed2Creditors.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwed2Creditors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOwed2Creditors.Location = New System.Drawing.Point(54, 205)
        Me.lblOwed2Creditors.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOwed2Creditors.Name = "lblOwed2Creditors"
        Me.lblOwed2Creditors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOwed2Creditors.Size = New System.Drawing.Size(106, 24)
        Me.lblOwed2Creditors.TabIndex = 1462
        Me.lblOwed2Creditors.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(250, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(795, 49)
        Me.Label2.TabIndex = 1472
        Me.Label2.Text = "Owed Creditors"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSummary
        '
        Me.cmdSummary.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSummary.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSummary.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSummary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSummary.Location = New System.Drawing.Point(320, 781)
        Me.cmdSummary.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSummary.Name = "cmdSummary"
        Me.cmdSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSummary.Size = New System.Drawing.Size(472, 39)
        Me.cmdSummary.TabIndex = 1473
        Me.cmdSummary.TabStop = False
        Me.cmdSummary.Text = "Print Monthly Summary Statements"
        Me.cmdSummary.UseVisualStyleBackColor = True
        '
        'cmdStatement
        '
        Me.cmdStatement.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStatement.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatement.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStatement.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStatement.Location = New System.Drawing.Point(320, 735)
        Me.cmdStatement.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdStatement.Name = "cmdStatement"
        Me.cmdStatement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatement.Size = New System.Drawing.Size(472, 39)
        Me.cmdStatement.TabIndex = 1474
        Me.cmdStatement.TabStop = False
        Me.cmdStatement.Text = "Print Monthly Creditor Statements"
        Me.cmdStatement.UseVisualStyleBackColor = True
        '
        'lstPrinted
        '
        Me.lstPrinted.BackColor = System.Drawing.SystemColors.Window
        Me.lstPrinted.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstPrinted.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPrinted.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstPrinted.ItemHeight = 18
        Me.lstPrinted.Location = New System.Drawing.Point(64, 705)
        Me.lstPrinted.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstPrinted.Name = "lstPrinted"
        Me.lstPrinted.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstPrinted.Size = New System.Drawing.Size(34, 130)
        Me.lstPrinted.TabIndex = 1478
        Me.lstPrinted.TabStop = False
        Me.lstPrinted.Visible = False
        '
        'lstDebtors
        '
        Me.lstDebtors.BackColor = System.Drawing.SystemColors.Window
        Me.lstDebtors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDebtors.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDebtors.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstDebtors.ItemHeight = 18
        Me.lstDebtors.Location = New System.Drawing.Point(15, 705)
        Me.lstDebtors.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstDebtors.Name = "lstDebtors"
        Me.lstDebtors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstDebtors.Size = New System.Drawing.Size(40, 130)
        Me.lstDebtors.TabIndex = 1479
        Me.lstDebtors.TabStop = False
        Me.lstDebtors.Visible = False
        '
        'lstCreditors
        '
        Me.lstCreditors.BackColor = System.Drawing.SystemColors.Window
        Me.lstCreditors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstCreditors.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCreditors.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstCreditors.ItemHeight = 18
        Me.lstCreditors.Location = New System.Drawing.Point(106, 705)
        Me.lstCreditors.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstCreditors.Name = "lstCreditors"
        Me.lstCreditors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstCreditors.Size = New System.Drawing.Size(36, 130)
        Me.lstCreditors.TabIndex = 1480
        Me.lstCreditors.TabStop = False
        Me.lstCreditors.Visible = False
        '
        'chkNotice
        '
        Me.chkNotice.BackColor = System.Drawing.Color.Transparent
        Me.chkNotice.Location = New System.Drawing.Point(962, 700)
        Me.chkNotice.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkNotice.Name = "chkNotice"
        Me.chkNotice.Size = New System.Drawing.Size(282, 41)
        Me.chkNotice.TabIndex = 1500
        Me.chkNotice.Text = "Check this box if you don't want to be notified to print your statements until ne" &
    "xt month."
        Me.chkNotice.UseVisualStyleBackColor = False
        Me.chkNotice.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.BackgroundImage = My.Resources.Resources.lgrey016
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label578)
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Location = New System.Drawing.Point(301, 378)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(672, 124)
        Me.Panel2.TabIndex = 1526
        Me.Panel2.Visible = False
        '
        'Label578
        '
        Me.Label578.AutoSize = True
        Me.Label578.BackColor = System.Drawing.Color.Transparent
        Me.Label578.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label578.Location = New System.Drawing.Point(4, 26)
        Me.Label578.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label578.Name = "Label578"
        Me.Label578.Size = New System.Drawing.Size(655, 31)
        Me.Label578.TabIndex = 78
        Me.Label578.Text = "This can take a few minutes. Please be patient ..."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.White
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 76)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(659, 29)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 77
        '
        'lstCreditorNames
        '
        Me.lstCreditorNames.BackColor = System.Drawing.SystemColors.Window
        Me.lstCreditorNames.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstCreditorNames.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCreditorNames.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstCreditorNames.ItemHeight = 20
        Me.lstCreditorNames.Location = New System.Drawing.Point(15, 730)
        Me.lstCreditorNames.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstCreditorNames.Name = "lstCreditorNames"
        Me.lstCreditorNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstCreditorNames.Size = New System.Drawing.Size(296, 124)
        Me.lstCreditorNames.Sorted = True
        Me.lstCreditorNames.TabIndex = 1527
        Me.lstCreditorNames.TabStop = False
        '
        'lblCreditorName
        '
        Me.lblCreditorName.BackColor = System.Drawing.SystemColors.Info
        Me.lblCreditorName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCreditorName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCreditorName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditorName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditorName.Location = New System.Drawing.Point(320, 831)
        Me.lblCreditorName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCreditorName.Name = "lblCreditorName"
        Me.lblCreditorName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCreditorName.Size = New System.Drawing.Size(624, 24)
        Me.lblCreditorName.TabIndex = 1529
        Me.lblCreditorName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIdNumber
        '
        Me.lblIdNumber.BackColor = System.Drawing.SystemColors.Info
        Me.lblIdNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIdNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIdNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIdNumber.Location = New System.Drawing.Point(962, 831)
        Me.lblIdNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIdNumber.Name = "lblIdNumber"
        Me.lblIdNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIdNumber.Size = New System.Drawing.Size(105, 24)
        Me.lblIdNumber.TabIndex = 1528
        Me.lblIdNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblIdNumber.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 694)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(302, 32)
        Me.Label1.TabIndex = 1530
        Me.Label1.Text = "Select Creditor (Summary Statements Only)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdSummaryEmail
        '
        Me.cmdSummaryEmail.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSummaryEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSummaryEmail.Enabled = False
        Me.cmdSummaryEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSummaryEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSummaryEmail.Location = New System.Drawing.Point(962, 769)
        Me.cmdSummaryEmail.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdSummaryEmail.Name = "cmdSummaryEmail"
        Me.cmdSummaryEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSummaryEmail.Size = New System.Drawing.Size(292, 51)
        Me.cmdSummaryEmail.TabIndex = 1532
        Me.cmdSummaryEmail.TabStop = False
        Me.cmdSummaryEmail.Text = "Email Monthly Summary Statements"
        Me.cmdSummaryEmail.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtSubject)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.cmdContinue)
        Me.Panel1.Controls.Add(Me.txtMessage)
        Me.Panel1.Location = New System.Drawing.Point(8, 112)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1250, 752)
        Me.Panel1.TabIndex = 1534
        Me.Panel1.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 296)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(149, 25)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Subject Line:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 514)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 25)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Message Text:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 12)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1198, 274)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'txtSubject
        '
        Me.txtSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubject.Location = New System.Drawing.Point(156, 292)
        Me.txtSubject.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtSubject.MaxLength = 60
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(874, 30)
        Me.txtSubject.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(1039, 365)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(188, 50)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdContinue
        '
        Me.cmdContinue.BackColor = System.Drawing.SystemColors.Control
        Me.cmdContinue.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdContinue.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdContinue.Location = New System.Drawing.Point(1039, 290)
        Me.cmdContinue.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdContinue.Size = New System.Drawing.Size(188, 50)
        Me.cmdContinue.TabIndex = 3
        Me.cmdContinue.Text = "Continue"
        Me.cmdContinue.UseVisualStyleBackColor = True
        '
        'txtMessage
        '
        Me.txtMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessage.Location = New System.Drawing.Point(156, 332)
        Me.txtMessage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(874, 386)
        Me.txtMessage.TabIndex = 1
        Me.txtMessage.Text = ""
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Cyan
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.lstDB)
        Me.Panel3.Location = New System.Drawing.Point(380, 332)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(478, 194)
        Me.Panel3.TabIndex = 1544
        Me.Panel3.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 21)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(458, 39)
        Me.Label7.TabIndex = 182
        Me.Label7.Text = "Select which database you want to look at:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstDB
        '
        Me.lstDB.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDB.FormattingEnabled = True
        Me.lstDB.ItemHeight = 17
        Me.lstDB.Location = New System.Drawing.Point(36, 66)
        Me.lstDB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lstDB.Name = "lstDB"
        Me.lstDB.Size = New System.Drawing.Size(404, 106)
        Me.lstDB.TabIndex = 137
        Me.lstDB.TabStop = False
        '
        'chkCollection
        '
        Me.chkCollection.AutoSize = True
        Me.chkCollection.BackColor = System.Drawing.Color.Transparent
        Me.chkCollection.Location = New System.Drawing.Point(962, 844)
        Me.chkCollection.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkCollection.Name = "chkCollection"
        Me.chkCollection.Size = New System.Drawing.Size(184, 21)
        Me.chkCollection.TabIndex = 1537
        Me.chkCollection.Text = "Greg, click for collections"
        Me.chkCollection.UseVisualStyleBackColor = False
        Me.chkCollection.Visible = False
        '
        'TimerUser
        '
        Me.TimerUser.Interval = 6000
        '
        'cmdGarnisheeStatements
        '
        Me.cmdGarnisheeStatements.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGarnisheeStatements.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGarnisheeStatements.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGarnisheeStatements.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGarnisheeStatements.Location = New System.Drawing.Point(320, 690)
        Me.cmdGarnisheeStatements.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdGarnisheeStatements.Name = "cmdGarnisheeStatements"
        Me.cmdGarnisheeStatements.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGarnisheeStatements.Size = New System.Drawing.Size(208, 39)
        Me.cmdGarnisheeStatements.TabIndex = 1545
        Me.cmdGarnisheeStatements.TabStop = False
        Me.cmdGarnisheeStatements.Text = "Garnishee Statements"
        Me.cmdGarnisheeStatements.UseVisualStyleBackColor = True
        '
        'txtStatementStart
        '
        Me.txtStatementStart.AcceptsReturn = True
        Me.txtStatementStart.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatementStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatementStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatementStart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatementStart.Location = New System.Drawing.Point(538, 696)
        Me.txtStatementStart.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtStatementStart.MaxLength = 10
        Me.txtStatementStart.Name = "txtStatementStart"
        Me.txtStatementStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatementStart.Size = New System.Drawing.Size(86, 23)
        Me.txtStatementStart.TabIndex = 1546
        Me.txtStatementStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtStatementEnd
        '
        Me.txtStatementEnd.AcceptsReturn = True
        Me.txtStatementEnd.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatementEnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStatementEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatementEnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStatementEnd.Location = New System.Drawing.Point(636, 696)
        Me.txtStatementEnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtStatementEnd.MaxLength = 10
        Me.txtStatementEnd.Name = "txtStatementEnd"
        Me.txtStatementEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStatementEnd.Size = New System.Drawing.Size(86, 23)
        Me.txtStatementEnd.TabIndex = 1547
        Me.txtStatementEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdDebtorStatements
        '
        Me.cmdDebtorStatements.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDebtorStatements.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDebtorStatements.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDebtorStatements.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDebtorStatements.Location = New System.Drawing.Point(738, 690)
        Me.cmdDebtorStatements.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdDebtorStatements.Name = "cmdDebtorStatements"
        Me.cmdDebtorStatements.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDebtorStatements.Size = New System.Drawing.Size(208, 39)
        Me.cmdDebtorStatements.TabIndex = 1548
        Me.cmdDebtorStatements.TabStop = False
        Me.cmdDebtorStatements.Text = "Debtor Statements"
        Me.cmdDebtorStatements.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmRPOwedCreditors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackgroundImage = My.Resources.Resources.lgrey016
        Me.ClientSize = New System.Drawing.Size(1260, 880)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.cmdDebtorStatements)
        Me.Controls.Add(Me.txtStatementEnd)
        Me.Controls.Add(Me.txtStatementStart)
        Me.Controls.Add(Me.cmdGarnisheeStatements)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstCreditors)
        Me.Controls.Add(Me.lstDebtors)
        Me.Controls.Add(Me.lstPrinted)
        Me.Controls.Add(Me.cmdSummaryEmail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCreditorName)
        Me.Controls.Add(Me.lblIdNumber)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.chkNotice)
        Me.Controls.Add(Me.cmdStatement)
        Me.Controls.Add(Me.cmdSummary)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblTempOwed)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.lstCreditorList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblOwed2Creditors)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.chkCollection)
        Me.Controls.Add(Me.lstCreditorNames)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmRPOwedCreditors"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RecoveryPro - Owed Creditors"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
