Partial Class frmRPToDoList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPToDoList))
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.lblPrintingHeader = New System.Windows.Forms.Label()
        Me.Line01 = New System.Windows.Forms.Label()
        Me.cmdPrintOtherPaper = New System.Windows.Forms.Button()
        Me.cmdPrintPerforatedPaper = New System.Windows.Forms.Button()
        Me.cmdPrintRegularPaper = New System.Windows.Forms.Button()
        Me.reportDocument1 = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.lblWIPHeader = New System.Windows.Forms.Label()
        Me.lstReview = New System.Windows.Forms.ListBox()
        Me.lblReviewsDue = New System.Windows.Forms.Label()
        Me.Line02 = New System.Windows.Forms.Label()
        Me.Line08 = New System.Windows.Forms.Label()
        Me.Line12 = New System.Windows.Forms.Label()
        Me.lstMarked = New System.Windows.Forms.ListBox()
        Me.lstGarnishment = New System.Windows.Forms.ListBox()
        Me.Line07 = New System.Windows.Forms.Label()
        Me.Line13 = New System.Windows.Forms.Label()
        Me.Line03 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblMarkedRecordsHeader = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoContractsOut = New System.Windows.Forms.RadioButton()
        Me.rdoClosed = New System.Windows.Forms.RadioButton()
        Me.Line10 = New System.Windows.Forms.Label()
        Me.rdoPendingJudgments = New System.Windows.Forms.RadioButton()
        Me.rdoPurged = New System.Windows.Forms.RadioButton()
        Me.rdoAssigned = New System.Windows.Forms.RadioButton()
        Me.rdoSatisfied = New System.Windows.Forms.RadioButton()
        Me.rdoSolicitations = New System.Windows.Forms.RadioButton()
        Me.rdoSelectAll = New System.Windows.Forms.RadioButton()
        Me.rdoPendingBKs = New System.Windows.Forms.RadioButton()
        Me.rdoJudgments = New System.Windows.Forms.RadioButton()
        Me.rdoCollections = New System.Windows.Forms.RadioButton()
        Me.cmdVerifyAddresses = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Line11 = New System.Windows.Forms.Label()
        Me.rdoDebtors = New System.Windows.Forms.RadioButton()
        Me.rdoAccounts = New System.Windows.Forms.RadioButton()
        Me.rdoCreditors = New System.Windows.Forms.RadioButton()
        Me.cmdGetMarked = New System.Windows.Forms.Button()
        Me.cmdGetReview = New System.Windows.Forms.Button()
        Me.Line06 = New System.Windows.Forms.Label()
        Me.cmdGarnishments = New System.Windows.Forms.Button()
        Me.lblActiveGarnishments = New System.Windows.Forms.Label()
        Me.cmdPossGarnishments = New System.Windows.Forms.Button()
        Me.lblPossGarnishments = New System.Windows.Forms.Label()
        Me.cmdDebtorExams = New System.Windows.Forms.Button()
        Me.lblActiveDebtorExams = New System.Windows.Forms.Label()
        Me.cmdPossDebtorExams = New System.Windows.Forms.Button()
        Me.lblPossDebtorExams1 = New System.Windows.Forms.Label()
        Me.Line05 = New System.Windows.Forms.Label()
        Me.cmdLatePayments = New System.Windows.Forms.Button()
        Me.lblLatePayments = New System.Windows.Forms.Label()
        Me.lstPossGarnishments = New System.Windows.Forms.ListBox()
        Me.lstLatePayments = New System.Windows.Forms.ListBox()
        Me.lstDebtorExams = New System.Windows.Forms.ListBox()
        Me.lstPossDebtorExams = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVerifyAddresses1 = New System.Windows.Forms.Label()
        Me.lstVerifyAddresses = New System.Windows.Forms.ListBox()
        Me.lblNeedToPrint = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdExpiringSOL = New System.Windows.Forms.Button()
        Me.lblSOLDue = New System.Windows.Forms.Label()
        Me.cmdExpiringAgreements = New System.Windows.Forms.Button()
        Me.lblAgreementsDue = New System.Windows.Forms.Label()
        Me.lstExpiringSOL = New System.Windows.Forms.ListBox()
        Me.lstExpiringAgreements = New System.Windows.Forms.ListBox()
        Me.cmdContractsOut = New System.Windows.Forms.Button()
        Me.lblContractsOut = New System.Windows.Forms.Label()
        Me.lstContractsOut = New System.Windows.Forms.ListBox()
        Me.chkVerifyLeave = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdPrintE = New System.Windows.Forms.Button()
        Me.cmdPrintL = New System.Windows.Forms.Button()
        Me.lblRegularPaper = New System.Windows.Forms.Label()
        Me.lblPerforatedPaper = New System.Windows.Forms.Label()
        Me.lblOtherPaper = New System.Windows.Forms.Label()
        Me.lblWIPDue = New System.Windows.Forms.Label()
        Me.lstWIP = New System.Windows.Forms.ListBox()
        Me.cmdWIP = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Label578 = New System.Windows.Forms.Label()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDelay = New System.Windows.Forms.Timer(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdCancel1 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.chkAdmin = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.chkDefault = New System.Windows.Forms.CheckBox()
        Me.cmdGetData = New System.Windows.Forms.Button()
        Me.txtPopChange = New System.Windows.Forms.TextBox()
        Me.chkSeeIndy = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lstDB = New System.Windows.Forms.ListBox()
        Me.cmdMarkAllDebtors = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TimerSync = New System.Windows.Forms.Timer(Me.components)
        Me.cboAccountStatus = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdReviewReset = New System.Windows.Forms.Button()
        Me.cmdMarkCancel = New System.Windows.Forms.Button()
        Me.TimerUser = New System.Windows.Forms.Timer(Me.components)
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.lblWIPHead = New System.Windows.Forms.Label()
        Me.lblReviewHead = New System.Windows.Forms.Label()
        Me.lblExpiringSOLHead = New System.Windows.Forms.Label()
        Me.lblExpiringAgreementsHead = New System.Windows.Forms.Label()
        Me.lblContractsOutHead = New System.Windows.Forms.Label()
        Me.lblDebtorExamsHead = New System.Windows.Forms.Label()
        Me.lblMarkedDebtorHead = New System.Windows.Forms.Label()
        Me.lblPossGarnishmentsHead = New System.Windows.Forms.Label()
        Me.lblPossDebtorExamsHead = New System.Windows.Forms.Label()
        Me.lblVerifyAddressesHead = New System.Windows.Forms.Label()
        Me.lblLatePaymentsHead = New System.Windows.Forms.Label()
        Me.lblGarnishmentHead = New System.Windows.Forms.Label()
        Me.lblMarkedAccountHead = New System.Windows.Forms.Label()
        Me.lblMarkedCreditorHead = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ServiceController1 = New System.ServiceProcess.ServiceController()
        Me.lstWhoAssigned = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblAccountStatus = New System.Windows.Forms.Label()
        Me.chkWithOutReviews = New System.Windows.Forms.CheckBox()
        Me.cmdReset1 = New System.Windows.Forms.Button()
        Me.chkFutureReviews = New System.Windows.Forms.CheckBox()
        Me.cmdReset2 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(1088, 28)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(136, 61)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Text = "Close"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'lblPrintingHeader
        '
        Me.lblPrintingHeader.AutoSize = True
        Me.lblPrintingHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblPrintingHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrintingHeader.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintingHeader.ForeColor = System.Drawing.Color.Red
        Me.lblPrintingHeader.Location = New System.Drawing.Point(15, 22)
        Me.lblPrintingHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPrintingHeader.Name = "lblPrintingHeader"
        Me.lblPrintingHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrintingHeader.Size = New System.Drawing.Size(245, 27)
        Me.lblPrintingHeader.TabIndex = 678
        Me.lblPrintingHeader.Text = "Batch Letter Printing"
        Me.lblPrintingHeader.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Line01
        '
        Me.Line01.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line01.Location = New System.Drawing.Point(8, 12)
        Me.Line01.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line01.Name = "Line01"
        Me.Line01.Size = New System.Drawing.Size(761, 4)
        Me.Line01.TabIndex = 677
        '
        'cmdPrintOtherPaper
        '
        Me.cmdPrintOtherPaper.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintOtherPaper.Location = New System.Drawing.Point(15, 150)
        Me.cmdPrintOtherPaper.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPrintOtherPaper.Name = "cmdPrintOtherPaper"
        Me.cmdPrintOtherPaper.Size = New System.Drawing.Size(185, 35)
        Me.cmdPrintOtherPaper.TabIndex = 673
        Me.cmdPrintOtherPaper.TabStop = False
        Me.cmdPrintOtherPaper.Text = "Other Paper"
        Me.cmdPrintOtherPaper.UseVisualStyleBackColor = True
        '
        'cmdPrintPerforatedPaper
        '
        Me.cmdPrintPerforatedPaper.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintPerforatedPaper.Location = New System.Drawing.Point(15, 115)
        Me.cmdPrintPerforatedPaper.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPrintPerforatedPaper.Name = "cmdPrintPerforatedPaper"
        Me.cmdPrintPerforatedPaper.Size = New System.Drawing.Size(185, 35)
        Me.cmdPrintPerforatedPaper.TabIndex = 672
        Me.cmdPrintPerforatedPaper.TabStop = False
        Me.cmdPrintPerforatedPaper.Text = "Perforated Paper"
        Me.cmdPrintPerforatedPaper.UseVisualStyleBackColor = True
        '
        'cmdPrintRegularPaper
        '
        Me.cmdPrintRegularPaper.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintRegularPaper.Location = New System.Drawing.Point(15, 80)
        Me.cmdPrintRegularPaper.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPrintRegularPaper.Name = "cmdPrintRegularPaper"
        Me.cmdPrintRegularPaper.Size = New System.Drawing.Size(185, 35)
        Me.cmdPrintRegularPaper.TabIndex = 671
        Me.cmdPrintRegularPaper.TabStop = False
        Me.cmdPrintRegularPaper.Text = "Regular Paper"
        Me.cmdPrintRegularPaper.UseVisualStyleBackColor = True
        '
        'lblWIPHeader
        '
        Me.lblWIPHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblWIPHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWIPHeader.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWIPHeader.ForeColor = System.Drawing.Color.Red
        Me.lblWIPHeader.Location = New System.Drawing.Point(772, 1)
        Me.lblWIPHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWIPHeader.Name = "lblWIPHeader"
        Me.lblWIPHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWIPHeader.Size = New System.Drawing.Size(312, 58)
        Me.lblWIPHeader.TabIndex = 679
        Me.lblWIPHeader.Text = "Daily To Do List"
        Me.lblWIPHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstReview
        '
        Me.lstReview.BackColor = System.Drawing.SystemColors.Window
        Me.lstReview.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstReview.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstReview.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstReview.ItemHeight = 17
        Me.lstReview.Location = New System.Drawing.Point(15, 540)
        Me.lstReview.Margin = New System.Windows.Forms.Padding(4)
        Me.lstReview.Name = "lstReview"
        Me.lstReview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstReview.Size = New System.Drawing.Size(1220, 327)
        Me.lstReview.TabIndex = 680
        Me.lstReview.TabStop = False
        '
        'lblReviewsDue
        '
        Me.lblReviewsDue.BackColor = System.Drawing.SystemColors.Info
        Me.lblReviewsDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReviewsDue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReviewsDue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReviewsDue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReviewsDue.Location = New System.Drawing.Point(308, 258)
        Me.lblReviewsDue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReviewsDue.Name = "lblReviewsDue"
        Me.lblReviewsDue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReviewsDue.Size = New System.Drawing.Size(55, 24)
        Me.lblReviewsDue.TabIndex = 1159
        Me.lblReviewsDue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Line02
        '
        Me.Line02.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line02.Location = New System.Drawing.Point(6, 12)
        Me.Line02.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line02.Name = "Line02"
        Me.Line02.Size = New System.Drawing.Size(4, 859)
        Me.Line02.TabIndex = 1161
        '
        'Line08
        '
        Me.Line08.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line08.Location = New System.Drawing.Point(6, 531)
        Me.Line08.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line08.Name = "Line08"
        Me.Line08.Size = New System.Drawing.Size(1238, 4)
        Me.Line08.TabIndex = 1162
        '
        'Line12
        '
        Me.Line12.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line12.Location = New System.Drawing.Point(6, 870)
        Me.Line12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line12.Name = "Line12"
        Me.Line12.Size = New System.Drawing.Size(1238, 4)
        Me.Line12.TabIndex = 1163
        '
        'lstMarked
        '
        Me.lstMarked.BackColor = System.Drawing.SystemColors.Window
        Me.lstMarked.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMarked.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMarked.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMarked.ItemHeight = 17
        Me.lstMarked.Location = New System.Drawing.Point(15, 540)
        Me.lstMarked.Margin = New System.Windows.Forms.Padding(4)
        Me.lstMarked.Name = "lstMarked"
        Me.lstMarked.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMarked.Size = New System.Drawing.Size(1220, 327)
        Me.lstMarked.Sorted = True
        Me.lstMarked.TabIndex = 1165
        Me.lstMarked.TabStop = False
        Me.lstMarked.Visible = False
        '
        'lstGarnishment
        '
        Me.lstGarnishment.BackColor = System.Drawing.SystemColors.Window
        Me.lstGarnishment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstGarnishment.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGarnishment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstGarnishment.ItemHeight = 17
        Me.lstGarnishment.Location = New System.Drawing.Point(15, 540)
        Me.lstGarnishment.Margin = New System.Windows.Forms.Padding(4)
        Me.lstGarnishment.Name = "lstGarnishment"
        Me.lstGarnishment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstGarnishment.Size = New System.Drawing.Size(1220, 327)
        Me.lstGarnishment.TabIndex = 1166
        Me.lstGarnishment.TabStop = False
        Me.lstGarnishment.Visible = False
        '
        'Line07
        '
        Me.Line07.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line07.Location = New System.Drawing.Point(6, 348)
        Me.Line07.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line07.Name = "Line07"
        Me.Line07.Size = New System.Drawing.Size(602, 2)
        Me.Line07.TabIndex = 1167
        '
        'Line13
        '
        Me.Line13.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line13.Location = New System.Drawing.Point(765, 12)
        Me.Line13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line13.Name = "Line13"
        Me.Line13.Size = New System.Drawing.Size(4, 379)
        Me.Line13.TabIndex = 1168
        '
        'Line03
        '
        Me.Line03.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line03.Location = New System.Drawing.Point(354, 12)
        Me.Line03.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line03.Name = "Line03"
        Me.Line03.Size = New System.Drawing.Size(4, 179)
        Me.Line03.TabIndex = 1169
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Red
        Me.lblHeader.Location = New System.Drawing.Point(14, 470)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(1219, 30)
        Me.lblHeader.TabIndex = 1182
        Me.lblHeader.Text = "Reviews Due"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMarkedRecordsHeader
        '
        Me.lblMarkedRecordsHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblMarkedRecordsHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkedRecordsHeader.Location = New System.Drawing.Point(776, 189)
        Me.lblMarkedRecordsHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMarkedRecordsHeader.Name = "lblMarkedRecordsHeader"
        Me.lblMarkedRecordsHeader.Size = New System.Drawing.Size(256, 31)
        Me.lblMarkedRecordsHeader.TabIndex = 1184
        Me.lblMarkedRecordsHeader.Text = "Marked Records"
        Me.lblMarkedRecordsHeader.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.rdoContractsOut)
        Me.GroupBox1.Controls.Add(Me.rdoClosed)
        Me.GroupBox1.Controls.Add(Me.Line10)
        Me.GroupBox1.Controls.Add(Me.rdoPendingJudgments)
        Me.GroupBox1.Controls.Add(Me.rdoPurged)
        Me.GroupBox1.Controls.Add(Me.rdoAssigned)
        Me.GroupBox1.Controls.Add(Me.rdoSatisfied)
        Me.GroupBox1.Controls.Add(Me.rdoSolicitations)
        Me.GroupBox1.Controls.Add(Me.rdoSelectAll)
        Me.GroupBox1.Controls.Add(Me.rdoPendingBKs)
        Me.GroupBox1.Controls.Add(Me.rdoJudgments)
        Me.GroupBox1.Controls.Add(Me.rdoCollections)
        Me.GroupBox1.Location = New System.Drawing.Point(776, 252)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(456, 132)
        Me.GroupBox1.TabIndex = 1185
        Me.GroupBox1.TabStop = False
        '
        'rdoContractsOut
        '
        Me.rdoContractsOut.AutoSize = True
        Me.rdoContractsOut.Enabled = False
        Me.rdoContractsOut.Location = New System.Drawing.Point(288, 99)
        Me.rdoContractsOut.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoContractsOut.Name = "rdoContractsOut"
        Me.rdoContractsOut.Size = New System.Drawing.Size(116, 21)
        Me.rdoContractsOut.TabIndex = 1203
        Me.rdoContractsOut.Text = "Contracts Out"
        Me.rdoContractsOut.UseVisualStyleBackColor = True
        '
        'rdoClosed
        '
        Me.rdoClosed.AutoSize = True
        Me.rdoClosed.Enabled = False
        Me.rdoClosed.Location = New System.Drawing.Point(288, 41)
        Me.rdoClosed.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoClosed.Name = "rdoClosed"
        Me.rdoClosed.Size = New System.Drawing.Size(72, 21)
        Me.rdoClosed.TabIndex = 1202
        Me.rdoClosed.Text = "Closed"
        Me.rdoClosed.UseVisualStyleBackColor = True
        '
        'Line10
        '
        Me.Line10.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line10.Location = New System.Drawing.Point(0, 5)
        Me.Line10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line10.Name = "Line10"
        Me.Line10.Size = New System.Drawing.Size(465, 4)
        Me.Line10.TabIndex = 1201
        '
        'rdoPendingJudgments
        '
        Me.rdoPendingJudgments.AutoSize = True
        Me.rdoPendingJudgments.Enabled = False
        Me.rdoPendingJudgments.Location = New System.Drawing.Point(288, 12)
        Me.rdoPendingJudgments.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoPendingJudgments.Name = "rdoPendingJudgments"
        Me.rdoPendingJudgments.Size = New System.Drawing.Size(154, 21)
        Me.rdoPendingJudgments.TabIndex = 1195
        Me.rdoPendingJudgments.Text = "Pending Judgments"
        Me.rdoPendingJudgments.UseVisualStyleBackColor = True
        '
        'rdoPurged
        '
        Me.rdoPurged.AutoSize = True
        Me.rdoPurged.Enabled = False
        Me.rdoPurged.Location = New System.Drawing.Point(146, 70)
        Me.rdoPurged.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoPurged.Name = "rdoPurged"
        Me.rdoPurged.Size = New System.Drawing.Size(75, 21)
        Me.rdoPurged.TabIndex = 1194
        Me.rdoPurged.Text = "Purged"
        Me.rdoPurged.UseVisualStyleBackColor = True
        '
        'rdoAssigned
        '
        Me.rdoAssigned.AutoSize = True
        Me.rdoAssigned.Enabled = False
        Me.rdoAssigned.Location = New System.Drawing.Point(146, 99)
        Me.rdoAssigned.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAssigned.Name = "rdoAssigned"
        Me.rdoAssigned.Size = New System.Drawing.Size(87, 21)
        Me.rdoAssigned.TabIndex = 1192
        Me.rdoAssigned.Text = "Assigned"
        Me.rdoAssigned.UseVisualStyleBackColor = True
        '
        'rdoSatisfied
        '
        Me.rdoSatisfied.AutoSize = True
        Me.rdoSatisfied.Enabled = False
        Me.rdoSatisfied.Location = New System.Drawing.Point(288, 70)
        Me.rdoSatisfied.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoSatisfied.Name = "rdoSatisfied"
        Me.rdoSatisfied.Size = New System.Drawing.Size(83, 21)
        Me.rdoSatisfied.TabIndex = 1193
        Me.rdoSatisfied.Text = "Satisfied"
        Me.rdoSatisfied.UseVisualStyleBackColor = True
        '
        'rdoSolicitations
        '
        Me.rdoSolicitations.AutoSize = True
        Me.rdoSolicitations.Enabled = False
        Me.rdoSolicitations.Location = New System.Drawing.Point(12, 99)
        Me.rdoSolicitations.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoSolicitations.Name = "rdoSolicitations"
        Me.rdoSolicitations.Size = New System.Drawing.Size(104, 21)
        Me.rdoSolicitations.TabIndex = 1190
        Me.rdoSolicitations.Text = "Solicitations"
        Me.rdoSolicitations.UseVisualStyleBackColor = True
        '
        'rdoSelectAll
        '
        Me.rdoSelectAll.AutoSize = True
        Me.rdoSelectAll.Checked = True
        Me.rdoSelectAll.Enabled = False
        Me.rdoSelectAll.Location = New System.Drawing.Point(12, 12)
        Me.rdoSelectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoSelectAll.Name = "rdoSelectAll"
        Me.rdoSelectAll.Size = New System.Drawing.Size(87, 21)
        Me.rdoSelectAll.TabIndex = 1189
        Me.rdoSelectAll.TabStop = True
        Me.rdoSelectAll.Text = "Select All"
        Me.rdoSelectAll.UseVisualStyleBackColor = True
        '
        'rdoPendingBKs
        '
        Me.rdoPendingBKs.AutoSize = True
        Me.rdoPendingBKs.Enabled = False
        Me.rdoPendingBKs.Location = New System.Drawing.Point(146, 41)
        Me.rdoPendingBKs.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoPendingBKs.Name = "rdoPendingBKs"
        Me.rdoPendingBKs.Size = New System.Drawing.Size(110, 21)
        Me.rdoPendingBKs.TabIndex = 1191
        Me.rdoPendingBKs.Text = "Pending BKs"
        Me.rdoPendingBKs.UseVisualStyleBackColor = True
        '
        'rdoJudgments
        '
        Me.rdoJudgments.AutoSize = True
        Me.rdoJudgments.Enabled = False
        Me.rdoJudgments.Location = New System.Drawing.Point(12, 41)
        Me.rdoJudgments.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoJudgments.Name = "rdoJudgments"
        Me.rdoJudgments.Size = New System.Drawing.Size(98, 21)
        Me.rdoJudgments.TabIndex = 1186
        Me.rdoJudgments.Text = "Judgments"
        Me.rdoJudgments.UseVisualStyleBackColor = True
        '
        'rdoCollections
        '
        Me.rdoCollections.AutoSize = True
        Me.rdoCollections.Enabled = False
        Me.rdoCollections.Location = New System.Drawing.Point(12, 70)
        Me.rdoCollections.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoCollections.Name = "rdoCollections"
        Me.rdoCollections.Size = New System.Drawing.Size(97, 21)
        Me.rdoCollections.TabIndex = 1187
        Me.rdoCollections.Text = "Collections"
        Me.rdoCollections.UseVisualStyleBackColor = True
        '
        'cmdVerifyAddresses
        '
        Me.cmdVerifyAddresses.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVerifyAddresses.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdVerifyAddresses.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVerifyAddresses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVerifyAddresses.Location = New System.Drawing.Point(621, 409)
        Me.cmdVerifyAddresses.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdVerifyAddresses.Name = "cmdVerifyAddresses"
        Me.cmdVerifyAddresses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdVerifyAddresses.Size = New System.Drawing.Size(188, 38)
        Me.cmdVerifyAddresses.TabIndex = 1233
        Me.cmdVerifyAddresses.TabStop = False
        Me.cmdVerifyAddresses.Text = "Verify Addresses Due"
        Me.cmdVerifyAddresses.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Line11)
        Me.GroupBox2.Controls.Add(Me.rdoDebtors)
        Me.GroupBox2.Controls.Add(Me.rdoAccounts)
        Me.GroupBox2.Controls.Add(Me.rdoCreditors)
        Me.GroupBox2.Location = New System.Drawing.Point(776, 224)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(456, 34)
        Me.GroupBox2.TabIndex = 1198
        Me.GroupBox2.TabStop = False
        '
        'Line11
        '
        Me.Line11.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line11.Location = New System.Drawing.Point(0, 0)
        Me.Line11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line11.Name = "Line11"
        Me.Line11.Size = New System.Drawing.Size(465, 4)
        Me.Line11.TabIndex = 1201
        '
        'rdoDebtors
        '
        Me.rdoDebtors.AutoSize = True
        Me.rdoDebtors.Location = New System.Drawing.Point(230, 10)
        Me.rdoDebtors.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoDebtors.Name = "rdoDebtors"
        Me.rdoDebtors.Size = New System.Drawing.Size(79, 21)
        Me.rdoDebtors.TabIndex = 1201
        Me.rdoDebtors.Text = "Debtors"
        Me.rdoDebtors.UseVisualStyleBackColor = True
        '
        'rdoAccounts
        '
        Me.rdoAccounts.AutoSize = True
        Me.rdoAccounts.Location = New System.Drawing.Point(12, 10)
        Me.rdoAccounts.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoAccounts.Name = "rdoAccounts"
        Me.rdoAccounts.Size = New System.Drawing.Size(87, 21)
        Me.rdoAccounts.TabIndex = 1199
        Me.rdoAccounts.Text = "Accounts"
        Me.rdoAccounts.UseVisualStyleBackColor = True
        '
        'rdoCreditors
        '
        Me.rdoCreditors.AutoSize = True
        Me.rdoCreditors.Location = New System.Drawing.Point(115, 10)
        Me.rdoCreditors.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoCreditors.Name = "rdoCreditors"
        Me.rdoCreditors.Size = New System.Drawing.Size(86, 21)
        Me.rdoCreditors.TabIndex = 1200
        Me.rdoCreditors.Text = "Creditors"
        Me.rdoCreditors.UseVisualStyleBackColor = True
        '
        'cmdGetMarked
        '
        Me.cmdGetMarked.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetMarked.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetMarked.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetMarked.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetMarked.Location = New System.Drawing.Point(1081, 190)
        Me.cmdGetMarked.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGetMarked.Name = "cmdGetMarked"
        Me.cmdGetMarked.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetMarked.Size = New System.Drawing.Size(149, 31)
        Me.cmdGetMarked.TabIndex = 1199
        Me.cmdGetMarked.TabStop = False
        Me.cmdGetMarked.Text = "Get Marked"
        Me.cmdGetMarked.UseVisualStyleBackColor = True
        '
        'cmdGetReview
        '
        Me.cmdGetReview.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetReview.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetReview.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetReview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetReview.Location = New System.Drawing.Point(375, 251)
        Me.cmdGetReview.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGetReview.Name = "cmdGetReview"
        Me.cmdGetReview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetReview.Size = New System.Drawing.Size(168, 38)
        Me.cmdGetReview.TabIndex = 1201
        Me.cmdGetReview.TabStop = False
        Me.cmdGetReview.Text = "Reviews Due"
        Me.cmdGetReview.UseVisualStyleBackColor = True
        '
        'Line06
        '
        Me.Line06.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line06.Location = New System.Drawing.Point(6, 295)
        Me.Line06.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line06.Name = "Line06"
        Me.Line06.Size = New System.Drawing.Size(763, 2)
        Me.Line06.TabIndex = 1202
        '
        'cmdGarnishments
        '
        Me.cmdGarnishments.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGarnishments.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGarnishments.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGarnishments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGarnishments.Location = New System.Drawing.Point(405, 409)
        Me.cmdGarnishments.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGarnishments.Name = "cmdGarnishments"
        Me.cmdGarnishments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGarnishments.Size = New System.Drawing.Size(188, 38)
        Me.cmdGarnishments.TabIndex = 1205
        Me.cmdGarnishments.TabStop = False
        Me.cmdGarnishments.Text = "Garnishments"
        Me.cmdGarnishments.UseVisualStyleBackColor = True
        '
        'lblActiveGarnishments
        '
        Me.lblActiveGarnishments.BackColor = System.Drawing.SystemColors.Info
        Me.lblActiveGarnishments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblActiveGarnishments.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblActiveGarnishments.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveGarnishments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblActiveGarnishments.Location = New System.Drawing.Point(318, 415)
        Me.lblActiveGarnishments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblActiveGarnishments.Name = "lblActiveGarnishments"
        Me.lblActiveGarnishments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblActiveGarnishments.Size = New System.Drawing.Size(75, 24)
        Me.lblActiveGarnishments.TabIndex = 1203
        Me.lblActiveGarnishments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdPossGarnishments
        '
        Me.cmdPossGarnishments.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPossGarnishments.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPossGarnishments.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPossGarnishments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPossGarnishments.Location = New System.Drawing.Point(405, 356)
        Me.cmdPossGarnishments.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPossGarnishments.Name = "cmdPossGarnishments"
        Me.cmdPossGarnishments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPossGarnishments.Size = New System.Drawing.Size(188, 38)
        Me.cmdPossGarnishments.TabIndex = 1213
        Me.cmdPossGarnishments.TabStop = False
        Me.cmdPossGarnishments.Text = "Possible Garnishments"
        Me.cmdPossGarnishments.UseVisualStyleBackColor = True
        '
        'lblPossGarnishments
        '
        Me.lblPossGarnishments.BackColor = System.Drawing.SystemColors.Info
        Me.lblPossGarnishments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPossGarnishments.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPossGarnishments.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossGarnishments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPossGarnishments.Location = New System.Drawing.Point(318, 362)
        Me.lblPossGarnishments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPossGarnishments.Name = "lblPossGarnishments"
        Me.lblPossGarnishments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPossGarnishments.Size = New System.Drawing.Size(75, 24)
        Me.lblPossGarnishments.TabIndex = 1211
        Me.lblPossGarnishments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDebtorExams
        '
        Me.cmdDebtorExams.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDebtorExams.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDebtorExams.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDebtorExams.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDebtorExams.Location = New System.Drawing.Point(101, 304)
        Me.cmdDebtorExams.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDebtorExams.Name = "cmdDebtorExams"
        Me.cmdDebtorExams.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDebtorExams.Size = New System.Drawing.Size(188, 38)
        Me.cmdDebtorExams.TabIndex = 1216
        Me.cmdDebtorExams.TabStop = False
        Me.cmdDebtorExams.Text = "Debtor Exams"
        Me.cmdDebtorExams.UseVisualStyleBackColor = True
        '
        'lblActiveDebtorExams
        '
        Me.lblActiveDebtorExams.BackColor = System.Drawing.SystemColors.Info
        Me.lblActiveDebtorExams.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblActiveDebtorExams.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblActiveDebtorExams.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveDebtorExams.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblActiveDebtorExams.Location = New System.Drawing.Point(14, 310)
        Me.lblActiveDebtorExams.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblActiveDebtorExams.Name = "lblActiveDebtorExams"
        Me.lblActiveDebtorExams.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblActiveDebtorExams.Size = New System.Drawing.Size(75, 24)
        Me.lblActiveDebtorExams.TabIndex = 1214
        Me.lblActiveDebtorExams.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdPossDebtorExams
        '
        Me.cmdPossDebtorExams.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPossDebtorExams.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPossDebtorExams.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPossDebtorExams.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPossDebtorExams.Location = New System.Drawing.Point(101, 251)
        Me.cmdPossDebtorExams.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPossDebtorExams.Name = "cmdPossDebtorExams"
        Me.cmdPossDebtorExams.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPossDebtorExams.Size = New System.Drawing.Size(188, 38)
        Me.cmdPossDebtorExams.TabIndex = 1219
        Me.cmdPossDebtorExams.TabStop = False
        Me.cmdPossDebtorExams.Text = "Possible Debtor Exams"
        Me.cmdPossDebtorExams.UseVisualStyleBackColor = True
        '
        'lblPossDebtorExams1
        '
        Me.lblPossDebtorExams1.BackColor = System.Drawing.SystemColors.Info
        Me.lblPossDebtorExams1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPossDebtorExams1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPossDebtorExams1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossDebtorExams1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPossDebtorExams1.Location = New System.Drawing.Point(14, 258)
        Me.lblPossDebtorExams1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPossDebtorExams1.Name = "lblPossDebtorExams1"
        Me.lblPossDebtorExams1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPossDebtorExams1.Size = New System.Drawing.Size(75, 24)
        Me.lblPossDebtorExams1.TabIndex = 1217
        Me.lblPossDebtorExams1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Line05
        '
        Me.Line05.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line05.Location = New System.Drawing.Point(6, 242)
        Me.Line05.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line05.Name = "Line05"
        Me.Line05.Size = New System.Drawing.Size(763, 2)
        Me.Line05.TabIndex = 1221
        '
        'cmdLatePayments
        '
        Me.cmdLatePayments.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLatePayments.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLatePayments.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLatePayments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLatePayments.Location = New System.Drawing.Point(405, 304)
        Me.cmdLatePayments.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLatePayments.Name = "cmdLatePayments"
        Me.cmdLatePayments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLatePayments.Size = New System.Drawing.Size(188, 38)
        Me.cmdLatePayments.TabIndex = 1224
        Me.cmdLatePayments.TabStop = False
        Me.cmdLatePayments.Text = "Late Payments"
        Me.cmdLatePayments.UseVisualStyleBackColor = True
        '
        'lblLatePayments
        '
        Me.lblLatePayments.BackColor = System.Drawing.SystemColors.Info
        Me.lblLatePayments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLatePayments.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLatePayments.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatePayments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLatePayments.Location = New System.Drawing.Point(318, 310)
        Me.lblLatePayments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLatePayments.Name = "lblLatePayments"
        Me.lblLatePayments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLatePayments.Size = New System.Drawing.Size(75, 24)
        Me.lblLatePayments.TabIndex = 1222
        Me.lblLatePayments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstPossGarnishments
        '
        Me.lstPossGarnishments.BackColor = System.Drawing.SystemColors.Window
        Me.lstPossGarnishments.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstPossGarnishments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPossGarnishments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstPossGarnishments.ItemHeight = 17
        Me.lstPossGarnishments.Location = New System.Drawing.Point(15, 540)
        Me.lstPossGarnishments.Margin = New System.Windows.Forms.Padding(4)
        Me.lstPossGarnishments.Name = "lstPossGarnishments"
        Me.lstPossGarnishments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstPossGarnishments.Size = New System.Drawing.Size(1220, 327)
        Me.lstPossGarnishments.Sorted = True
        Me.lstPossGarnishments.TabIndex = 1225
        Me.lstPossGarnishments.TabStop = False
        Me.lstPossGarnishments.Visible = False
        '
        'lstLatePayments
        '
        Me.lstLatePayments.BackColor = System.Drawing.SystemColors.Window
        Me.lstLatePayments.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstLatePayments.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLatePayments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstLatePayments.ItemHeight = 17
        Me.lstLatePayments.Location = New System.Drawing.Point(15, 540)
        Me.lstLatePayments.Margin = New System.Windows.Forms.Padding(4)
        Me.lstLatePayments.Name = "lstLatePayments"
        Me.lstLatePayments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstLatePayments.Size = New System.Drawing.Size(1220, 327)
        Me.lstLatePayments.Sorted = True
        Me.lstLatePayments.TabIndex = 1226
        Me.lstLatePayments.TabStop = False
        Me.lstLatePayments.Visible = False
        '
        'lstDebtorExams
        '
        Me.lstDebtorExams.BackColor = System.Drawing.SystemColors.Window
        Me.lstDebtorExams.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDebtorExams.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDebtorExams.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstDebtorExams.ItemHeight = 17
        Me.lstDebtorExams.Location = New System.Drawing.Point(15, 540)
        Me.lstDebtorExams.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDebtorExams.Name = "lstDebtorExams"
        Me.lstDebtorExams.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstDebtorExams.Size = New System.Drawing.Size(1220, 327)
        Me.lstDebtorExams.TabIndex = 1227
        Me.lstDebtorExams.TabStop = False
        Me.lstDebtorExams.Visible = False
        '
        'lstPossDebtorExams
        '
        Me.lstPossDebtorExams.BackColor = System.Drawing.SystemColors.Window
        Me.lstPossDebtorExams.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstPossDebtorExams.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPossDebtorExams.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstPossDebtorExams.ItemHeight = 17
        Me.lstPossDebtorExams.Location = New System.Drawing.Point(15, 540)
        Me.lstPossDebtorExams.Margin = New System.Windows.Forms.Padding(4)
        Me.lstPossDebtorExams.Name = "lstPossDebtorExams"
        Me.lstPossDebtorExams.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstPossDebtorExams.Size = New System.Drawing.Size(1220, 327)
        Me.lstPossDebtorExams.TabIndex = 1228
        Me.lstPossDebtorExams.TabStop = False
        Me.lstPossDebtorExams.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(6, 189)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(762, 4)
        Me.Label1.TabIndex = 1230
        '
        'lblVerifyAddresses1
        '
        Me.lblVerifyAddresses1.BackColor = System.Drawing.SystemColors.Info
        Me.lblVerifyAddresses1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVerifyAddresses1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVerifyAddresses1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerifyAddresses1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVerifyAddresses1.Location = New System.Drawing.Point(649, 362)
        Me.lblVerifyAddresses1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVerifyAddresses1.Name = "lblVerifyAddresses1"
        Me.lblVerifyAddresses1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVerifyAddresses1.Size = New System.Drawing.Size(75, 24)
        Me.lblVerifyAddresses1.TabIndex = 1231
        Me.lblVerifyAddresses1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstVerifyAddresses
        '
        Me.lstVerifyAddresses.BackColor = System.Drawing.SystemColors.Window
        Me.lstVerifyAddresses.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstVerifyAddresses.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstVerifyAddresses.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstVerifyAddresses.ItemHeight = 17
        Me.lstVerifyAddresses.Location = New System.Drawing.Point(15, 540)
        Me.lstVerifyAddresses.Margin = New System.Windows.Forms.Padding(4)
        Me.lstVerifyAddresses.Name = "lstVerifyAddresses"
        Me.lstVerifyAddresses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstVerifyAddresses.Size = New System.Drawing.Size(1220, 327)
        Me.lstVerifyAddresses.Sorted = True
        Me.lstVerifyAddresses.TabIndex = 1234
        Me.lstVerifyAddresses.TabStop = False
        Me.lstVerifyAddresses.Visible = False
        '
        'lblNeedToPrint
        '
        Me.lblNeedToPrint.BackColor = System.Drawing.SystemColors.Info
        Me.lblNeedToPrint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNeedToPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNeedToPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNeedToPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNeedToPrint.Location = New System.Drawing.Point(270, 24)
        Me.lblNeedToPrint.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNeedToPrint.Name = "lblNeedToPrint"
        Me.lblNeedToPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNeedToPrint.Size = New System.Drawing.Size(75, 24)
        Me.lblNeedToPrint.TabIndex = 1498
        Me.lblNeedToPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(6, 458)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1238, 4)
        Me.Label2.TabIndex = 1499
        '
        'cmdExpiringSOL
        '
        Me.cmdExpiringSOL.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExpiringSOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExpiringSOL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExpiringSOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExpiringSOL.Location = New System.Drawing.Point(101, 356)
        Me.cmdExpiringSOL.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExpiringSOL.Name = "cmdExpiringSOL"
        Me.cmdExpiringSOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExpiringSOL.Size = New System.Drawing.Size(188, 38)
        Me.cmdExpiringSOL.TabIndex = 1502
        Me.cmdExpiringSOL.TabStop = False
        Me.cmdExpiringSOL.Text = "Expiring SOL"
        Me.cmdExpiringSOL.UseVisualStyleBackColor = True
        '
        'lblSOLDue
        '
        Me.lblSOLDue.BackColor = System.Drawing.SystemColors.Info
        Me.lblSOLDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSOLDue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOLDue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOLDue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSOLDue.Location = New System.Drawing.Point(14, 362)
        Me.lblSOLDue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSOLDue.Name = "lblSOLDue"
        Me.lblSOLDue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOLDue.Size = New System.Drawing.Size(75, 24)
        Me.lblSOLDue.TabIndex = 1500
        Me.lblSOLDue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdExpiringAgreements
        '
        Me.cmdExpiringAgreements.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExpiringAgreements.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExpiringAgreements.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExpiringAgreements.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExpiringAgreements.Location = New System.Drawing.Point(101, 409)
        Me.cmdExpiringAgreements.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExpiringAgreements.Name = "cmdExpiringAgreements"
        Me.cmdExpiringAgreements.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExpiringAgreements.Size = New System.Drawing.Size(188, 38)
        Me.cmdExpiringAgreements.TabIndex = 1505
        Me.cmdExpiringAgreements.TabStop = False
        Me.cmdExpiringAgreements.Text = "Expiring Agreements"
        Me.cmdExpiringAgreements.UseVisualStyleBackColor = True
        '
        'lblAgreementsDue
        '
        Me.lblAgreementsDue.BackColor = System.Drawing.SystemColors.Info
        Me.lblAgreementsDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAgreementsDue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAgreementsDue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgreementsDue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAgreementsDue.Location = New System.Drawing.Point(14, 415)
        Me.lblAgreementsDue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAgreementsDue.Name = "lblAgreementsDue"
        Me.lblAgreementsDue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAgreementsDue.Size = New System.Drawing.Size(75, 24)
        Me.lblAgreementsDue.TabIndex = 1503
        Me.lblAgreementsDue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstExpiringSOL
        '
        Me.lstExpiringSOL.BackColor = System.Drawing.SystemColors.Window
        Me.lstExpiringSOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstExpiringSOL.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExpiringSOL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstExpiringSOL.ItemHeight = 17
        Me.lstExpiringSOL.Location = New System.Drawing.Point(15, 540)
        Me.lstExpiringSOL.Margin = New System.Windows.Forms.Padding(4)
        Me.lstExpiringSOL.Name = "lstExpiringSOL"
        Me.lstExpiringSOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstExpiringSOL.Size = New System.Drawing.Size(1220, 327)
        Me.lstExpiringSOL.TabIndex = 1506
        Me.lstExpiringSOL.TabStop = False
        Me.lstExpiringSOL.Visible = False
        '
        'lstExpiringAgreements
        '
        Me.lstExpiringAgreements.BackColor = System.Drawing.SystemColors.Window
        Me.lstExpiringAgreements.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstExpiringAgreements.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExpiringAgreements.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstExpiringAgreements.ItemHeight = 17
        Me.lstExpiringAgreements.Location = New System.Drawing.Point(15, 540)
        Me.lstExpiringAgreements.Margin = New System.Windows.Forms.Padding(4)
        Me.lstExpiringAgreements.Name = "lstExpiringAgreements"
        Me.lstExpiringAgreements.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstExpiringAgreements.Size = New System.Drawing.Size(1220, 327)
        Me.lstExpiringAgreements.TabIndex = 1507
        Me.lstExpiringAgreements.TabStop = False
        Me.lstExpiringAgreements.Visible = False
        '
        'cmdContractsOut
        '
        Me.cmdContractsOut.BackColor = System.Drawing.SystemColors.Control
        Me.cmdContractsOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdContractsOut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContractsOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdContractsOut.Location = New System.Drawing.Point(101, 199)
        Me.cmdContractsOut.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdContractsOut.Name = "cmdContractsOut"
        Me.cmdContractsOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdContractsOut.Size = New System.Drawing.Size(188, 38)
        Me.cmdContractsOut.TabIndex = 1512
        Me.cmdContractsOut.TabStop = False
        Me.cmdContractsOut.Text = "Contracts Out"
        Me.cmdContractsOut.UseVisualStyleBackColor = True
        '
        'lblContractsOut
        '
        Me.lblContractsOut.BackColor = System.Drawing.SystemColors.Info
        Me.lblContractsOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblContractsOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblContractsOut.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContractsOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContractsOut.Location = New System.Drawing.Point(14, 205)
        Me.lblContractsOut.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblContractsOut.Name = "lblContractsOut"
        Me.lblContractsOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContractsOut.Size = New System.Drawing.Size(75, 24)
        Me.lblContractsOut.TabIndex = 1510
        Me.lblContractsOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstContractsOut
        '
        Me.lstContractsOut.BackColor = System.Drawing.SystemColors.Window
        Me.lstContractsOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstContractsOut.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstContractsOut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstContractsOut.ItemHeight = 17
        Me.lstContractsOut.Location = New System.Drawing.Point(15, 540)
        Me.lstContractsOut.Margin = New System.Windows.Forms.Padding(4)
        Me.lstContractsOut.Name = "lstContractsOut"
        Me.lstContractsOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstContractsOut.Size = New System.Drawing.Size(1220, 327)
        Me.lstContractsOut.TabIndex = 1513
        Me.lstContractsOut.TabStop = False
        Me.lstContractsOut.Visible = False
        '
        'chkVerifyLeave
        '
        Me.chkVerifyLeave.BackColor = System.Drawing.Color.Transparent
        Me.chkVerifyLeave.Enabled = False
        Me.chkVerifyLeave.Location = New System.Drawing.Point(616, 300)
        Me.chkVerifyLeave.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVerifyLeave.Name = "chkVerifyLeave"
        Me.chkVerifyLeave.Size = New System.Drawing.Size(144, 50)
        Me.chkVerifyLeave.TabIndex = 1517
        Me.chkVerifyLeave.Text = "Update Address Dates on Close"
        Me.chkVerifyLeave.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(260, 80)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 99)
        Me.Label4.TabIndex = 1518
        '
        'cmdPrintE
        '
        Me.cmdPrintE.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintE.Location = New System.Drawing.Point(262, 79)
        Me.cmdPrintE.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPrintE.Name = "cmdPrintE"
        Me.cmdPrintE.Size = New System.Drawing.Size(89, 51)
        Me.cmdPrintE.TabIndex = 1519
        Me.cmdPrintE.TabStop = False
        Me.cmdPrintE.Text = "Print Envelopes"
        Me.cmdPrintE.UseVisualStyleBackColor = True
        '
        'cmdPrintL
        '
        Me.cmdPrintL.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintL.Location = New System.Drawing.Point(262, 132)
        Me.cmdPrintL.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPrintL.Name = "cmdPrintL"
        Me.cmdPrintL.Size = New System.Drawing.Size(89, 51)
        Me.cmdPrintL.TabIndex = 1520
        Me.cmdPrintL.TabStop = False
        Me.cmdPrintL.Text = "Print Labels"
        Me.cmdPrintL.UseVisualStyleBackColor = True
        '
        'lblRegularPaper
        '
        Me.lblRegularPaper.BackColor = System.Drawing.SystemColors.Info
        Me.lblRegularPaper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRegularPaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRegularPaper.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegularPaper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegularPaper.Location = New System.Drawing.Point(204, 85)
        Me.lblRegularPaper.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRegularPaper.Name = "lblRegularPaper"
        Me.lblRegularPaper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRegularPaper.Size = New System.Drawing.Size(50, 24)
        Me.lblRegularPaper.TabIndex = 1521
        Me.lblRegularPaper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPerforatedPaper
        '
        Me.lblPerforatedPaper.BackColor = System.Drawing.SystemColors.Info
        Me.lblPerforatedPaper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPerforatedPaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPerforatedPaper.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerforatedPaper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPerforatedPaper.Location = New System.Drawing.Point(204, 120)
        Me.lblPerforatedPaper.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPerforatedPaper.Name = "lblPerforatedPaper"
        Me.lblPerforatedPaper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPerforatedPaper.Size = New System.Drawing.Size(50, 24)
        Me.lblPerforatedPaper.TabIndex = 1522
        Me.lblPerforatedPaper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOtherPaper
        '
        Me.lblOtherPaper.BackColor = System.Drawing.SystemColors.Info
        Me.lblOtherPaper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOtherPaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOtherPaper.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherPaper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOtherPaper.Location = New System.Drawing.Point(204, 155)
        Me.lblOtherPaper.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOtherPaper.Name = "lblOtherPaper"
        Me.lblOtherPaper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOtherPaper.Size = New System.Drawing.Size(50, 24)
        Me.lblOtherPaper.TabIndex = 1523
        Me.lblOtherPaper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWIPDue
        '
        Me.lblWIPDue.BackColor = System.Drawing.SystemColors.Info
        Me.lblWIPDue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWIPDue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWIPDue.Location = New System.Drawing.Point(308, 205)
        Me.lblWIPDue.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWIPDue.Name = "lblWIPDue"
        Me.lblWIPDue.Size = New System.Drawing.Size(55, 24)
        Me.lblWIPDue.TabIndex = 1526
        Me.lblWIPDue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstWIP
        '
        Me.lstWIP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstWIP.FormattingEnabled = True
        Me.lstWIP.ItemHeight = 17
        Me.lstWIP.Location = New System.Drawing.Point(15, 540)
        Me.lstWIP.Margin = New System.Windows.Forms.Padding(4)
        Me.lstWIP.Name = "lstWIP"
        Me.lstWIP.Size = New System.Drawing.Size(1220, 327)
        Me.lstWIP.TabIndex = 1524
        Me.lstWIP.TabStop = False
        Me.lstWIP.Visible = False
        '
        'cmdWIP
        '
        Me.cmdWIP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWIP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWIP.Location = New System.Drawing.Point(375, 199)
        Me.cmdWIP.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdWIP.Name = "cmdWIP"
        Me.cmdWIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWIP.Size = New System.Drawing.Size(168, 38)
        Me.cmdWIP.TabIndex = 1527
        Me.cmdWIP.TabStop = False
        Me.cmdWIP.Text = "Last Date Worked"
        Me.cmdWIP.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmdCancel)
        Me.Panel2.Controls.Add(Me.ProgressBar2)
        Me.Panel2.Controls.Add(Me.Label578)
        Me.Panel2.Location = New System.Drawing.Point(296, 376)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(672, 124)
        Me.Panel2.TabIndex = 1529
        Me.Panel2.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(541, 10)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(112, 44)
        Me.cmdCancel.TabIndex = 80
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(4, 76)
        Me.ProgressBar2.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar2.MarqueeAnimationSpeed = 1
        Me.ProgressBar2.Maximum = 1
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(659, 29)
        Me.ProgressBar2.Step = 1
        Me.ProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar2.TabIndex = 79
        '
        'Label578
        '
        Me.Label578.AutoSize = True
        Me.Label578.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label578.Location = New System.Drawing.Point(4, 26)
        Me.Label578.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label578.Name = "Label578"
        Me.Label578.Size = New System.Drawing.Size(483, 25)
        Me.Label578.TabIndex = 78
        Me.Label578.Text = "This can take a few minutes. Please be patient ..."
        '
        'TimerDelay
        '
        Me.TimerDelay.Interval = 10000
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.cmdCancel1)
        Me.Panel3.Controls.Add(Me.ProgressBar1)
        Me.Panel3.Controls.Add(Me.Label57)
        Me.Panel3.Location = New System.Drawing.Point(392, 366)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(476, 99)
        Me.Panel3.TabIndex = 1530
        Me.Panel3.Visible = False
        '
        'cmdCancel1
        '
        Me.cmdCancel1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel1.Location = New System.Drawing.Point(381, 8)
        Me.cmdCancel1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel1.Name = "cmdCancel1"
        Me.cmdCancel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel1.Size = New System.Drawing.Size(84, 36)
        Me.cmdCancel1.TabIndex = 81
        Me.cmdCancel1.Text = "Cancel"
        Me.cmdCancel1.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.SpringGreen
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 51)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.MarqueeAnimationSpeed = 1
        Me.ProgressBar1.Maximum = 1
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(462, 29)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 79
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(4, 9)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(359, 35)
        Me.Label57.TabIndex = 78
        Me.Label57.Text = "Loading . . .  Please be patient . . ."
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAdmin
        '
        Me.chkAdmin.AutoSize = True
        Me.chkAdmin.BackColor = System.Drawing.Color.Transparent
        Me.chkAdmin.Enabled = False
        Me.chkAdmin.Location = New System.Drawing.Point(852, 94)
        Me.chkAdmin.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(230, 21)
        Me.chkAdmin.TabIndex = 1531
        Me.chkAdmin.Text = "Administrator – See all Accounts"
        Me.chkAdmin.UseVisualStyleBackColor = False
        Me.chkAdmin.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(1240, 184)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(4, 688)
        Me.Label6.TabIndex = 1532
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.Enabled = False
        Me.cmdReset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(774, 86)
        Me.cmdReset.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(72, 35)
        Me.cmdReset.TabIndex = 1533
        Me.cmdReset.Text = "Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        Me.cmdReset.Visible = False
        '
        'chkDefault
        '
        Me.chkDefault.AutoSize = True
        Me.chkDefault.BackColor = System.Drawing.Color.Transparent
        Me.chkDefault.Enabled = False
        Me.chkDefault.Location = New System.Drawing.Point(852, 69)
        Me.chkDefault.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(206, 21)
        Me.chkDefault.TabIndex = 1534
        Me.chkDefault.Text = "Set Administrator as Default"
        Me.chkDefault.UseVisualStyleBackColor = False
        Me.chkDefault.Visible = False
        '
        'cmdGetData
        '
        Me.cmdGetData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetData.Location = New System.Drawing.Point(834, 409)
        Me.cmdGetData.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGetData.Name = "cmdGetData"
        Me.cmdGetData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetData.Size = New System.Drawing.Size(275, 38)
        Me.cmdGetData.TabIndex = 1535
        Me.cmdGetData.TabStop = False
        Me.cmdGetData.Text = "Get Merge Data For Verify Letters"
        Me.cmdGetData.UseVisualStyleBackColor = True
        '
        'txtPopChange
        '
        Me.txtPopChange.Location = New System.Drawing.Point(1042, 36)
        Me.txtPopChange.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPopChange.Name = "txtPopChange"
        Me.txtPopChange.Size = New System.Drawing.Size(30, 22)
        Me.txtPopChange.TabIndex = 1536
        Me.txtPopChange.Visible = False
        '
        'chkSeeIndy
        '
        Me.chkSeeIndy.AutoSize = True
        Me.chkSeeIndy.BackColor = System.Drawing.Color.Transparent
        Me.chkSeeIndy.Enabled = False
        Me.chkSeeIndy.Location = New System.Drawing.Point(852, 119)
        Me.chkSeeIndy.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSeeIndy.Name = "chkSeeIndy"
        Me.chkSeeIndy.Size = New System.Drawing.Size(204, 21)
        Me.chkSeeIndy.TabIndex = 1537
        Me.chkSeeIndy.Text = "See Independent Collectors"
        Me.chkSeeIndy.UseVisualStyleBackColor = False
        Me.chkSeeIndy.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(766, 184)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(478, 4)
        Me.Label9.TabIndex = 1538
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(15, 56)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(314, 16)
        Me.Label10.TabIndex = 1539
        Me.Label10.Text = "You must print envelopes prior to printing letters."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Cyan
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lstDB)
        Me.Panel1.Location = New System.Drawing.Point(380, 334)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 199)
        Me.Panel1.TabIndex = 1543
        Me.Panel1.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 21)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(458, 39)
        Me.Label11.TabIndex = 182
        Me.Label11.Text = "Select which database you want to look at:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstDB
        '
        Me.lstDB.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDB.FormattingEnabled = True
        Me.lstDB.ItemHeight = 17
        Me.lstDB.Location = New System.Drawing.Point(36, 66)
        Me.lstDB.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDB.Name = "lstDB"
        Me.lstDB.Size = New System.Drawing.Size(404, 106)
        Me.lstDB.TabIndex = 137
        Me.lstDB.TabStop = False
        '
        'cmdMarkAllDebtors
        '
        Me.cmdMarkAllDebtors.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarkAllDebtors.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMarkAllDebtors.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarkAllDebtors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarkAllDebtors.Location = New System.Drawing.Point(1081, 96)
        Me.cmdMarkAllDebtors.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdMarkAllDebtors.Name = "cmdMarkAllDebtors"
        Me.cmdMarkAllDebtors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMarkAllDebtors.Size = New System.Drawing.Size(149, 38)
        Me.cmdMarkAllDebtors.TabIndex = 1544
        Me.cmdMarkAllDebtors.TabStop = False
        Me.cmdMarkAllDebtors.Text = "Mark All Debtors"
        Me.cmdMarkAllDebtors.UseVisualStyleBackColor = True
        Me.cmdMarkAllDebtors.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(779, 28)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(238, 19)
        Me.Label12.TabIndex = 1545
        Me.Label12.Text = "Step 1 of 4      Record 1  of  1"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.Visible = False
        '
        'TimerSync
        '
        Me.TimerSync.Interval = 20000
        '
        'cboAccountStatus
        '
        Me.cboAccountStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccountStatus.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAccountStatus.FormattingEnabled = True
        Me.cboAccountStatus.Location = New System.Drawing.Point(390, 155)
        Me.cboAccountStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.cboAccountStatus.MaxDropDownItems = 15
        Me.cboAccountStatus.Name = "cboAccountStatus"
        Me.cboAccountStatus.Size = New System.Drawing.Size(342, 27)
        Me.cboAccountStatus.Sorted = True
        Me.cboAccountStatus.TabIndex = 1550
        Me.cboAccountStatus.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(765, 388)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(479, 4)
        Me.Label3.TabIndex = 1551
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(6, 400)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(602, 2)
        Me.Label5.TabIndex = 1551
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(301, 189)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(4, 270)
        Me.Label13.TabIndex = 1552
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(605, 295)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(4, 164)
        Me.Label14.TabIndex = 1553
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(390, 131)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(142, 16)
        Me.Label7.TabIndex = 1554
        Me.Label7.Text = "Other Account Status"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(365, 26)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(392, 81)
        Me.Label8.TabIndex = 1555
        Me.Label8.Text = resources.GetString("Label8.Text")
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdReviewReset
        '
        Me.cmdReviewReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReviewReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReviewReset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReviewReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReviewReset.Location = New System.Drawing.Point(609, 111)
        Me.cmdReviewReset.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdReviewReset.Name = "cmdReviewReset"
        Me.cmdReviewReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReviewReset.Size = New System.Drawing.Size(94, 35)
        Me.cmdReviewReset.TabIndex = 1556
        Me.cmdReviewReset.TabStop = False
        Me.cmdReviewReset.Text = "Reset"
        Me.cmdReviewReset.UseVisualStyleBackColor = True
        '
        'cmdMarkCancel
        '
        Me.cmdMarkCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarkCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMarkCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarkCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarkCancel.Location = New System.Drawing.Point(874, 52)
        Me.cmdMarkCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdMarkCancel.Name = "cmdMarkCancel"
        Me.cmdMarkCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMarkCancel.Size = New System.Drawing.Size(108, 38)
        Me.cmdMarkCancel.TabIndex = 1557
        Me.cmdMarkCancel.TabStop = False
        Me.cmdMarkCancel.Text = "Cancel"
        Me.cmdMarkCancel.UseVisualStyleBackColor = True
        Me.cmdMarkCancel.Visible = False
        '
        'TimerUser
        '
        Me.TimerUser.Interval = 6000
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(365, 88)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(43, 24)
        Me.RichTextBox1.TabIndex = 1558
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'lblWIPHead
        '
        Me.lblWIPHead.BackColor = System.Drawing.Color.Transparent
        Me.lblWIPHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWIPHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWIPHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWIPHead.ForeColor = System.Drawing.Color.Black
        Me.lblWIPHead.Location = New System.Drawing.Point(14, 500)
        Me.lblWIPHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWIPHead.Name = "lblWIPHead"
        Me.lblWIPHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWIPHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblWIPHead.TabIndex = 1574
        Me.lblWIPHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWIPHead.Visible = False
        '
        'lblReviewHead
        '
        Me.lblReviewHead.BackColor = System.Drawing.Color.Transparent
        Me.lblReviewHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReviewHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReviewHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReviewHead.ForeColor = System.Drawing.Color.Black
        Me.lblReviewHead.Location = New System.Drawing.Point(14, 500)
        Me.lblReviewHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReviewHead.Name = "lblReviewHead"
        Me.lblReviewHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReviewHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblReviewHead.TabIndex = 1575
        Me.lblReviewHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExpiringSOLHead
        '
        Me.lblExpiringSOLHead.BackColor = System.Drawing.Color.Transparent
        Me.lblExpiringSOLHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExpiringSOLHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExpiringSOLHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiringSOLHead.ForeColor = System.Drawing.Color.Black
        Me.lblExpiringSOLHead.Location = New System.Drawing.Point(14, 500)
        Me.lblExpiringSOLHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExpiringSOLHead.Name = "lblExpiringSOLHead"
        Me.lblExpiringSOLHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExpiringSOLHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblExpiringSOLHead.TabIndex = 1576
        Me.lblExpiringSOLHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblExpiringSOLHead.Visible = False
        '
        'lblExpiringAgreementsHead
        '
        Me.lblExpiringAgreementsHead.BackColor = System.Drawing.Color.Transparent
        Me.lblExpiringAgreementsHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExpiringAgreementsHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExpiringAgreementsHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiringAgreementsHead.ForeColor = System.Drawing.Color.Black
        Me.lblExpiringAgreementsHead.Location = New System.Drawing.Point(14, 500)
        Me.lblExpiringAgreementsHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExpiringAgreementsHead.Name = "lblExpiringAgreementsHead"
        Me.lblExpiringAgreementsHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExpiringAgreementsHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblExpiringAgreementsHead.TabIndex = 1577
        Me.lblExpiringAgreementsHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblExpiringAgreementsHead.Visible = False
        '
        'lblContractsOutHead
        '
        Me.lblContractsOutHead.BackColor = System.Drawing.Color.Transparent
        Me.lblContractsOutHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblContractsOutHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblContractsOutHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContractsOutHead.ForeColor = System.Drawing.Color.Black
        Me.lblContractsOutHead.Location = New System.Drawing.Point(14, 500)
        Me.lblContractsOutHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblContractsOutHead.Name = "lblContractsOutHead"
        Me.lblContractsOutHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContractsOutHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblContractsOutHead.TabIndex = 1578
        Me.lblContractsOutHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblContractsOutHead.Visible = False
        '
        'lblDebtorExamsHead
        '
        Me.lblDebtorExamsHead.BackColor = System.Drawing.Color.Transparent
        Me.lblDebtorExamsHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDebtorExamsHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDebtorExamsHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebtorExamsHead.ForeColor = System.Drawing.Color.Black
        Me.lblDebtorExamsHead.Location = New System.Drawing.Point(14, 500)
        Me.lblDebtorExamsHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDebtorExamsHead.Name = "lblDebtorExamsHead"
        Me.lblDebtorExamsHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDebtorExamsHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblDebtorExamsHead.TabIndex = 1579
        Me.lblDebtorExamsHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDebtorExamsHead.Visible = False
        '
        'lblMarkedDebtorHead
        '
        Me.lblMarkedDebtorHead.BackColor = System.Drawing.Color.Transparent
        Me.lblMarkedDebtorHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMarkedDebtorHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMarkedDebtorHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkedDebtorHead.ForeColor = System.Drawing.Color.Black
        Me.lblMarkedDebtorHead.Location = New System.Drawing.Point(14, 500)
        Me.lblMarkedDebtorHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMarkedDebtorHead.Name = "lblMarkedDebtorHead"
        Me.lblMarkedDebtorHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMarkedDebtorHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblMarkedDebtorHead.TabIndex = 1580
        Me.lblMarkedDebtorHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMarkedDebtorHead.Visible = False
        '
        'lblPossGarnishmentsHead
        '
        Me.lblPossGarnishmentsHead.BackColor = System.Drawing.Color.Transparent
        Me.lblPossGarnishmentsHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPossGarnishmentsHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPossGarnishmentsHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossGarnishmentsHead.ForeColor = System.Drawing.Color.Black
        Me.lblPossGarnishmentsHead.Location = New System.Drawing.Point(14, 500)
        Me.lblPossGarnishmentsHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPossGarnishmentsHead.Name = "lblPossGarnishmentsHead"
        Me.lblPossGarnishmentsHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPossGarnishmentsHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblPossGarnishmentsHead.TabIndex = 1581
        Me.lblPossGarnishmentsHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPossGarnishmentsHead.Visible = False
        '
        'lblPossDebtorExamsHead
        '
        Me.lblPossDebtorExamsHead.BackColor = System.Drawing.Color.Transparent
        Me.lblPossDebtorExamsHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPossDebtorExamsHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPossDebtorExamsHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPossDebtorExamsHead.ForeColor = System.Drawing.Color.Black
        Me.lblPossDebtorExamsHead.Location = New System.Drawing.Point(14, 500)
        Me.lblPossDebtorExamsHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPossDebtorExamsHead.Name = "lblPossDebtorExamsHead"
        Me.lblPossDebtorExamsHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPossDebtorExamsHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblPossDebtorExamsHead.TabIndex = 1582
        Me.lblPossDebtorExamsHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPossDebtorExamsHead.Visible = False
        '
        'lblVerifyAddressesHead
        '
        Me.lblVerifyAddressesHead.BackColor = System.Drawing.Color.Transparent
        Me.lblVerifyAddressesHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVerifyAddressesHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVerifyAddressesHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerifyAddressesHead.ForeColor = System.Drawing.Color.Black
        Me.lblVerifyAddressesHead.Location = New System.Drawing.Point(14, 500)
        Me.lblVerifyAddressesHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVerifyAddressesHead.Name = "lblVerifyAddressesHead"
        Me.lblVerifyAddressesHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVerifyAddressesHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblVerifyAddressesHead.TabIndex = 1583
        Me.lblVerifyAddressesHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVerifyAddressesHead.Visible = False
        '
        'lblLatePaymentsHead
        '
        Me.lblLatePaymentsHead.BackColor = System.Drawing.Color.Transparent
        Me.lblLatePaymentsHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLatePaymentsHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLatePaymentsHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatePaymentsHead.ForeColor = System.Drawing.Color.Black
        Me.lblLatePaymentsHead.Location = New System.Drawing.Point(14, 500)
        Me.lblLatePaymentsHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLatePaymentsHead.Name = "lblLatePaymentsHead"
        Me.lblLatePaymentsHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLatePaymentsHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblLatePaymentsHead.TabIndex = 1584
        Me.lblLatePaymentsHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLatePaymentsHead.Visible = False
        '
        'lblGarnishmentHead
        '
        Me.lblGarnishmentHead.BackColor = System.Drawing.Color.Transparent
        Me.lblGarnishmentHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGarnishmentHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGarnishmentHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarnishmentHead.ForeColor = System.Drawing.Color.Black
        Me.lblGarnishmentHead.Location = New System.Drawing.Point(14, 500)
        Me.lblGarnishmentHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGarnishmentHead.Name = "lblGarnishmentHead"
        Me.lblGarnishmentHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGarnishmentHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblGarnishmentHead.TabIndex = 1585
        Me.lblGarnishmentHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGarnishmentHead.Visible = False
        '
        'lblMarkedAccountHead
        '
        Me.lblMarkedAccountHead.BackColor = System.Drawing.Color.Transparent
        Me.lblMarkedAccountHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMarkedAccountHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMarkedAccountHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkedAccountHead.ForeColor = System.Drawing.Color.Black
        Me.lblMarkedAccountHead.Location = New System.Drawing.Point(14, 500)
        Me.lblMarkedAccountHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMarkedAccountHead.Name = "lblMarkedAccountHead"
        Me.lblMarkedAccountHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMarkedAccountHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblMarkedAccountHead.TabIndex = 1586
        Me.lblMarkedAccountHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMarkedAccountHead.Visible = False
        '
        'lblMarkedCreditorHead
        '
        Me.lblMarkedCreditorHead.BackColor = System.Drawing.Color.Transparent
        Me.lblMarkedCreditorHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMarkedCreditorHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMarkedCreditorHead.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarkedCreditorHead.ForeColor = System.Drawing.Color.Black
        Me.lblMarkedCreditorHead.Location = New System.Drawing.Point(14, 500)
        Me.lblMarkedCreditorHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMarkedCreditorHead.Name = "lblMarkedCreditorHead"
        Me.lblMarkedCreditorHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMarkedCreditorHead.Size = New System.Drawing.Size(1221, 28)
        Me.lblMarkedCreditorHead.TabIndex = 1587
        Me.lblMarkedCreditorHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMarkedCreditorHead.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'lstWhoAssigned
        '
        Me.lstWhoAssigned.BackColor = System.Drawing.SystemColors.Window
        Me.lstWhoAssigned.Enabled = False
        Me.lstWhoAssigned.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstWhoAssigned.FormattingEnabled = True
        Me.lstWhoAssigned.Location = New System.Drawing.Point(776, 148)
        Me.lstWhoAssigned.Margin = New System.Windows.Forms.Padding(4)
        Me.lstWhoAssigned.MaxDropDownItems = 20
        Me.lstWhoAssigned.Name = "lstWhoAssigned"
        Me.lstWhoAssigned.Size = New System.Drawing.Size(186, 28)
        Me.lstWhoAssigned.Sorted = True
        Me.lstWhoAssigned.TabIndex = 1651
        Me.lstWhoAssigned.TabStop = False
        Me.lstWhoAssigned.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(970, 154)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 1652
        Me.Label15.Text = "Select User"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label15.Visible = False
        '
        'lblAccountStatus
        '
        Me.lblAccountStatus.BackColor = System.Drawing.SystemColors.Info
        Me.lblAccountStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAccountStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAccountStatus.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccountStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAccountStatus.Location = New System.Drawing.Point(390, 155)
        Me.lblAccountStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAccountStatus.Name = "lblAccountStatus"
        Me.lblAccountStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAccountStatus.Size = New System.Drawing.Size(313, 28)
        Me.lblAccountStatus.TabIndex = 1653
        Me.lblAccountStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkWithOutReviews
        '
        Me.chkWithOutReviews.AutoSize = True
        Me.chkWithOutReviews.BackColor = System.Drawing.Color.Transparent
        Me.chkWithOutReviews.Checked = True
        Me.chkWithOutReviews.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWithOutReviews.Location = New System.Drawing.Point(555, 209)
        Me.chkWithOutReviews.Margin = New System.Windows.Forms.Padding(4)
        Me.chkWithOutReviews.Name = "chkWithOutReviews"
        Me.chkWithOutReviews.Size = New System.Drawing.Size(134, 21)
        Me.chkWithOutReviews.TabIndex = 1654
        Me.chkWithOutReviews.Text = "Without Reviews"
        Me.chkWithOutReviews.UseVisualStyleBackColor = False
        '
        'cmdReset1
        '
        Me.cmdReset1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset1.Enabled = False
        Me.cmdReset1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset1.Location = New System.Drawing.Point(688, 200)
        Me.cmdReset1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdReset1.Name = "cmdReset1"
        Me.cmdReset1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset1.Size = New System.Drawing.Size(72, 35)
        Me.cmdReset1.TabIndex = 1655
        Me.cmdReset1.Text = "Reset"
        Me.cmdReset1.UseVisualStyleBackColor = True
        '
        'chkFutureReviews
        '
        Me.chkFutureReviews.AutoSize = True
        Me.chkFutureReviews.BackColor = System.Drawing.Color.Transparent
        Me.chkFutureReviews.Location = New System.Drawing.Point(555, 261)
        Me.chkFutureReviews.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFutureReviews.Name = "chkFutureReviews"
        Me.chkFutureReviews.Size = New System.Drawing.Size(127, 21)
        Me.chkFutureReviews.TabIndex = 1656
        Me.chkFutureReviews.Text = "Future Reviews"
        Me.chkFutureReviews.UseVisualStyleBackColor = False
        Me.chkFutureReviews.Visible = False
        '
        'cmdReset2
        '
        Me.cmdReset2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset2.Enabled = False
        Me.cmdReset2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset2.Location = New System.Drawing.Point(688, 252)
        Me.cmdReset2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdReset2.Name = "cmdReset2"
        Me.cmdReset2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset2.Size = New System.Drawing.Size(72, 35)
        Me.cmdReset2.TabIndex = 1657
        Me.cmdReset2.Text = "Reset"
        Me.cmdReset2.UseVisualStyleBackColor = True
        Me.cmdReset2.Visible = False
        '
        'frmRPToDoList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackgroundImage = My.Resources.Resources.lgrey016
        Me.ClientSize = New System.Drawing.Size(1260, 880)
        Me.Controls.Add(Me.cmdReset2)
        Me.Controls.Add(Me.chkFutureReviews)
        Me.Controls.Add(Me.cmdReset1)
        Me.Controls.Add(Me.chkWithOutReviews)
        Me.Controls.Add(Me.lblAccountStatus)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lstWhoAssigned)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.cmdMarkCancel)
        Me.Controls.Add(Me.cmdReviewReset)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboAccountStatus)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdMarkAllDebtors)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.chkSeeIndy)
        Me.Controls.Add(Me.txtPopChange)
        Me.Controls.Add(Me.cmdVerifyAddresses)
        Me.Controls.Add(Me.cmdGetData)
        Me.Controls.Add(Me.chkDefault)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkAdmin)
        Me.Controls.Add(Me.cmdWIP)
        Me.Controls.Add(Me.lblWIPDue)
        Me.Controls.Add(Me.lblOtherPaper)
        Me.Controls.Add(Me.lblPerforatedPaper)
        Me.Controls.Add(Me.lblRegularPaper)
        Me.Controls.Add(Me.cmdPrintL)
        Me.Controls.Add(Me.cmdPrintE)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkVerifyLeave)
        Me.Controls.Add(Me.cmdContractsOut)
        Me.Controls.Add(Me.lblContractsOut)
        Me.Controls.Add(Me.cmdExpiringAgreements)
        Me.Controls.Add(Me.lblAgreementsDue)
        Me.Controls.Add(Me.cmdExpiringSOL)
        Me.Controls.Add(Me.lblSOLDue)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblNeedToPrint)
        Me.Controls.Add(Me.lblVerifyAddresses1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdLatePayments)
        Me.Controls.Add(Me.lblLatePayments)
        Me.Controls.Add(Me.Line05)
        Me.Controls.Add(Me.cmdPossDebtorExams)
        Me.Controls.Add(Me.lblPossDebtorExams1)
        Me.Controls.Add(Me.cmdDebtorExams)
        Me.Controls.Add(Me.lblActiveDebtorExams)
        Me.Controls.Add(Me.cmdPossGarnishments)
        Me.Controls.Add(Me.lblPossGarnishments)
        Me.Controls.Add(Me.cmdGarnishments)
        Me.Controls.Add(Me.lblActiveGarnishments)
        Me.Controls.Add(Me.Line06)
        Me.Controls.Add(Me.cmdGetReview)
        Me.Controls.Add(Me.cmdGetMarked)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblMarkedRecordsHeader)
        Me.Controls.Add(Me.Line03)
        Me.Controls.Add(Me.Line13)
        Me.Controls.Add(Me.Line07)
        Me.Controls.Add(Me.Line12)
        Me.Controls.Add(Me.Line08)
        Me.Controls.Add(Me.Line02)
        Me.Controls.Add(Me.lblReviewsDue)
        Me.Controls.Add(Me.lblWIPHeader)
        Me.Controls.Add(Me.lblPrintingHeader)
        Me.Controls.Add(Me.Line01)
        Me.Controls.Add(Me.cmdPrintOtherPaper)
        Me.Controls.Add(Me.cmdPrintPerforatedPaper)
        Me.Controls.Add(Me.cmdPrintRegularPaper)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.lblContractsOutHead)
        Me.Controls.Add(Me.lblExpiringAgreementsHead)
        Me.Controls.Add(Me.lblExpiringSOLHead)
        Me.Controls.Add(Me.lblReviewHead)
        Me.Controls.Add(Me.lblWIPHead)
        Me.Controls.Add(Me.lblMarkedCreditorHead)
        Me.Controls.Add(Me.lblMarkedAccountHead)
        Me.Controls.Add(Me.lblGarnishmentHead)
        Me.Controls.Add(Me.lblLatePaymentsHead)
        Me.Controls.Add(Me.lblVerifyAddressesHead)
        Me.Controls.Add(Me.lblPossDebtorExamsHead)
        Me.Controls.Add(Me.lblPossGarnishmentsHead)
        Me.Controls.Add(Me.lblMarkedDebtorHead)
        Me.Controls.Add(Me.lblDebtorExamsHead)
        Me.Controls.Add(Me.lstReview)
        Me.Controls.Add(Me.lstGarnishment)
        Me.Controls.Add(Me.lstVerifyAddresses)
        Me.Controls.Add(Me.lstWIP)
        Me.Controls.Add(Me.lstMarked)
        Me.Controls.Add(Me.lstLatePayments)
        Me.Controls.Add(Me.lstContractsOut)
        Me.Controls.Add(Me.lstExpiringAgreements)
        Me.Controls.Add(Me.lstExpiringSOL)
        Me.Controls.Add(Me.lstPossGarnishments)
        Me.Controls.Add(Me.lstPossDebtorExams)
        Me.Controls.Add(Me.lstDebtorExams)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmRPToDoList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RecoveryPro - To Do List"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
