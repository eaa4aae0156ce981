Option Strict Off
Option Explicit On

' The layout of the quick-collection screen: the worklist choices with their counts on the left, the chosen
' list in lstMain, the dialer filters (Panel5) and the state and creditor pick lists. The twelve worklists
' are kept in hidden list boxes; Panel1 (database choice), Panel3 and Panel4 (progress) stand over the middle.

Partial Class frmRPCollection
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPCollection))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lstDB = New System.Windows.Forms.ListBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rdoAllAccounts = New System.Windows.Forms.RadioButton()
        Me.rdoMyAccounts = New System.Windows.Forms.RadioButton()
        Me.rdoLatePayments = New System.Windows.Forms.RadioButton()
        Me.lblLatePayments = New System.Windows.Forms.Label()
        Me.rdoGarnishments = New System.Windows.Forms.RadioButton()
        Me.lblActiveGarnishments = New System.Windows.Forms.Label()
        Me.rdoPossGarnishments = New System.Windows.Forms.RadioButton()
        Me.lblPossGarnishments = New System.Windows.Forms.Label()
        Me.rdoDebtorExams = New System.Windows.Forms.RadioButton()
        Me.lblActiveDebtorExams = New System.Windows.Forms.Label()
        Me.rdoPossDebtorExams = New System.Windows.Forms.RadioButton()
        Me.lblPossDebtorExams1 = New System.Windows.Forms.Label()
        Me.rdoExpiringAgreements = New System.Windows.Forms.RadioButton()
        Me.lblAgreementsDue = New System.Windows.Forms.Label()
        Me.rdoVerifyAddresses = New System.Windows.Forms.RadioButton()
        Me.lblVerifyAddresses1 = New System.Windows.Forms.Label()
        Me.rdoContractsOut = New System.Windows.Forms.RadioButton()
        Me.lblContractsOut = New System.Windows.Forms.Label()
        Me.rdoExpiringSOL = New System.Windows.Forms.RadioButton()
        Me.lblSOLDue = New System.Windows.Forms.Label()
        Me.rdoReviewLetters = New System.Windows.Forms.RadioButton()
        Me.lblReviewLettersDue = New System.Windows.Forms.Label()
        Me.rdoReviews = New System.Windows.Forms.RadioButton()
        Me.lblReviewsDue = New System.Windows.Forms.Label()
        Me.rdoWIP = New System.Windows.Forms.RadioButton()
        Me.lblWIPDue = New System.Windows.Forms.Label()
        Me.lstLatePayments = New System.Windows.Forms.ListBox()
        Me.lstGarnishments = New System.Windows.Forms.ListBox()
        Me.lstPossGarnishments = New System.Windows.Forms.ListBox()
        Me.lstDebtorExams = New System.Windows.Forms.ListBox()
        Me.lstPossDebtorExams = New System.Windows.Forms.ListBox()
        Me.lstExpiringAgreements = New System.Windows.Forms.ListBox()
        Me.lstVerifyAddresses = New System.Windows.Forms.ListBox()
        Me.lstContractsOut = New System.Windows.Forms.ListBox()
        Me.lstExpiringSOL = New System.Windows.Forms.ListBox()
        Me.lstReviewLetters = New System.Windows.Forms.ListBox()
        Me.lstReview = New System.Windows.Forms.ListBox()
        Me.lstWIP = New System.Windows.Forms.ListBox()
        Me.lstAccounts = New System.Windows.Forms.ListBox()
        Me.txtOnlineID = New System.Windows.Forms.TextBox()
        Me.txtDatabase = New System.Windows.Forms.TextBox()
        Me.txtIdNumber = New System.Windows.Forms.TextBox()
        Me.Line13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboAccountStatus = New System.Windows.Forms.ComboBox()
        Me.lblAccountStatus = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rdoAmount = New System.Windows.Forms.RadioButton()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.rdoState = New System.Windows.Forms.RadioButton()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.rdoCreditor = New System.Windows.Forms.RadioButton()
        Me.lblCreditor = New System.Windows.Forms.Label()
        Me.cmdManualDialer = New System.Windows.Forms.Button()
        Me.cmdResetList = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstMain = New System.Windows.Forms.ListBox()
        Me.lstStates = New System.Windows.Forms.ListBox()
        Me.lblCreditorHeader = New System.Windows.Forms.Label()
        Me.lstNameList = New System.Windows.Forms.ListBox()
        Me.TimerSync = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUser = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Location = New System.Drawing.Point(400, 150)
        Me.Panel1.Size = New System.Drawing.Size(420, 260)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Visible = False
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Double-click the database you want to work in:"
        Me.Label11.Location = New System.Drawing.Point(10, 10)
        Me.Label11.Size = New System.Drawing.Size(400, 20)
        '
        'lstDB
        '
        Me.lstDB.Name = "lstDB"
        Me.lstDB.Location = New System.Drawing.Point(10, 35)
        Me.lstDB.Size = New System.Drawing.Size(395, 210)
        Me.lstDB.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Location = New System.Drawing.Point(400, 300)
        Me.Panel4.Size = New System.Drawing.Size(420, 80)
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Visible = False
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Building your lists. This can take a few minutes. Please be patient ..."
        Me.Label2.Location = New System.Drawing.Point(10, 10)
        Me.Label2.Size = New System.Drawing.Size(400, 20)
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Location = New System.Drawing.Point(10, 40)
        Me.ProgressBar2.Size = New System.Drawing.Size(395, 25)
        Me.ProgressBar2.Maximum = 600
        '
        'Panel3
        '
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Location = New System.Drawing.Point(400, 300)
        Me.Panel3.Size = New System.Drawing.Size(420, 80)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Visible = False
        '
        'Label57
        '
        Me.Label57.Name = "Label57"
        Me.Label57.Text = "Building your dialer list. Please be patient ..."
        Me.Label57.Location = New System.Drawing.Point(10, 10)
        Me.Label57.Size = New System.Drawing.Size(400, 20)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 40)
        Me.ProgressBar1.Size = New System.Drawing.Size(395, 25)
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Size = New System.Drawing.Size(300, 36)
        '
        'rdoAllAccounts
        '
        Me.rdoAllAccounts.Name = "rdoAllAccounts"
        Me.rdoAllAccounts.Text = "All Accounts"
        Me.rdoAllAccounts.Location = New System.Drawing.Point(5, 7)
        Me.rdoAllAccounts.Size = New System.Drawing.Size(130, 22)
        Me.rdoAllAccounts.TabIndex = 1
        Me.rdoAllAccounts.Checked = True
        '
        'rdoMyAccounts
        '
        Me.rdoMyAccounts.Name = "rdoMyAccounts"
        Me.rdoMyAccounts.Text = "My Accounts"
        Me.rdoMyAccounts.Location = New System.Drawing.Point(150, 7)
        Me.rdoMyAccounts.Size = New System.Drawing.Size(130, 22)
        Me.rdoMyAccounts.TabIndex = 2
        '
        'rdoLatePayments
        '
        Me.rdoLatePayments.Name = "rdoLatePayments"
        Me.rdoLatePayments.Text = "Late Payments"
        Me.rdoLatePayments.Location = New System.Drawing.Point(10, 60)
        Me.rdoLatePayments.Size = New System.Drawing.Size(230, 24)
        Me.rdoLatePayments.TabIndex = 3
        Me.rdoLatePayments.Enabled = False
        '
        'lblLatePayments
        '
        Me.lblLatePayments.Name = "lblLatePayments"
        Me.lblLatePayments.Text = "0"
        Me.lblLatePayments.Location = New System.Drawing.Point(245, 63)
        Me.lblLatePayments.Size = New System.Drawing.Size(55, 20)
        '
        'rdoGarnishments
        '
        Me.rdoGarnishments.Name = "rdoGarnishments"
        Me.rdoGarnishments.Text = "Active Garnishments"
        Me.rdoGarnishments.Location = New System.Drawing.Point(10, 88)
        Me.rdoGarnishments.Size = New System.Drawing.Size(230, 24)
        Me.rdoGarnishments.TabIndex = 4
        Me.rdoGarnishments.Enabled = False
        '
        'lblActiveGarnishments
        '
        Me.lblActiveGarnishments.Name = "lblActiveGarnishments"
        Me.lblActiveGarnishments.Text = "0"
        Me.lblActiveGarnishments.Location = New System.Drawing.Point(245, 91)
        Me.lblActiveGarnishments.Size = New System.Drawing.Size(55, 20)
        '
        'rdoPossGarnishments
        '
        Me.rdoPossGarnishments.Name = "rdoPossGarnishments"
        Me.rdoPossGarnishments.Text = "Possible Garnishments"
        Me.rdoPossGarnishments.Location = New System.Drawing.Point(10, 116)
        Me.rdoPossGarnishments.Size = New System.Drawing.Size(230, 24)
        Me.rdoPossGarnishments.TabIndex = 5
        Me.rdoPossGarnishments.Enabled = False
        '
        'lblPossGarnishments
        '
        Me.lblPossGarnishments.Name = "lblPossGarnishments"
        Me.lblPossGarnishments.Text = "0"
        Me.lblPossGarnishments.Location = New System.Drawing.Point(245, 119)
        Me.lblPossGarnishments.Size = New System.Drawing.Size(55, 20)
        '
        'rdoDebtorExams
        '
        Me.rdoDebtorExams.Name = "rdoDebtorExams"
        Me.rdoDebtorExams.Text = "Active Debtor Exams"
        Me.rdoDebtorExams.Location = New System.Drawing.Point(10, 144)
        Me.rdoDebtorExams.Size = New System.Drawing.Size(230, 24)
        Me.rdoDebtorExams.TabIndex = 6
        Me.rdoDebtorExams.Enabled = False
        '
        'lblActiveDebtorExams
        '
        Me.lblActiveDebtorExams.Name = "lblActiveDebtorExams"
        Me.lblActiveDebtorExams.Text = "0"
        Me.lblActiveDebtorExams.Location = New System.Drawing.Point(245, 147)
        Me.lblActiveDebtorExams.Size = New System.Drawing.Size(55, 20)
        '
        'rdoPossDebtorExams
        '
        Me.rdoPossDebtorExams.Name = "rdoPossDebtorExams"
        Me.rdoPossDebtorExams.Text = "Possible Debtor Exams"
        Me.rdoPossDebtorExams.Location = New System.Drawing.Point(10, 172)
        Me.rdoPossDebtorExams.Size = New System.Drawing.Size(230, 24)
        Me.rdoPossDebtorExams.TabIndex = 7
        Me.rdoPossDebtorExams.Enabled = False
        '
        'lblPossDebtorExams1
        '
        Me.lblPossDebtorExams1.Name = "lblPossDebtorExams1"
        Me.lblPossDebtorExams1.Text = "0"
        Me.lblPossDebtorExams1.Location = New System.Drawing.Point(245, 175)
        Me.lblPossDebtorExams1.Size = New System.Drawing.Size(55, 20)
        '
        'rdoExpiringAgreements
        '
        Me.rdoExpiringAgreements.Name = "rdoExpiringAgreements"
        Me.rdoExpiringAgreements.Text = "Expiring Agreements"
        Me.rdoExpiringAgreements.Location = New System.Drawing.Point(10, 200)
        Me.rdoExpiringAgreements.Size = New System.Drawing.Size(230, 24)
        Me.rdoExpiringAgreements.TabIndex = 8
        Me.rdoExpiringAgreements.Enabled = False
        '
        'lblAgreementsDue
        '
        Me.lblAgreementsDue.Name = "lblAgreementsDue"
        Me.lblAgreementsDue.Text = "0"
        Me.lblAgreementsDue.Location = New System.Drawing.Point(245, 203)
        Me.lblAgreementsDue.Size = New System.Drawing.Size(55, 20)
        '
        'rdoVerifyAddresses
        '
        Me.rdoVerifyAddresses.Name = "rdoVerifyAddresses"
        Me.rdoVerifyAddresses.Text = "Verify Addresses"
        Me.rdoVerifyAddresses.Location = New System.Drawing.Point(10, 228)
        Me.rdoVerifyAddresses.Size = New System.Drawing.Size(230, 24)
        Me.rdoVerifyAddresses.TabIndex = 9
        Me.rdoVerifyAddresses.Enabled = False
        '
        'lblVerifyAddresses1
        '
        Me.lblVerifyAddresses1.Name = "lblVerifyAddresses1"
        Me.lblVerifyAddresses1.Text = "0"
        Me.lblVerifyAddresses1.Location = New System.Drawing.Point(245, 231)
        Me.lblVerifyAddresses1.Size = New System.Drawing.Size(55, 20)
        '
        'rdoContractsOut
        '
        Me.rdoContractsOut.Name = "rdoContractsOut"
        Me.rdoContractsOut.Text = "Contracts Out"
        Me.rdoContractsOut.Location = New System.Drawing.Point(10, 256)
        Me.rdoContractsOut.Size = New System.Drawing.Size(230, 24)
        Me.rdoContractsOut.TabIndex = 10
        Me.rdoContractsOut.Enabled = False
        '
        'lblContractsOut
        '
        Me.lblContractsOut.Name = "lblContractsOut"
        Me.lblContractsOut.Text = "0"
        Me.lblContractsOut.Location = New System.Drawing.Point(245, 259)
        Me.lblContractsOut.Size = New System.Drawing.Size(55, 20)
        '
        'rdoExpiringSOL
        '
        Me.rdoExpiringSOL.Name = "rdoExpiringSOL"
        Me.rdoExpiringSOL.Text = "Expiring Statute of Limitations"
        Me.rdoExpiringSOL.Location = New System.Drawing.Point(10, 284)
        Me.rdoExpiringSOL.Size = New System.Drawing.Size(230, 24)
        Me.rdoExpiringSOL.TabIndex = 11
        Me.rdoExpiringSOL.Enabled = False
        '
        'lblSOLDue
        '
        Me.lblSOLDue.Name = "lblSOLDue"
        Me.lblSOLDue.Text = "0"
        Me.lblSOLDue.Location = New System.Drawing.Point(245, 287)
        Me.lblSOLDue.Size = New System.Drawing.Size(55, 20)
        '
        'rdoReviewLetters
        '
        Me.rdoReviewLetters.Name = "rdoReviewLetters"
        Me.rdoReviewLetters.Text = "Review Letters"
        Me.rdoReviewLetters.Location = New System.Drawing.Point(10, 312)
        Me.rdoReviewLetters.Size = New System.Drawing.Size(230, 24)
        Me.rdoReviewLetters.TabIndex = 12
        Me.rdoReviewLetters.Enabled = False
        '
        'lblReviewLettersDue
        '
        Me.lblReviewLettersDue.Name = "lblReviewLettersDue"
        Me.lblReviewLettersDue.Text = "0"
        Me.lblReviewLettersDue.Location = New System.Drawing.Point(245, 315)
        Me.lblReviewLettersDue.Size = New System.Drawing.Size(55, 20)
        '
        'rdoReviews
        '
        Me.rdoReviews.Name = "rdoReviews"
        Me.rdoReviews.Text = "Reviews Due"
        Me.rdoReviews.Location = New System.Drawing.Point(10, 340)
        Me.rdoReviews.Size = New System.Drawing.Size(230, 24)
        Me.rdoReviews.TabIndex = 13
        Me.rdoReviews.Enabled = False
        '
        'lblReviewsDue
        '
        Me.lblReviewsDue.Name = "lblReviewsDue"
        Me.lblReviewsDue.Text = "0"
        Me.lblReviewsDue.Location = New System.Drawing.Point(245, 343)
        Me.lblReviewsDue.Size = New System.Drawing.Size(55, 20)
        '
        'rdoWIP
        '
        Me.rdoWIP.Name = "rdoWIP"
        Me.rdoWIP.Text = "Needed Searches"
        Me.rdoWIP.Location = New System.Drawing.Point(10, 368)
        Me.rdoWIP.Size = New System.Drawing.Size(230, 24)
        Me.rdoWIP.TabIndex = 14
        Me.rdoWIP.Enabled = False
        '
        'lblWIPDue
        '
        Me.lblWIPDue.Name = "lblWIPDue"
        Me.lblWIPDue.Text = "0"
        Me.lblWIPDue.Location = New System.Drawing.Point(245, 371)
        Me.lblWIPDue.Size = New System.Drawing.Size(55, 20)
        '
        'lstLatePayments
        '
        Me.lstLatePayments.Name = "lstLatePayments"
        Me.lstLatePayments.Location = New System.Drawing.Point(890, 560)
        Me.lstLatePayments.Size = New System.Drawing.Size(20, 20)
        Me.lstLatePayments.TabIndex = 15
        Me.lstLatePayments.Visible = False
        '
        'lstGarnishments
        '
        Me.lstGarnishments.Name = "lstGarnishments"
        Me.lstGarnishments.Location = New System.Drawing.Point(912, 560)
        Me.lstGarnishments.Size = New System.Drawing.Size(20, 20)
        Me.lstGarnishments.TabIndex = 16
        Me.lstGarnishments.Visible = False
        '
        'lstPossGarnishments
        '
        Me.lstPossGarnishments.Name = "lstPossGarnishments"
        Me.lstPossGarnishments.Location = New System.Drawing.Point(934, 560)
        Me.lstPossGarnishments.Size = New System.Drawing.Size(20, 20)
        Me.lstPossGarnishments.TabIndex = 17
        Me.lstPossGarnishments.Visible = False
        '
        'lstDebtorExams
        '
        Me.lstDebtorExams.Name = "lstDebtorExams"
        Me.lstDebtorExams.Location = New System.Drawing.Point(956, 560)
        Me.lstDebtorExams.Size = New System.Drawing.Size(20, 20)
        Me.lstDebtorExams.TabIndex = 18
        Me.lstDebtorExams.Visible = False
        '
        'lstPossDebtorExams
        '
        Me.lstPossDebtorExams.Name = "lstPossDebtorExams"
        Me.lstPossDebtorExams.Location = New System.Drawing.Point(978, 560)
        Me.lstPossDebtorExams.Size = New System.Drawing.Size(20, 20)
        Me.lstPossDebtorExams.TabIndex = 19
        Me.lstPossDebtorExams.Visible = False
        '
        'lstExpiringAgreements
        '
        Me.lstExpiringAgreements.Name = "lstExpiringAgreements"
        Me.lstExpiringAgreements.Location = New System.Drawing.Point(1000, 560)
        Me.lstExpiringAgreements.Size = New System.Drawing.Size(20, 20)
        Me.lstExpiringAgreements.TabIndex = 20
        Me.lstExpiringAgreements.Visible = False
        '
        'lstVerifyAddresses
        '
        Me.lstVerifyAddresses.Name = "lstVerifyAddresses"
        Me.lstVerifyAddresses.Location = New System.Drawing.Point(1022, 560)
        Me.lstVerifyAddresses.Size = New System.Drawing.Size(20, 20)
        Me.lstVerifyAddresses.TabIndex = 21
        Me.lstVerifyAddresses.Visible = False
        '
        'lstContractsOut
        '
        Me.lstContractsOut.Name = "lstContractsOut"
        Me.lstContractsOut.Location = New System.Drawing.Point(1044, 560)
        Me.lstContractsOut.Size = New System.Drawing.Size(20, 20)
        Me.lstContractsOut.TabIndex = 22
        Me.lstContractsOut.Visible = False
        '
        'lstExpiringSOL
        '
        Me.lstExpiringSOL.Name = "lstExpiringSOL"
        Me.lstExpiringSOL.Location = New System.Drawing.Point(1066, 560)
        Me.lstExpiringSOL.Size = New System.Drawing.Size(20, 20)
        Me.lstExpiringSOL.TabIndex = 23
        Me.lstExpiringSOL.Visible = False
        '
        'lstReviewLetters
        '
        Me.lstReviewLetters.Name = "lstReviewLetters"
        Me.lstReviewLetters.Location = New System.Drawing.Point(1088, 560)
        Me.lstReviewLetters.Size = New System.Drawing.Size(20, 20)
        Me.lstReviewLetters.TabIndex = 24
        Me.lstReviewLetters.Visible = False
        '
        'lstReview
        '
        Me.lstReview.Name = "lstReview"
        Me.lstReview.Location = New System.Drawing.Point(1110, 560)
        Me.lstReview.Size = New System.Drawing.Size(20, 20)
        Me.lstReview.TabIndex = 25
        Me.lstReview.Visible = False
        '
        'lstWIP
        '
        Me.lstWIP.Name = "lstWIP"
        Me.lstWIP.Location = New System.Drawing.Point(1132, 560)
        Me.lstWIP.Size = New System.Drawing.Size(20, 20)
        Me.lstWIP.TabIndex = 26
        Me.lstWIP.Visible = False
        '
        'lstAccounts
        '
        Me.lstAccounts.Name = "lstAccounts"
        Me.lstAccounts.Location = New System.Drawing.Point(890, 590)
        Me.lstAccounts.Size = New System.Drawing.Size(20, 20)
        Me.lstAccounts.TabIndex = 27
        Me.lstAccounts.Visible = False
        '
        'txtOnlineID
        '
        Me.txtOnlineID.Name = "txtOnlineID"
        Me.txtOnlineID.Location = New System.Drawing.Point(915, 590)
        Me.txtOnlineID.Size = New System.Drawing.Size(20, 20)
        Me.txtOnlineID.TabIndex = 28
        Me.txtOnlineID.Visible = False
        '
        'txtDatabase
        '
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.Location = New System.Drawing.Point(940, 590)
        Me.txtDatabase.Size = New System.Drawing.Size(20, 20)
        Me.txtDatabase.TabIndex = 29
        Me.txtDatabase.Visible = False
        '
        'txtIdNumber
        '
        Me.txtIdNumber.Name = "txtIdNumber"
        Me.txtIdNumber.Location = New System.Drawing.Point(965, 590)
        Me.txtIdNumber.Size = New System.Drawing.Size(20, 20)
        Me.txtIdNumber.TabIndex = 30
        Me.txtIdNumber.Visible = False
        '
        'Line13
        '
        Me.Line13.Name = "Line13"
        Me.Line13.Text = ""
        Me.Line13.Location = New System.Drawing.Point(10, 400)
        Me.Line13.Size = New System.Drawing.Size(290, 2)
        Me.Line13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Other Account Status"
        Me.Label3.Location = New System.Drawing.Point(10, 410)
        Me.Label3.Size = New System.Drawing.Size(290, 20)
        '
        'cboAccountStatus
        '
        Me.cboAccountStatus.Name = "cboAccountStatus"
        Me.cboAccountStatus.Location = New System.Drawing.Point(10, 432)
        Me.cboAccountStatus.Size = New System.Drawing.Size(290, 24)
        Me.cboAccountStatus.TabIndex = 31
        Me.cboAccountStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountStatus.Sorted = True
        '
        'lblAccountStatus
        '
        Me.lblAccountStatus.Name = "lblAccountStatus"
        Me.lblAccountStatus.Text = ""
        Me.lblAccountStatus.Location = New System.Drawing.Point(10, 462)
        Me.lblAccountStatus.Size = New System.Drawing.Size(290, 22)
        Me.lblAccountStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Panel5
        '
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Location = New System.Drawing.Point(10, 495)
        Me.Panel5.Size = New System.Drawing.Size(300, 130)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'rdoAmount
        '
        Me.rdoAmount.Name = "rdoAmount"
        Me.rdoAmount.Text = "Balance Over"
        Me.rdoAmount.Location = New System.Drawing.Point(5, 5)
        Me.rdoAmount.Size = New System.Drawing.Size(140, 22)
        Me.rdoAmount.TabIndex = 32
        '
        'txtValue
        '
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Location = New System.Drawing.Point(150, 5)
        Me.txtValue.Size = New System.Drawing.Size(120, 22)
        Me.txtValue.TabIndex = 33
        '
        'rdoState
        '
        Me.rdoState.Name = "rdoState"
        Me.rdoState.Text = "State"
        Me.rdoState.Location = New System.Drawing.Point(5, 35)
        Me.rdoState.Size = New System.Drawing.Size(140, 22)
        Me.rdoState.TabIndex = 34
        '
        'txtState
        '
        Me.txtState.Name = "txtState"
        Me.txtState.Location = New System.Drawing.Point(150, 35)
        Me.txtState.Size = New System.Drawing.Size(60, 22)
        Me.txtState.TabIndex = 35
        Me.txtState.MaxLength = 2
        '
        'rdoCreditor
        '
        Me.rdoCreditor.Name = "rdoCreditor"
        Me.rdoCreditor.Text = "Creditor"
        Me.rdoCreditor.Location = New System.Drawing.Point(5, 65)
        Me.rdoCreditor.Size = New System.Drawing.Size(140, 22)
        Me.rdoCreditor.TabIndex = 36
        '
        'lblCreditor
        '
        Me.lblCreditor.Name = "lblCreditor"
        Me.lblCreditor.Text = ""
        Me.lblCreditor.Location = New System.Drawing.Point(5, 95)
        Me.lblCreditor.Size = New System.Drawing.Size(285, 22)
        Me.lblCreditor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'cmdManualDialer
        '
        Me.cmdManualDialer.Name = "cmdManualDialer"
        Me.cmdManualDialer.Text = "Manual Dialer"
        Me.cmdManualDialer.Location = New System.Drawing.Point(10, 640)
        Me.cmdManualDialer.Size = New System.Drawing.Size(140, 30)
        Me.cmdManualDialer.TabIndex = 37
        '
        'cmdResetList
        '
        Me.cmdResetList.Name = "cmdResetList"
        Me.cmdResetList.Text = "Reset List"
        Me.cmdResetList.Location = New System.Drawing.Point(160, 640)
        Me.cmdResetList.Size = New System.Drawing.Size(140, 30)
        Me.cmdResetList.TabIndex = 38
        '
        'cmdExit
        '
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.Location = New System.Drawing.Point(10, 680)
        Me.cmdExit.Size = New System.Drawing.Size(140, 30)
        Me.cmdExit.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Text = ""
        Me.Label1.Location = New System.Drawing.Point(320, 12)
        Me.Label1.Size = New System.Drawing.Size(560, 22)
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        '
        'lstMain
        '
        Me.lstMain.Name = "lstMain"
        Me.lstMain.Location = New System.Drawing.Point(320, 40)
        Me.lstMain.Size = New System.Drawing.Size(560, 670)
        Me.lstMain.TabIndex = 40
        Me.lstMain.HorizontalScrollbar = True
        '
        'lstStates
        '
        Me.lstStates.Name = "lstStates"
        Me.lstStates.Location = New System.Drawing.Point(890, 40)
        Me.lstStates.Size = New System.Drawing.Size(80, 500)
        Me.lstStates.TabIndex = 41
        '
        'lblCreditorHeader
        '
        Me.lblCreditorHeader.Name = "lblCreditorHeader"
        Me.lblCreditorHeader.Text = "Creditors"
        Me.lblCreditorHeader.Location = New System.Drawing.Point(980, 12)
        Me.lblCreditorHeader.Size = New System.Drawing.Size(210, 22)
        '
        'lstNameList
        '
        Me.lstNameList.Name = "lstNameList"
        Me.lstNameList.Location = New System.Drawing.Point(980, 40)
        Me.lstNameList.Size = New System.Drawing.Size(210, 500)
        Me.lstNameList.TabIndex = 42
        '
        'TimerSync
        '
        Me.TimerSync.Interval = 20000
        '
        'TimerUser
        '
        Me.TimerUser.Interval = 6000
        '
        'frmRPCollection
        '
        Me.Name = "frmRPCollection"
        Me.Text = "Quick Collection"
        Me.ClientSize = New System.Drawing.Size(1200, 720)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.Panel1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lstDB)
        Me.Controls.Add(Me.Panel4)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.Panel3)
        Me.Panel3.Controls.Add(Me.Label57)
        Me.Panel3.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Panel2)
        Me.Panel2.Controls.Add(Me.rdoAllAccounts)
        Me.Panel2.Controls.Add(Me.rdoMyAccounts)
        Me.Controls.Add(Me.rdoLatePayments)
        Me.Controls.Add(Me.lblLatePayments)
        Me.Controls.Add(Me.rdoGarnishments)
        Me.Controls.Add(Me.lblActiveGarnishments)
        Me.Controls.Add(Me.rdoPossGarnishments)
        Me.Controls.Add(Me.lblPossGarnishments)
        Me.Controls.Add(Me.rdoDebtorExams)
        Me.Controls.Add(Me.lblActiveDebtorExams)
        Me.Controls.Add(Me.rdoPossDebtorExams)
        Me.Controls.Add(Me.lblPossDebtorExams1)
        Me.Controls.Add(Me.rdoExpiringAgreements)
        Me.Controls.Add(Me.lblAgreementsDue)
        Me.Controls.Add(Me.rdoVerifyAddresses)
        Me.Controls.Add(Me.lblVerifyAddresses1)
        Me.Controls.Add(Me.rdoContractsOut)
        Me.Controls.Add(Me.lblContractsOut)
        Me.Controls.Add(Me.rdoExpiringSOL)
        Me.Controls.Add(Me.lblSOLDue)
        Me.Controls.Add(Me.rdoReviewLetters)
        Me.Controls.Add(Me.lblReviewLettersDue)
        Me.Controls.Add(Me.rdoReviews)
        Me.Controls.Add(Me.lblReviewsDue)
        Me.Controls.Add(Me.rdoWIP)
        Me.Controls.Add(Me.lblWIPDue)
        Me.Controls.Add(Me.lstLatePayments)
        Me.Controls.Add(Me.lstGarnishments)
        Me.Controls.Add(Me.lstPossGarnishments)
        Me.Controls.Add(Me.lstDebtorExams)
        Me.Controls.Add(Me.lstPossDebtorExams)
        Me.Controls.Add(Me.lstExpiringAgreements)
        Me.Controls.Add(Me.lstVerifyAddresses)
        Me.Controls.Add(Me.lstContractsOut)
        Me.Controls.Add(Me.lstExpiringSOL)
        Me.Controls.Add(Me.lstReviewLetters)
        Me.Controls.Add(Me.lstReview)
        Me.Controls.Add(Me.lstWIP)
        Me.Controls.Add(Me.lstAccounts)
        Me.Controls.Add(Me.txtOnlineID)
        Me.Controls.Add(Me.txtDatabase)
        Me.Controls.Add(Me.txtIdNumber)
        Me.Controls.Add(Me.Line13)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboAccountStatus)
        Me.Controls.Add(Me.lblAccountStatus)
        Me.Controls.Add(Me.Panel5)
        Me.Panel5.Controls.Add(Me.rdoAmount)
        Me.Panel5.Controls.Add(Me.txtValue)
        Me.Panel5.Controls.Add(Me.rdoState)
        Me.Panel5.Controls.Add(Me.txtState)
        Me.Panel5.Controls.Add(Me.rdoCreditor)
        Me.Panel5.Controls.Add(Me.lblCreditor)
        Me.Controls.Add(Me.cmdManualDialer)
        Me.Controls.Add(Me.cmdResetList)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstMain)
        Me.Controls.Add(Me.lstStates)
        Me.Controls.Add(Me.lblCreditorHeader)
        Me.Controls.Add(Me.lstNameList)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
