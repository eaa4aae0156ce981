Partial Class frmRPMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRPMenu))
        Me.cmdWIP = New System.Windows.Forms.Button()
        Me.cmdMain = New System.Windows.Forms.Button()
        Me.txtNewCaseNumber = New System.Windows.Forms.TextBox()
        Me.cmdFindCaseNumber = New System.Windows.Forms.Button()
        Me.cmdAssigned = New System.Windows.Forms.Button()
        Me.cmdPendingJudgment = New System.Windows.Forms.Button()
        Me.cmdPreferences = New System.Windows.Forms.Button()
        Me.lstMain = New System.Windows.Forms.ListBox()
        Me.cmdPurged = New System.Windows.Forms.Button()
        Me.cmdPendingBK = New System.Windows.Forms.Button()
        Me.cmdSatisfied = New System.Windows.Forms.Button()
        Me.cmdCollections = New System.Windows.Forms.Button()
        Me.cmdSolicitations = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdJudgments = New System.Windows.Forms.Button()
        Me.lblListCount = New System.Windows.Forms.Label()
        Me.lblListCountLabel = New System.Windows.Forms.Label()
        Me.Line10 = New System.Windows.Forms.Label()
        Me.lblCaseNumberHeader = New System.Windows.Forms.Label()
        Me.Line9 = New System.Windows.Forms.Label()
        Me.Line6 = New System.Windows.Forms.Label()
        Me.Line2 = New System.Windows.Forms.Label()
        Me.Line5 = New System.Windows.Forms.Label()
        Me.Line4 = New System.Windows.Forms.Label()
        Me.Line3 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.LabelHeader = New System.Windows.Forms.Label()
        Me.lblHeaderName = New System.Windows.Forms.Label()
        Me.cmdNewCaseNumber = New System.Windows.Forms.Button()
        Me.rdoSolicitation = New System.Windows.Forms.RadioButton()
        Me.rdoJudgment = New System.Windows.Forms.RadioButton()
        Me.rdoCollection = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtOldNumber = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNewNumber = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdChangeNumber = New System.Windows.Forms.Button()
        Me.cmdColor1 = New System.Windows.Forms.Button()
        Me.cmdColor4 = New System.Windows.Forms.Button()
        Me.cmdColor6 = New System.Windows.Forms.Button()
        Me.cmdColor5 = New System.Windows.Forms.Button()
        Me.cmdColor3 = New System.Windows.Forms.Button()
        Me.cmdColor2 = New System.Windows.Forms.Button()
        Me.cmdDefault1 = New System.Windows.Forms.Button()
        Me.cmdDefault5 = New System.Windows.Forms.Button()
        Me.cmdDefault3 = New System.Windows.Forms.Button()
        Me.cmdDefault4 = New System.Windows.Forms.Button()
        Me.cmdDefault6 = New System.Windows.Forms.Button()
        Me.cmdDefault2 = New System.Windows.Forms.Button()
        Me.cmdToDoList = New System.Windows.Forms.Button()
        Me.cmdLicensing = New System.Windows.Forms.Button()
        Me.cmdColor7 = New System.Windows.Forms.Button()
        Me.cmdDefault7 = New System.Windows.Forms.Button()
        Me.cmdUserDefined1 = New System.Windows.Forms.Button()
        Me.cmdStats = New System.Windows.Forms.Button()
        Me.lstSearch = New System.Windows.Forms.ListBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optFirstName = New System.Windows.Forms.RadioButton()
        Me.optLastName = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.cmdOtherAddresses = New System.Windows.Forms.Button()
        Me.cmdCourtSheriff = New System.Windows.Forms.Button()
        Me.cmdCreditors = New System.Windows.Forms.Button()
        Me.cmdDebtors = New System.Windows.Forms.Button()
        Me.lblLicense = New System.Windows.Forms.Label()
        Me.cmdMaintenance = New System.Windows.Forms.Button()
        Me.cmdOwedCreditors = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblSystem = New System.Windows.Forms.Label()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.cmdPhoneDialer = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabDaily = New System.Windows.Forms.TabPage()
        Me.cmdQuickCollection = New System.Windows.Forms.Button()
        Me.TabOther = New System.Windows.Forms.TabPage()
        Me.cmdGarnishees = New System.Windows.Forms.Button()
        Me.TabAdmin1 = New System.Windows.Forms.TabPage()
        Me.cmdUpdates = New System.Windows.Forms.Button()
        Me.cmdAdmin = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.optActive = New System.Windows.Forms.RadioButton()
        Me.optInactive = New System.Windows.Forms.RadioButton()
        Me.optBoth = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdNewLead = New System.Windows.Forms.Button()
        Me.cmdLeads = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanelNew = New System.Windows.Forms.Panel()
        Me.lblLstNew = New System.Windows.Forms.Label()
        Me.lstFindAccount = New System.Windows.Forms.ListBox()
        Me.lstNewAccount = New System.Windows.Forms.ListBox()
        Me.lstNewPool = New System.Windows.Forms.ListBox()
        Me.chkUseNextCol = New System.Windows.Forms.CheckBox()
        Me.lstMain1 = New System.Windows.Forms.ListBox()
        Me.lblLeadTotal = New System.Windows.Forms.Label()
        Me.lblLeadHead = New System.Windows.Forms.Label()
        Me.lblSync = New System.Windows.Forms.Label()
        Me.TimerSync = New System.Windows.Forms.Timer(Me.components)
        Me.lblRecord = New System.Windows.Forms.Label()
        Me.cmdUserDefined2 = New System.Windows.Forms.Button()
        Me.cmdUserDefined3 = New System.Windows.Forms.Button()
        Me.cmdReLog = New System.Windows.Forms.Button()
        Me.cmdOrphaned = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdClosed = New System.Windows.Forms.Button()
        Me.cmdProcessServing = New System.Windows.Forms.Button()
        Me.cmdPICases = New System.Windows.Forms.Button()
        Me.cmdSubPrime = New System.Windows.Forms.Button()
        Me.cmdLoanMod = New System.Windows.Forms.Button()
        Me.cmdContractsOut = New System.Windows.Forms.Button()
        Me.TimerUser = New System.Windows.Forms.Timer(Me.components)
        Me.TimerFlash = New System.Windows.Forms.Timer(Me.components)
        Me.TimerFlashDelay = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonColor = New System.Windows.Forms.Button()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pnlWhichOne = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label402 = New System.Windows.Forms.Label()
        Me.lstDebtorMainList = New System.Windows.Forms.ListBox()
        Me.lstCreditorMainList = New System.Windows.Forms.ListBox()
        Me.cmdMarylandData = New System.Windows.Forms.Button()
        Me.cmdResetResolution = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabDaily.SuspendLayout()
        Me.TabOther.SuspendLayout()
        Me.TabAdmin1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelNew.SuspendLayout()
        Me.pnlWhichOne.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdWIP
        '
        Me.cmdWIP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWIP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWIP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWIP.Location = New System.Drawing.Point(206, 12)
        Me.cmdWIP.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdWIP.Name = "cmdWIP"
        Me.cmdWIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWIP.Size = New System.Drawing.Size(206, 34)
        Me.cmdWIP.TabIndex = 58
        Me.cmdWIP.TabStop = False
        Me.cmdWIP.Text = "Needed Searches"
        Me.cmdWIP.UseVisualStyleBackColor = False
        '
        'cmdMain
        '
        Me.cmdMain.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMain.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.Location = New System.Drawing.Point(26, 342)
        Me.cmdMain.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdMain.Name = "cmdMain"
        Me.cmdMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMain.Size = New System.Drawing.Size(200, 31)
        Me.cmdMain.TabIndex = 53
        Me.cmdMain.TabStop = False
        Me.cmdMain.Text = "Active Debtor/Creditor"
        Me.cmdMain.UseVisualStyleBackColor = False
        '
        'txtNewCaseNumber
        '
        Me.txtNewCaseNumber.AcceptsReturn = True
        Me.txtNewCaseNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewCaseNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewCaseNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewCaseNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewCaseNumber.Location = New System.Drawing.Point(659, 251)
        Me.txtNewCaseNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewCaseNumber.MaxLength = 30
        Me.txtNewCaseNumber.Name = "txtNewCaseNumber"
        Me.txtNewCaseNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewCaseNumber.Size = New System.Drawing.Size(170, 23)
        Me.txtNewCaseNumber.TabIndex = 51
        Me.txtNewCaseNumber.TabStop = False
        '
        'cmdFindCaseNumber
        '
        Me.cmdFindCaseNumber.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFindCaseNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFindCaseNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFindCaseNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFindCaseNumber.Location = New System.Drawing.Point(836, 251)
        Me.cmdFindCaseNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFindCaseNumber.Name = "cmdFindCaseNumber"
        Me.cmdFindCaseNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFindCaseNumber.Size = New System.Drawing.Size(101, 30)
        Me.cmdFindCaseNumber.TabIndex = 50
        Me.cmdFindCaseNumber.TabStop = False
        Me.cmdFindCaseNumber.Text = "Find"
        Me.cmdFindCaseNumber.UseVisualStyleBackColor = False
        '
        'cmdAssigned
        '
        Me.cmdAssigned.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAssigned.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAssigned.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAssigned.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAssigned.Location = New System.Drawing.Point(401, 376)
        Me.cmdAssigned.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAssigned.Name = "cmdAssigned"
        Me.cmdAssigned.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAssigned.Size = New System.Drawing.Size(156, 31)
        Me.cmdAssigned.TabIndex = 49
        Me.cmdAssigned.TabStop = False
        Me.cmdAssigned.Text = "Assigned"
        Me.cmdAssigned.UseVisualStyleBackColor = False
        '
        'cmdPendingJudgment
        '
        Me.cmdPendingJudgment.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPendingJudgment.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPendingJudgment.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPendingJudgment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPendingJudgment.Location = New System.Drawing.Point(565, 342)
        Me.cmdPendingJudgment.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPendingJudgment.Name = "cmdPendingJudgment"
        Me.cmdPendingJudgment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPendingJudgment.Size = New System.Drawing.Size(181, 31)
        Me.cmdPendingJudgment.TabIndex = 48
        Me.cmdPendingJudgment.TabStop = False
        Me.cmdPendingJudgment.Text = "Pending Judgments"
        Me.cmdPendingJudgment.UseVisualStyleBackColor = False
        '
        'cmdPreferences
        '
        Me.cmdPreferences.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPreferences.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPreferences.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreferences.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPreferences.Location = New System.Drawing.Point(142, 12)
        Me.cmdPreferences.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPreferences.Name = "cmdPreferences"
        Me.cmdPreferences.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPreferences.Size = New System.Drawing.Size(156, 34)
        Me.cmdPreferences.TabIndex = 47
        Me.cmdPreferences.TabStop = False
        Me.cmdPreferences.Text = "Preferences"
        Me.cmdPreferences.UseVisualStyleBackColor = False
        '
        'lstMain
        '
        Me.lstMain.BackColor = System.Drawing.SystemColors.Window
        Me.lstMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMain.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMain.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMain.ItemHeight = 22
        Me.lstMain.Location = New System.Drawing.Point(24, 539)
        Me.lstMain.Margin = New System.Windows.Forms.Padding(4)
        Me.lstMain.Name = "lstMain"
        Me.lstMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMain.Size = New System.Drawing.Size(1220, 312)
        Me.lstMain.Sorted = True
        Me.lstMain.TabIndex = 43
        Me.lstMain.TabStop = False
        '
        'cmdPurged
        '
        Me.cmdPurged.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPurged.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPurged.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPurged.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPurged.Location = New System.Drawing.Point(754, 376)
        Me.cmdPurged.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPurged.Name = "cmdPurged"
        Me.cmdPurged.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPurged.Size = New System.Drawing.Size(156, 31)
        Me.cmdPurged.TabIndex = 42
        Me.cmdPurged.TabStop = False
        Me.cmdPurged.Text = "Purged"
        Me.cmdPurged.UseVisualStyleBackColor = False
        '
        'cmdPendingBK
        '
        Me.cmdPendingBK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPendingBK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPendingBK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPendingBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPendingBK.Location = New System.Drawing.Point(401, 410)
        Me.cmdPendingBK.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPendingBK.Name = "cmdPendingBK"
        Me.cmdPendingBK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPendingBK.Size = New System.Drawing.Size(156, 31)
        Me.cmdPendingBK.TabIndex = 41
        Me.cmdPendingBK.TabStop = False
        Me.cmdPendingBK.Text = "Pending BKs"
        Me.cmdPendingBK.UseVisualStyleBackColor = False
        '
        'cmdSatisfied
        '
        Me.cmdSatisfied.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSatisfied.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSatisfied.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSatisfied.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSatisfied.Location = New System.Drawing.Point(565, 410)
        Me.cmdSatisfied.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSatisfied.Name = "cmdSatisfied"
        Me.cmdSatisfied.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSatisfied.Size = New System.Drawing.Size(181, 31)
        Me.cmdSatisfied.TabIndex = 40
        Me.cmdSatisfied.TabStop = False
        Me.cmdSatisfied.Text = "Satisfied"
        Me.cmdSatisfied.UseVisualStyleBackColor = False
        '
        'cmdCollections
        '
        Me.cmdCollections.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCollections.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCollections.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCollections.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCollections.Location = New System.Drawing.Point(238, 410)
        Me.cmdCollections.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCollections.Name = "cmdCollections"
        Me.cmdCollections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCollections.Size = New System.Drawing.Size(156, 31)
        Me.cmdCollections.TabIndex = 39
        Me.cmdCollections.TabStop = False
        Me.cmdCollections.Text = "Collections"
        Me.cmdCollections.UseVisualStyleBackColor = False
        '
        'cmdSolicitations
        '
        Me.cmdSolicitations.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSolicitations.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSolicitations.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSolicitations.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSolicitations.Location = New System.Drawing.Point(401, 342)
        Me.cmdSolicitations.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSolicitations.Name = "cmdSolicitations"
        Me.cmdSolicitations.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSolicitations.Size = New System.Drawing.Size(156, 31)
        Me.cmdSolicitations.TabIndex = 38
        Me.cmdSolicitations.TabStop = False
        Me.cmdSolicitations.Text = "Solicitations"
        Me.cmdSolicitations.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(1090, 25)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(154, 61)
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdJudgments
        '
        Me.cmdJudgments.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJudgments.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdJudgments.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJudgments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJudgments.Location = New System.Drawing.Point(238, 376)
        Me.cmdJudgments.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdJudgments.Name = "cmdJudgments"
        Me.cmdJudgments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdJudgments.Size = New System.Drawing.Size(156, 31)
        Me.cmdJudgments.TabIndex = 37
        Me.cmdJudgments.TabStop = False
        Me.cmdJudgments.Text = "Judgments"
        Me.cmdJudgments.UseVisualStyleBackColor = False
        '
        'lblListCount
        '
        Me.lblListCount.BackColor = System.Drawing.SystemColors.Info
        Me.lblListCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblListCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblListCount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblListCount.Location = New System.Drawing.Point(1144, 449)
        Me.lblListCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblListCount.Name = "lblListCount"
        Me.lblListCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblListCount.Size = New System.Drawing.Size(91, 24)
        Me.lblListCount.TabIndex = 57
        Me.lblListCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblListCountLabel
        '
        Me.lblListCountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblListCountLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblListCountLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListCountLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblListCountLabel.Location = New System.Drawing.Point(968, 452)
        Me.lblListCountLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblListCountLabel.Name = "lblListCountLabel"
        Me.lblListCountLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblListCountLabel.Size = New System.Drawing.Size(175, 24)
        Me.lblListCountLabel.TabIndex = 56
        Me.lblListCountLabel.Text = "Total Accounts in List: "
        Me.lblListCountLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line10
        '
        Me.Line10.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line10.Location = New System.Drawing.Point(944, 234)
        Me.Line10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line10.Name = "Line10"
        Me.Line10.Size = New System.Drawing.Size(308, 4)
        Me.Line10.TabIndex = 60
        '
        'lblCaseNumberHeader
        '
        Me.lblCaseNumberHeader.AutoSize = True
        Me.lblCaseNumberHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblCaseNumberHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCaseNumberHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaseNumberHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCaseNumberHeader.Location = New System.Drawing.Point(659, 232)
        Me.lblCaseNumberHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCaseNumberHeader.Name = "lblCaseNumberHeader"
        Me.lblCaseNumberHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCaseNumberHeader.Size = New System.Drawing.Size(116, 16)
        Me.lblCaseNumberHeader.TabIndex = 52
        Me.lblCaseNumberHeader.Text = "Account Number:"
        '
        'Line9
        '
        Me.Line9.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line9.Location = New System.Drawing.Point(944, 111)
        Me.Line9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line9.Name = "Line9"
        Me.Line9.Size = New System.Drawing.Size(4, 228)
        Me.Line9.TabIndex = 61
        '
        'Line6
        '
        Me.Line6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.Location = New System.Drawing.Point(15, 338)
        Me.Line6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(1238, 4)
        Me.Line6.TabIndex = 64
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Location = New System.Drawing.Point(1249, 234)
        Me.Line2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(4, 629)
        Me.Line2.TabIndex = 65
        '
        'Line5
        '
        Me.Line5.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line5.Location = New System.Drawing.Point(15, 480)
        Me.Line5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(1234, 4)
        Me.Line5.TabIndex = 66
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line4.Location = New System.Drawing.Point(15, 99)
        Me.Line4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(4, 764)
        Me.Line4.TabIndex = 67
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Location = New System.Drawing.Point(15, 534)
        Me.Line3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1234, 4)
        Me.Line3.TabIndex = 68
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(15, 860)
        Me.Line1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1238, 4)
        Me.Line1.TabIndex = 69
        '
        'LabelHeader
        '
        Me.LabelHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelHeader.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeader.ForeColor = System.Drawing.Color.Red
        Me.LabelHeader.Location = New System.Drawing.Point(366, 449)
        Me.LabelHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelHeader.Name = "LabelHeader"
        Me.LabelHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelHeader.Size = New System.Drawing.Size(546, 28)
        Me.LabelHeader.TabIndex = 45
        Me.LabelHeader.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHeaderName
        '
        Me.lblHeaderName.BackColor = System.Drawing.Color.Transparent
        Me.lblHeaderName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeaderName.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderName.ForeColor = System.Drawing.Color.Red
        Me.lblHeaderName.Location = New System.Drawing.Point(328, 12)
        Me.lblHeaderName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeaderName.Name = "lblHeaderName"
        Me.lblHeaderName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHeaderName.Size = New System.Drawing.Size(612, 46)
        Me.lblHeaderName.TabIndex = 44
        Me.lblHeaderName.Text = "RecoveryPro Main Menu"
        Me.lblHeaderName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdNewCaseNumber
        '
        Me.cmdNewCaseNumber.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewCaseNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewCaseNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewCaseNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewCaseNumber.Location = New System.Drawing.Point(836, 218)
        Me.cmdNewCaseNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNewCaseNumber.Name = "cmdNewCaseNumber"
        Me.cmdNewCaseNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewCaseNumber.Size = New System.Drawing.Size(101, 30)
        Me.cmdNewCaseNumber.TabIndex = 72
        Me.cmdNewCaseNumber.TabStop = False
        Me.cmdNewCaseNumber.Text = "Add New"
        Me.cmdNewCaseNumber.UseVisualStyleBackColor = False
        '
        'rdoSolicitation
        '
        Me.rdoSolicitation.AutoSize = True
        Me.rdoSolicitation.BackColor = System.Drawing.Color.Transparent
        Me.rdoSolicitation.Location = New System.Drawing.Point(688, 190)
        Me.rdoSolicitation.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoSolicitation.Name = "rdoSolicitation"
        Me.rdoSolicitation.Size = New System.Drawing.Size(97, 21)
        Me.rdoSolicitation.TabIndex = 79
        Me.rdoSolicitation.Text = "Solicitation"
        Me.rdoSolicitation.UseVisualStyleBackColor = False
        '
        'rdoJudgment
        '
        Me.rdoJudgment.AutoSize = True
        Me.rdoJudgment.BackColor = System.Drawing.Color.Transparent
        Me.rdoJudgment.Location = New System.Drawing.Point(688, 161)
        Me.rdoJudgment.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoJudgment.Name = "rdoJudgment"
        Me.rdoJudgment.Size = New System.Drawing.Size(91, 21)
        Me.rdoJudgment.TabIndex = 80
        Me.rdoJudgment.Text = "Judgment"
        Me.rdoJudgment.UseVisualStyleBackColor = False
        '
        'rdoCollection
        '
        Me.rdoCollection.AutoSize = True
        Me.rdoCollection.BackColor = System.Drawing.Color.Transparent
        Me.rdoCollection.Checked = True
        Me.rdoCollection.Location = New System.Drawing.Point(818, 161)
        Me.rdoCollection.Margin = New System.Windows.Forms.Padding(4)
        Me.rdoCollection.Name = "rdoCollection"
        Me.rdoCollection.Size = New System.Drawing.Size(90, 21)
        Me.rdoCollection.TabIndex = 81
        Me.rdoCollection.TabStop = True
        Me.rdoCollection.Text = "Collection"
        Me.rdoCollection.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(649, 111)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 4)
        Me.Label1.TabIndex = 82
        '
        'txtOldNumber
        '
        Me.txtOldNumber.AcceptsReturn = True
        Me.txtOldNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtOldNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOldNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOldNumber.Location = New System.Drawing.Point(1074, 278)
        Me.txtOldNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOldNumber.MaxLength = 30
        Me.txtOldNumber.Name = "txtOldNumber"
        Me.txtOldNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOldNumber.Size = New System.Drawing.Size(170, 23)
        Me.txtOldNumber.TabIndex = 84
        Me.txtOldNumber.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(964, 280)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(109, 16)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Old Account No:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNewNumber
        '
        Me.txtNewNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewNumber.Location = New System.Drawing.Point(1074, 309)
        Me.txtNewNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewNumber.MaxLength = 30
        Me.txtNewNumber.Name = "txtNewNumber"
        Me.txtNewNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewNumber.Size = New System.Drawing.Size(170, 23)
        Me.txtNewNumber.TabIndex = 85
        Me.txtNewNumber.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(954, 312)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(113, 16)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "New Account No:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(649, 99)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(4, 240)
        Me.Label4.TabIndex = 88
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(950, 245)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(188, 21)
        Me.Label5.TabIndex = 89
        Me.Label5.Text = "Change Account Number"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdChangeNumber
        '
        Me.cmdChangeNumber.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChangeNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChangeNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChangeNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChangeNumber.Location = New System.Drawing.Point(1144, 241)
        Me.cmdChangeNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdChangeNumber.Name = "cmdChangeNumber"
        Me.cmdChangeNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChangeNumber.Size = New System.Drawing.Size(101, 30)
        Me.cmdChangeNumber.TabIndex = 90
        Me.cmdChangeNumber.TabStop = False
        Me.cmdChangeNumber.Text = "Change"
        Me.cmdChangeNumber.UseVisualStyleBackColor = False
        '
        'cmdColor1
        '
        Me.cmdColor1.BackColor = System.Drawing.Color.Orange
        Me.cmdColor1.Location = New System.Drawing.Point(1, 2)
        Me.cmdColor1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor1.Name = "cmdColor1"
        Me.cmdColor1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdColor1.Size = New System.Drawing.Size(72, 25)
        Me.cmdColor1.TabIndex = 91
        Me.cmdColor1.Text = "Color 1"
        Me.cmdColor1.UseVisualStyleBackColor = False
        Me.cmdColor1.Visible = False
        '
        'cmdColor4
        '
        Me.cmdColor4.BackColor = System.Drawing.Color.Aquamarine
        Me.cmdColor4.Location = New System.Drawing.Point(1, 78)
        Me.cmdColor4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor4.Name = "cmdColor4"
        Me.cmdColor4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdColor4.Size = New System.Drawing.Size(72, 25)
        Me.cmdColor4.TabIndex = 92
        Me.cmdColor4.Text = "Color 4"
        Me.cmdColor4.UseVisualStyleBackColor = False
        Me.cmdColor4.Visible = False
        '
        'cmdColor6
        '
        Me.cmdColor6.BackColor = System.Drawing.Color.Gold
        Me.cmdColor6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdColor6.Location = New System.Drawing.Point(154, 2)
        Me.cmdColor6.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor6.Name = "cmdColor6"
        Me.cmdColor6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdColor6.Size = New System.Drawing.Size(72, 25)
        Me.cmdColor6.TabIndex = 93
        Me.cmdColor6.Text = "Color 6"
        Me.cmdColor6.UseVisualStyleBackColor = False
        Me.cmdColor6.Visible = False
        '
        'cmdColor5
        '
        Me.cmdColor5.BackColor = System.Drawing.Color.Plum
        Me.cmdColor5.Location = New System.Drawing.Point(154, 52)
        Me.cmdColor5.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor5.Name = "cmdColor5"
        Me.cmdColor5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdColor5.Size = New System.Drawing.Size(72, 25)
        Me.cmdColor5.TabIndex = 94
        Me.cmdColor5.Text = "Color 5"
        Me.cmdColor5.UseVisualStyleBackColor = False
        Me.cmdColor5.Visible = False
        '
        'cmdColor3
        '
        Me.cmdColor3.BackColor = System.Drawing.Color.LawnGreen
        Me.cmdColor3.Location = New System.Drawing.Point(1, 52)
        Me.cmdColor3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor3.Name = "cmdColor3"
        Me.cmdColor3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdColor3.Size = New System.Drawing.Size(72, 25)
        Me.cmdColor3.TabIndex = 95
        Me.cmdColor3.Text = "Color 3"
        Me.cmdColor3.UseVisualStyleBackColor = False
        Me.cmdColor3.Visible = False
        '
        'cmdColor2
        '
        Me.cmdColor2.BackColor = System.Drawing.Color.Yellow
        Me.cmdColor2.Location = New System.Drawing.Point(1, 28)
        Me.cmdColor2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor2.Name = "cmdColor2"
        Me.cmdColor2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdColor2.Size = New System.Drawing.Size(72, 25)
        Me.cmdColor2.TabIndex = 96
        Me.cmdColor2.Text = "Color 2"
        Me.cmdColor2.UseVisualStyleBackColor = False
        Me.cmdColor2.Visible = False
        '
        'cmdDefault1
        '
        Me.cmdDefault1.BackColor = System.Drawing.Color.Transparent
        Me.cmdDefault1.ForeColor = System.Drawing.Color.Red
        Me.cmdDefault1.Location = New System.Drawing.Point(74, 2)
        Me.cmdDefault1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault1.Name = "cmdDefault1"
        Me.cmdDefault1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDefault1.Size = New System.Drawing.Size(72, 25)
        Me.cmdDefault1.TabIndex = 102
        Me.cmdDefault1.Text = "Default 1"
        Me.cmdDefault1.UseVisualStyleBackColor = False
        Me.cmdDefault1.Visible = False
        '
        'cmdDefault5
        '
        Me.cmdDefault5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cmdDefault5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdDefault5.Location = New System.Drawing.Point(154, 78)
        Me.cmdDefault5.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault5.Name = "cmdDefault5"
        Me.cmdDefault5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDefault5.Size = New System.Drawing.Size(72, 25)
        Me.cmdDefault5.TabIndex = 101
        Me.cmdDefault5.Text = "Default 5"
        Me.cmdDefault5.UseVisualStyleBackColor = False
        Me.cmdDefault5.Visible = False
        '
        'cmdDefault3
        '
        Me.cmdDefault3.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdDefault3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdDefault3.Location = New System.Drawing.Point(74, 52)
        Me.cmdDefault3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault3.Name = "cmdDefault3"
        Me.cmdDefault3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDefault3.Size = New System.Drawing.Size(72, 25)
        Me.cmdDefault3.TabIndex = 100
        Me.cmdDefault3.Text = "Default 3"
        Me.cmdDefault3.UseVisualStyleBackColor = False
        Me.cmdDefault3.Visible = False
        '
        'cmdDefault4
        '
        Me.cmdDefault4.BackColor = System.Drawing.Color.LightCyan
        Me.cmdDefault4.ForeColor = System.Drawing.Color.DarkTurquoise
        Me.cmdDefault4.Location = New System.Drawing.Point(74, 78)
        Me.cmdDefault4.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault4.Name = "cmdDefault4"
        Me.cmdDefault4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDefault4.Size = New System.Drawing.Size(72, 25)
        Me.cmdDefault4.TabIndex = 99
        Me.cmdDefault4.Text = "Default 4"
        Me.cmdDefault4.UseVisualStyleBackColor = False
        Me.cmdDefault4.Visible = False
        '
        'cmdDefault6
        '
        Me.cmdDefault6.BackColor = System.Drawing.Color.PeachPuff
        Me.cmdDefault6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdDefault6.Location = New System.Drawing.Point(231, 2)
        Me.cmdDefault6.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault6.Name = "cmdDefault6"
        Me.cmdDefault6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDefault6.Size = New System.Drawing.Size(72, 25)
        Me.cmdDefault6.TabIndex = 98
        Me.cmdDefault6.Text = "Default 6"
        Me.cmdDefault6.UseVisualStyleBackColor = False
        Me.cmdDefault6.Visible = False
        '
        'cmdDefault2
        '
        Me.cmdDefault2.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdDefault2.ForeColor = System.Drawing.Color.Maroon
        Me.cmdDefault2.Location = New System.Drawing.Point(74, 28)
        Me.cmdDefault2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault2.Name = "cmdDefault2"
        Me.cmdDefault2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdDefault2.Size = New System.Drawing.Size(72, 25)
        Me.cmdDefault2.TabIndex = 97
        Me.cmdDefault2.Text = "Default 2"
        Me.cmdDefault2.UseVisualStyleBackColor = False
        Me.cmdDefault2.Visible = False
        '
        'cmdToDoList
        '
        Me.cmdToDoList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdToDoList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdToDoList.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdToDoList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdToDoList.Location = New System.Drawing.Point(10, 12)
        Me.cmdToDoList.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdToDoList.Name = "cmdToDoList"
        Me.cmdToDoList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdToDoList.Size = New System.Drawing.Size(185, 34)
        Me.cmdToDoList.TabIndex = 103
        Me.cmdToDoList.TabStop = False
        Me.cmdToDoList.Text = "Daily To Do List"
        Me.cmdToDoList.UseVisualStyleBackColor = False
        '
        'cmdLicensing
        '
        Me.cmdLicensing.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLicensing.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLicensing.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLicensing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLicensing.Location = New System.Drawing.Point(318, 12)
        Me.cmdLicensing.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLicensing.Name = "cmdLicensing"
        Me.cmdLicensing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLicensing.Size = New System.Drawing.Size(156, 34)
        Me.cmdLicensing.TabIndex = 104
        Me.cmdLicensing.TabStop = False
        Me.cmdLicensing.Text = "Licensing"
        Me.cmdLicensing.UseVisualStyleBackColor = False
        '
        'cmdColor7
        '
        Me.cmdColor7.Location = New System.Drawing.Point(154, 28)
        Me.cmdColor7.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdColor7.Name = "cmdColor7"
        Me.cmdColor7.Size = New System.Drawing.Size(72, 25)
        Me.cmdColor7.TabIndex = 105
        Me.cmdColor7.Text = "Color 7"
        Me.cmdColor7.UseVisualStyleBackColor = True
        Me.cmdColor7.Visible = False
        '
        'cmdDefault7
        '
        Me.cmdDefault7.Location = New System.Drawing.Point(231, 28)
        Me.cmdDefault7.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDefault7.Name = "cmdDefault7"
        Me.cmdDefault7.Size = New System.Drawing.Size(72, 25)
        Me.cmdDefault7.TabIndex = 106
        Me.cmdDefault7.Text = "Default 7"
        Me.cmdDefault7.UseVisualStyleBackColor = True
        Me.cmdDefault7.Visible = False
        '
        'cmdUserDefined1
        '
        Me.cmdUserDefined1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserDefined1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserDefined1.Enabled = False
        Me.cmdUserDefined1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUserDefined1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserDefined1.Location = New System.Drawing.Point(754, 410)
        Me.cmdUserDefined1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdUserDefined1.Name = "cmdUserDefined1"
        Me.cmdUserDefined1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserDefined1.Size = New System.Drawing.Size(156, 31)
        Me.cmdUserDefined1.TabIndex = 107
        Me.cmdUserDefined1.TabStop = False
        Me.cmdUserDefined1.Text = "User Defined"
        Me.cmdUserDefined1.UseVisualStyleBackColor = False
        '
        'cmdStats
        '
        Me.cmdStats.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStats.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStats.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStats.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStats.Location = New System.Drawing.Point(494, 12)
        Me.cmdStats.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStats.Name = "cmdStats"
        Me.cmdStats.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStats.Size = New System.Drawing.Size(106, 34)
        Me.cmdStats.TabIndex = 110
        Me.cmdStats.TabStop = False
        Me.cmdStats.Text = "Stats"
        Me.cmdStats.UseVisualStyleBackColor = False
        '
        'lstSearch
        '
        Me.lstSearch.BackColor = System.Drawing.SystemColors.Window
        Me.lstSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSearch.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSearch.ItemHeight = 22
        Me.lstSearch.Location = New System.Drawing.Point(24, 539)
        Me.lstSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.lstSearch.Name = "lstSearch"
        Me.lstSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSearch.Size = New System.Drawing.Size(1220, 312)
        Me.lstSearch.Sorted = True
        Me.lstSearch.TabIndex = 111
        Me.lstSearch.TabStop = False
        Me.lstSearch.Visible = False
        '
        'txtSearch
        '
        Me.txtSearch.AcceptsReturn = True
        Me.txtSearch.BackColor = System.Drawing.SystemColors.Window
        Me.txtSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSearch.Location = New System.Drawing.Point(26, 299)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.MaxLength = 30
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSearch.Size = New System.Drawing.Size(212, 23)
        Me.txtSearch.TabIndex = 112
        Me.txtSearch.TabStop = False
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSearch.Location = New System.Drawing.Point(465, 289)
        Me.cmdSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSearch.Size = New System.Drawing.Size(101, 30)
        Me.cmdSearch.TabIndex = 113
        Me.cmdSearch.TabStop = False
        Me.cmdSearch.Text = "Find"
        Me.cmdSearch.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.optFirstName)
        Me.Panel1.Controls.Add(Me.optLastName)
        Me.Panel1.Location = New System.Drawing.Point(246, 272)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(102, 62)
        Me.Panel1.TabIndex = 114
        '
        'optFirstName
        '
        Me.optFirstName.AutoSize = True
        Me.optFirstName.BackColor = System.Drawing.Color.Transparent
        Me.optFirstName.Location = New System.Drawing.Point(5, 34)
        Me.optFirstName.Margin = New System.Windows.Forms.Padding(4)
        Me.optFirstName.Name = "optFirstName"
        Me.optFirstName.Size = New System.Drawing.Size(97, 21)
        Me.optFirstName.TabIndex = 1
        Me.optFirstName.Text = "First Name"
        Me.optFirstName.UseVisualStyleBackColor = False
        '
        'optLastName
        '
        Me.optLastName.AutoSize = True
        Me.optLastName.BackColor = System.Drawing.Color.Transparent
        Me.optLastName.Checked = True
        Me.optLastName.Location = New System.Drawing.Point(5, 8)
        Me.optLastName.Margin = New System.Windows.Forms.Padding(4)
        Me.optLastName.Name = "optLastName"
        Me.optLastName.Size = New System.Drawing.Size(97, 21)
        Me.optLastName.TabIndex = 0
        Me.optLastName.TabStop = True
        Me.optLastName.Text = "Last Name"
        Me.optLastName.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(16, 268)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(636, 4)
        Me.Label6.TabIndex = 116
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(26, 275)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(171, 20)
        Me.Label7.TabIndex = 117
        Me.Label7.Text = "Search For Debtor:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFind.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFind.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFind.Location = New System.Drawing.Point(16, 12)
        Me.cmdFind.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFind.Size = New System.Drawing.Size(188, 34)
        Me.cmdFind.TabIndex = 119
        Me.cmdFind.TabStop = False
        Me.cmdFind.Text = "Find"
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'cmdOtherAddresses
        '
        Me.cmdOtherAddresses.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOtherAddresses.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOtherAddresses.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOtherAddresses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOtherAddresses.Location = New System.Drawing.Point(401, 12)
        Me.cmdOtherAddresses.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOtherAddresses.Name = "cmdOtherAddresses"
        Me.cmdOtherAddresses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOtherAddresses.Size = New System.Drawing.Size(200, 34)
        Me.cmdOtherAddresses.TabIndex = 118
        Me.cmdOtherAddresses.TabStop = False
        Me.cmdOtherAddresses.Text = "Other Addresses"
        Me.cmdOtherAddresses.UseVisualStyleBackColor = False
        '
        'cmdCourtSheriff
        '
        Me.cmdCourtSheriff.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCourtSheriff.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCourtSheriff.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCourtSheriff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCourtSheriff.Location = New System.Drawing.Point(209, 12)
        Me.cmdCourtSheriff.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCourtSheriff.Name = "cmdCourtSheriff"
        Me.cmdCourtSheriff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCourtSheriff.Size = New System.Drawing.Size(188, 34)
        Me.cmdCourtSheriff.TabIndex = 120
        Me.cmdCourtSheriff.TabStop = False
        Me.cmdCourtSheriff.Text = "Court / Sheriff"
        Me.cmdCourtSheriff.UseVisualStyleBackColor = False
        '
        'cmdCreditors
        '
        Me.cmdCreditors.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCreditors.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCreditors.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCreditors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCreditors.Location = New System.Drawing.Point(26, 376)
        Me.cmdCreditors.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCreditors.Name = "cmdCreditors"
        Me.cmdCreditors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCreditors.Size = New System.Drawing.Size(200, 31)
        Me.cmdCreditors.TabIndex = 121
        Me.cmdCreditors.TabStop = False
        Me.cmdCreditors.Text = "Creditors Only"
        Me.cmdCreditors.UseVisualStyleBackColor = False
        '
        'cmdDebtors
        '
        Me.cmdDebtors.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDebtors.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDebtors.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDebtors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDebtors.Location = New System.Drawing.Point(26, 410)
        Me.cmdDebtors.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDebtors.Name = "cmdDebtors"
        Me.cmdDebtors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDebtors.Size = New System.Drawing.Size(200, 31)
        Me.cmdDebtors.TabIndex = 122
        Me.cmdDebtors.TabStop = False
        Me.cmdDebtors.Tag = "These open in the Debtor Screen"
        Me.cmdDebtors.Text = "Debtors Only"
        Me.cmdDebtors.UseVisualStyleBackColor = False
        '
        'lblLicense
        '
        Me.lblLicense.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblLicense.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense.ForeColor = System.Drawing.Color.Red
        Me.lblLicense.Location = New System.Drawing.Point(194, 60)
        Me.lblLicense.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(891, 33)
        Me.lblLicense.TabIndex = 128
        Me.lblLicense.Text = "License"
        Me.lblLicense.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLicense.Visible = False
        '
        'cmdMaintenance
        '
        Me.cmdMaintenance.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMaintenance.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMaintenance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMaintenance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMaintenance.Location = New System.Drawing.Point(424, 12)
        Me.cmdMaintenance.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdMaintenance.Name = "cmdMaintenance"
        Me.cmdMaintenance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMaintenance.Size = New System.Drawing.Size(185, 34)
        Me.cmdMaintenance.TabIndex = 131
        Me.cmdMaintenance.TabStop = False
        Me.cmdMaintenance.Text = "Maintenance"
        Me.cmdMaintenance.UseVisualStyleBackColor = False
        '
        'cmdOwedCreditors
        '
        Me.cmdOwedCreditors.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOwedCreditors.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOwedCreditors.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOwedCreditors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOwedCreditors.Location = New System.Drawing.Point(16, 59)
        Me.cmdOwedCreditors.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOwedCreditors.Name = "cmdOwedCreditors"
        Me.cmdOwedCreditors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOwedCreditors.Size = New System.Drawing.Size(184, 34)
        Me.cmdOwedCreditors.TabIndex = 132
        Me.cmdOwedCreditors.TabStop = False
        Me.cmdOwedCreditors.Text = "Owed Creditors"
        Me.cmdOwedCreditors.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(1022, 191)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(174, 25)
        Me.LinkLabel1.TabIndex = 653
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Help: User Manual"
        '
        'lblSystem
        '
        Me.lblSystem.BackColor = System.Drawing.Color.Transparent
        Me.lblSystem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSystem.ForeColor = System.Drawing.Color.Red
        Me.lblSystem.Location = New System.Drawing.Point(194, 60)
        Me.lblSystem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSystem.Name = "lblSystem"
        Me.lblSystem.Size = New System.Drawing.Size(891, 33)
        Me.lblSystem.TabIndex = 655
        Me.lblSystem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImport.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImport.Location = New System.Drawing.Point(216, 59)
        Me.cmdImport.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImport.Size = New System.Drawing.Size(184, 34)
        Me.cmdImport.TabIndex = 656
        Me.cmdImport.TabStop = False
        Me.cmdImport.Text = "Import"
        Me.cmdImport.UseVisualStyleBackColor = False
        '
        'cmdPhoneDialer
        '
        Me.cmdPhoneDialer.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPhoneDialer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPhoneDialer.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPhoneDialer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPhoneDialer.Location = New System.Drawing.Point(26, 59)
        Me.cmdPhoneDialer.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPhoneDialer.Name = "cmdPhoneDialer"
        Me.cmdPhoneDialer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPhoneDialer.Size = New System.Drawing.Size(275, 36)
        Me.cmdPhoneDialer.TabIndex = 1491
        Me.cmdPhoneDialer.TabStop = False
        Me.cmdPhoneDialer.Text = "Phone Dialer Menu"
        Me.cmdPhoneDialer.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabDaily)
        Me.TabControl1.Controls.Add(Me.TabOther)
        Me.TabControl1.Controls.Add(Me.TabAdmin1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(20, 110)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(629, 156)
        Me.TabControl1.TabIndex = 1492
        '
        'TabDaily
        '
        Me.TabDaily.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabDaily.Controls.Add(Me.cmdMaintenance)
        Me.TabDaily.Controls.Add(Me.cmdQuickCollection)
        Me.TabDaily.Controls.Add(Me.cmdWIP)
        Me.TabDaily.Controls.Add(Me.cmdToDoList)
        Me.TabDaily.Controls.Add(Me.cmdPhoneDialer)
        Me.TabDaily.Location = New System.Drawing.Point(4, 41)
        Me.TabDaily.Margin = New System.Windows.Forms.Padding(4)
        Me.TabDaily.Name = "TabDaily"
        Me.TabDaily.Padding = New System.Windows.Forms.Padding(4)
        Me.TabDaily.Size = New System.Drawing.Size(621, 111)
        Me.TabDaily.TabIndex = 0
        Me.TabDaily.Text = "  Daily Tasks  "
        Me.TabDaily.UseVisualStyleBackColor = True
        '
        'cmdQuickCollection
        '
        Me.cmdQuickCollection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdQuickCollection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuickCollection.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuickCollection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuickCollection.Location = New System.Drawing.Point(315, 59)
        Me.cmdQuickCollection.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdQuickCollection.Name = "cmdQuickCollection"
        Me.cmdQuickCollection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuickCollection.Size = New System.Drawing.Size(275, 36)
        Me.cmdQuickCollection.TabIndex = 1494
        Me.cmdQuickCollection.TabStop = False
        Me.cmdQuickCollection.Text = "Quick Collection Menu"
        Me.cmdQuickCollection.UseVisualStyleBackColor = False
        '
        'TabOther
        '
        Me.TabOther.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabOther.Controls.Add(Me.cmdGarnishees)
        Me.TabOther.Controls.Add(Me.cmdCourtSheriff)
        Me.TabOther.Controls.Add(Me.cmdOtherAddresses)
        Me.TabOther.Controls.Add(Me.cmdFind)
        Me.TabOther.Location = New System.Drawing.Point(4, 41)
        Me.TabOther.Margin = New System.Windows.Forms.Padding(4)
        Me.TabOther.Name = "TabOther"
        Me.TabOther.Size = New System.Drawing.Size(621, 111)
        Me.TabOther.TabIndex = 3
        Me.TabOther.Text = "  Other  "
        Me.TabOther.UseVisualStyleBackColor = True
        '
        'cmdGarnishees
        '
        Me.cmdGarnishees.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGarnishees.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGarnishees.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGarnishees.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGarnishees.Location = New System.Drawing.Point(214, 59)
        Me.cmdGarnishees.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGarnishees.Name = "cmdGarnishees"
        Me.cmdGarnishees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGarnishees.Size = New System.Drawing.Size(388, 34)
        Me.cmdGarnishees.TabIndex = 121
        Me.cmdGarnishees.TabStop = False
        Me.cmdGarnishees.Text = "Garnishees / Employers / Banks"
        Me.cmdGarnishees.UseVisualStyleBackColor = False
        '
        'TabAdmin1
        '
        Me.TabAdmin1.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabAdmin1.Controls.Add(Me.cmdUpdates)
        Me.TabAdmin1.Controls.Add(Me.cmdAdmin)
        Me.TabAdmin1.Controls.Add(Me.cmdOwedCreditors)
        Me.TabAdmin1.Controls.Add(Me.cmdImport)
        Me.TabAdmin1.Controls.Add(Me.cmdLicensing)
        Me.TabAdmin1.Controls.Add(Me.cmdPreferences)
        Me.TabAdmin1.Controls.Add(Me.cmdStats)
        Me.TabAdmin1.Location = New System.Drawing.Point(4, 41)
        Me.TabAdmin1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabAdmin1.Name = "TabAdmin1"
        Me.TabAdmin1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabAdmin1.Size = New System.Drawing.Size(621, 111)
        Me.TabAdmin1.TabIndex = 1
        Me.TabAdmin1.Text = "  Admin  "
        Me.TabAdmin1.UseVisualStyleBackColor = True
        '
        'cmdUpdates
        '
        Me.cmdUpdates.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpdates.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdates.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdates.Location = New System.Drawing.Point(416, 59)
        Me.cmdUpdates.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdUpdates.Name = "cmdUpdates"
        Me.cmdUpdates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdates.Size = New System.Drawing.Size(184, 34)
        Me.cmdUpdates.TabIndex = 657
        Me.cmdUpdates.TabStop = False
        Me.cmdUpdates.Text = "Updates"
        Me.cmdUpdates.UseVisualStyleBackColor = False
        '
        'cmdAdmin
        '
        Me.cmdAdmin.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdmin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdmin.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdmin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdmin.Location = New System.Drawing.Point(16, 12)
        Me.cmdAdmin.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAdmin.Name = "cmdAdmin"
        Me.cmdAdmin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdmin.Size = New System.Drawing.Size(106, 34)
        Me.cmdAdmin.TabIndex = 111
        Me.cmdAdmin.TabStop = False
        Me.cmdAdmin.Text = "Admin"
        Me.cmdAdmin.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(15, 99)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(636, 4)
        Me.Label8.TabIndex = 1493
        '
        'optActive
        '
        Me.optActive.AutoSize = True
        Me.optActive.BackColor = System.Drawing.Color.Transparent
        Me.optActive.Checked = True
        Me.optActive.Location = New System.Drawing.Point(5, 5)
        Me.optActive.Margin = New System.Windows.Forms.Padding(4)
        Me.optActive.Name = "optActive"
        Me.optActive.Size = New System.Drawing.Size(67, 21)
        Me.optActive.TabIndex = 116
        Me.optActive.TabStop = True
        Me.optActive.Text = "Active"
        Me.optActive.UseVisualStyleBackColor = False
        '
        'optInactive
        '
        Me.optInactive.AutoSize = True
        Me.optInactive.BackColor = System.Drawing.Color.Transparent
        Me.optInactive.Location = New System.Drawing.Point(5, 26)
        Me.optInactive.Margin = New System.Windows.Forms.Padding(4)
        Me.optInactive.Name = "optInactive"
        Me.optInactive.Size = New System.Drawing.Size(77, 21)
        Me.optInactive.TabIndex = 117
        Me.optInactive.Text = "Inactive"
        Me.optInactive.UseVisualStyleBackColor = False
        '
        'optBoth
        '
        Me.optBoth.AutoSize = True
        Me.optBoth.BackColor = System.Drawing.Color.Transparent
        Me.optBoth.Location = New System.Drawing.Point(5, 48)
        Me.optBoth.Margin = New System.Windows.Forms.Padding(4)
        Me.optBoth.Name = "optBoth"
        Me.optBoth.Size = New System.Drawing.Size(58, 21)
        Me.optBoth.TabIndex = 118
        Me.optBoth.Text = "Both"
        Me.optBoth.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.optBoth)
        Me.Panel2.Controls.Add(Me.optInactive)
        Me.Panel2.Controls.Add(Me.optActive)
        Me.Panel2.Location = New System.Drawing.Point(355, 268)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(102, 68)
        Me.Panel2.TabIndex = 115
        '
        'cmdNewLead
        '
        Me.cmdNewLead.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewLead.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewLead.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewLead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewLead.Location = New System.Drawing.Point(165, 444)
        Me.cmdNewLead.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdNewLead.Name = "cmdNewLead"
        Me.cmdNewLead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewLead.Size = New System.Drawing.Size(201, 32)
        Me.cmdNewLead.TabIndex = 1500
        Me.cmdNewLead.TabStop = False
        Me.cmdNewLead.Text = "Create Client Lead"
        Me.cmdNewLead.UseVisualStyleBackColor = False
        '
        'cmdLeads
        '
        Me.cmdLeads.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLeads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLeads.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLeads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLeads.Location = New System.Drawing.Point(26, 444)
        Me.cmdLeads.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLeads.Name = "cmdLeads"
        Me.cmdLeads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLeads.Size = New System.Drawing.Size(139, 32)
        Me.cmdLeads.TabIndex = 1499
        Me.cmdLeads.TabStop = False
        Me.cmdLeads.Text = "Client Leads"
        Me.cmdLeads.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(230, 374)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(2, 68)
        Me.Label9.TabIndex = 1496
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(396, 338)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(2, 38)
        Me.Label10.TabIndex = 1497
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(230, 374)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(168, 2)
        Me.Label11.TabIndex = 1498
        '
        'PanelNew
        '
        Me.PanelNew.BackColor = System.Drawing.Color.Cyan
        Me.PanelNew.Controls.Add(Me.lblLstNew)
        Me.PanelNew.Controls.Add(Me.lstFindAccount)
        Me.PanelNew.Controls.Add(Me.lstNewAccount)
        Me.PanelNew.Controls.Add(Me.lstNewPool)
        Me.PanelNew.Location = New System.Drawing.Point(487, 353)
        Me.PanelNew.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelNew.Name = "PanelNew"
        Me.PanelNew.Size = New System.Drawing.Size(286, 175)
        Me.PanelNew.TabIndex = 1502
        Me.PanelNew.Visible = False
        '
        'lblLstNew
        '
        Me.lblLstNew.BackColor = System.Drawing.Color.Transparent
        Me.lblLstNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLstNew.Location = New System.Drawing.Point(9, 19)
        Me.lblLstNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLstNew.Name = "lblLstNew"
        Me.lblLstNew.Size = New System.Drawing.Size(269, 16)
        Me.lblLstNew.TabIndex = 1
        Me.lblLstNew.Text = "Which Company Gets New Account?"
        Me.lblLstNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstFindAccount
        '
        Me.lstFindAccount.FormattingEnabled = True
        Me.lstFindAccount.ItemHeight = 16
        Me.lstFindAccount.Location = New System.Drawing.Point(4, 49)
        Me.lstFindAccount.Margin = New System.Windows.Forms.Padding(4)
        Me.lstFindAccount.Name = "lstFindAccount"
        Me.lstFindAccount.Size = New System.Drawing.Size(278, 100)
        Me.lstFindAccount.TabIndex = 1510
        Me.lstFindAccount.Visible = False
        '
        'lstNewAccount
        '
        Me.lstNewAccount.FormattingEnabled = True
        Me.lstNewAccount.ItemHeight = 16
        Me.lstNewAccount.Location = New System.Drawing.Point(4, 49)
        Me.lstNewAccount.Margin = New System.Windows.Forms.Padding(4)
        Me.lstNewAccount.Name = "lstNewAccount"
        Me.lstNewAccount.Size = New System.Drawing.Size(278, 100)
        Me.lstNewAccount.TabIndex = 0
        Me.lstNewAccount.Visible = False
        '
        'lstNewPool
        '
        Me.lstNewPool.FormattingEnabled = True
        Me.lstNewPool.ItemHeight = 16
        Me.lstNewPool.Location = New System.Drawing.Point(4, 49)
        Me.lstNewPool.Margin = New System.Windows.Forms.Padding(4)
        Me.lstNewPool.Name = "lstNewPool"
        Me.lstNewPool.Size = New System.Drawing.Size(278, 100)
        Me.lstNewPool.Sorted = True
        Me.lstNewPool.TabIndex = 1509
        Me.lstNewPool.Visible = False
        '
        'chkUseNextCol
        '
        Me.chkUseNextCol.AutoSize = True
        Me.chkUseNextCol.BackColor = System.Drawing.Color.Transparent
        Me.chkUseNextCol.Location = New System.Drawing.Point(662, 289)
        Me.chkUseNextCol.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUseNextCol.Name = "chkUseNextCol"
        Me.chkUseNextCol.Size = New System.Drawing.Size(257, 21)
        Me.chkUseNextCol.TabIndex = 1503
        Me.chkUseNextCol.Text = "Use Next Collection AccountNumber"
        Me.chkUseNextCol.UseVisualStyleBackColor = False
        '
        'lstMain1
        '
        Me.lstMain1.BackColor = System.Drawing.SystemColors.Window
        Me.lstMain1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMain1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMain1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMain1.ItemHeight = 22
        Me.lstMain1.Location = New System.Drawing.Point(24, 539)
        Me.lstMain1.Margin = New System.Windows.Forms.Padding(4)
        Me.lstMain1.Name = "lstMain1"
        Me.lstMain1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMain1.Size = New System.Drawing.Size(1220, 268)
        Me.lstMain1.Sorted = True
        Me.lstMain1.TabIndex = 1505
        Me.lstMain1.TabStop = False
        Me.lstMain1.Visible = False
        '
        'lblLeadTotal
        '
        Me.lblLeadTotal.BackColor = System.Drawing.SystemColors.Info
        Me.lblLeadTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLeadTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeadTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeadTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeadTotal.Location = New System.Drawing.Point(1069, 830)
        Me.lblLeadTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLeadTotal.Name = "lblLeadTotal"
        Me.lblLeadTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeadTotal.Size = New System.Drawing.Size(166, 24)
        Me.lblLeadTotal.TabIndex = 1508
        Me.lblLeadTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLeadTotal.Visible = False
        '
        'lblLeadHead
        '
        Me.lblLeadHead.BackColor = System.Drawing.Color.Transparent
        Me.lblLeadHead.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeadHead.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeadHead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLeadHead.Location = New System.Drawing.Point(866, 834)
        Me.lblLeadHead.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLeadHead.Name = "lblLeadHead"
        Me.lblLeadHead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeadHead.Size = New System.Drawing.Size(200, 24)
        Me.lblLeadHead.TabIndex = 1507
        Me.lblLeadHead.Text = "Total Value for Leads: "
        Me.lblLeadHead.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblLeadHead.Visible = False
        '
        'lblSync
        '
        Me.lblSync.AutoSize = True
        Me.lblSync.BackColor = System.Drawing.Color.Transparent
        Me.lblSync.Location = New System.Drawing.Point(15, 9)
        Me.lblSync.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSync.Name = "lblSync"
        Me.lblSync.Size = New System.Drawing.Size(204, 17)
        Me.lblSync.TabIndex = 1510
        Me.lblSync.Text = "Synchronizing online Database"
        Me.lblSync.Visible = False
        '
        'TimerSync
        '
        Me.TimerSync.Interval = 3000
        '
        'lblRecord
        '
        Me.lblRecord.AutoSize = True
        Me.lblRecord.BackColor = System.Drawing.Color.Transparent
        Me.lblRecord.Location = New System.Drawing.Point(15, 34)
        Me.lblRecord.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRecord.Name = "lblRecord"
        Me.lblRecord.Size = New System.Drawing.Size(84, 17)
        Me.lblRecord.TabIndex = 1511
        Me.lblRecord.Text = "Sync Online"
        Me.lblRecord.Visible = False
        '
        'cmdUserDefined2
        '
        Me.cmdUserDefined2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserDefined2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserDefined2.Enabled = False
        Me.cmdUserDefined2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUserDefined2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserDefined2.Location = New System.Drawing.Point(918, 342)
        Me.cmdUserDefined2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdUserDefined2.Name = "cmdUserDefined2"
        Me.cmdUserDefined2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserDefined2.Size = New System.Drawing.Size(156, 31)
        Me.cmdUserDefined2.TabIndex = 1512
        Me.cmdUserDefined2.TabStop = False
        Me.cmdUserDefined2.Text = "User Defined"
        Me.cmdUserDefined2.UseVisualStyleBackColor = False
        '
        'cmdUserDefined3
        '
        Me.cmdUserDefined3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserDefined3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserDefined3.Enabled = False
        Me.cmdUserDefined3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUserDefined3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserDefined3.Location = New System.Drawing.Point(918, 376)
        Me.cmdUserDefined3.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdUserDefined3.Name = "cmdUserDefined3"
        Me.cmdUserDefined3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserDefined3.Size = New System.Drawing.Size(156, 31)
        Me.cmdUserDefined3.TabIndex = 1513
        Me.cmdUserDefined3.TabStop = False
        Me.cmdUserDefined3.Text = "User Defined"
        Me.cmdUserDefined3.UseVisualStyleBackColor = False
        '
        'cmdReLog
        '
        Me.cmdReLog.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReLog.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReLog.Location = New System.Drawing.Point(1090, 115)
        Me.cmdReLog.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdReLog.Name = "cmdReLog"
        Me.cmdReLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReLog.Size = New System.Drawing.Size(154, 38)
        Me.cmdReLog.TabIndex = 1514
        Me.cmdReLog.Text = "Switch Log In"
        Me.cmdReLog.UseVisualStyleBackColor = True
        '
        'cmdOrphaned
        '
        Me.cmdOrphaned.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOrphaned.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOrphaned.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOrphaned.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOrphaned.Location = New System.Drawing.Point(238, 342)
        Me.cmdOrphaned.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOrphaned.Name = "cmdOrphaned"
        Me.cmdOrphaned.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOrphaned.Size = New System.Drawing.Size(156, 31)
        Me.cmdOrphaned.TabIndex = 1515
        Me.cmdOrphaned.TabStop = False
        Me.cmdOrphaned.Tag = "These open in the Debtor Screen"
        Me.cmdOrphaned.Text = "Orphaned Debtors"
        Me.cmdOrphaned.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(230, 441)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(1021, 2)
        Me.Label12.TabIndex = 1516
        '
        'cmdClosed
        '
        Me.cmdClosed.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClosed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClosed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClosed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClosed.Location = New System.Drawing.Point(754, 342)
        Me.cmdClosed.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdClosed.Name = "cmdClosed"
        Me.cmdClosed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClosed.Size = New System.Drawing.Size(156, 31)
        Me.cmdClosed.TabIndex = 1517
        Me.cmdClosed.TabStop = False
        Me.cmdClosed.Text = "Closed"
        Me.cmdClosed.UseVisualStyleBackColor = False
        '
        'cmdProcessServing
        '
        Me.cmdProcessServing.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProcessServing.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdProcessServing.Enabled = False
        Me.cmdProcessServing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcessServing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessServing.Location = New System.Drawing.Point(1081, 342)
        Me.cmdProcessServing.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdProcessServing.Name = "cmdProcessServing"
        Me.cmdProcessServing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdProcessServing.Size = New System.Drawing.Size(156, 31)
        Me.cmdProcessServing.TabIndex = 1518
        Me.cmdProcessServing.TabStop = False
        Me.cmdProcessServing.Text = "Process Serving"
        Me.cmdProcessServing.UseVisualStyleBackColor = False
        '
        'cmdPICases
        '
        Me.cmdPICases.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPICases.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPICases.Enabled = False
        Me.cmdPICases.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPICases.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPICases.Location = New System.Drawing.Point(1081, 376)
        Me.cmdPICases.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPICases.Name = "cmdPICases"
        Me.cmdPICases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPICases.Size = New System.Drawing.Size(156, 31)
        Me.cmdPICases.TabIndex = 1520
        Me.cmdPICases.TabStop = False
        Me.cmdPICases.Text = "PI Cases"
        Me.cmdPICases.UseVisualStyleBackColor = False
        '
        'cmdSubPrime
        '
        Me.cmdSubPrime.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSubPrime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSubPrime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubPrime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSubPrime.Location = New System.Drawing.Point(918, 410)
        Me.cmdSubPrime.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSubPrime.Name = "cmdSubPrime"
        Me.cmdSubPrime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSubPrime.Size = New System.Drawing.Size(156, 31)
        Me.cmdSubPrime.TabIndex = 1519
        Me.cmdSubPrime.TabStop = False
        Me.cmdSubPrime.Text = "Search Results"
        Me.cmdSubPrime.UseVisualStyleBackColor = False
        '
        'cmdLoanMod
        '
        Me.cmdLoanMod.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoanMod.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoanMod.Enabled = False
        Me.cmdLoanMod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoanMod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoanMod.Location = New System.Drawing.Point(1081, 410)
        Me.cmdLoanMod.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdLoanMod.Name = "cmdLoanMod"
        Me.cmdLoanMod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLoanMod.Size = New System.Drawing.Size(156, 31)
        Me.cmdLoanMod.TabIndex = 1522
        Me.cmdLoanMod.TabStop = False
        Me.cmdLoanMod.Text = "Loan Modification"
        Me.cmdLoanMod.UseVisualStyleBackColor = False
        '
        'cmdContractsOut
        '
        Me.cmdContractsOut.BackColor = System.Drawing.SystemColors.Control
        Me.cmdContractsOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdContractsOut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContractsOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdContractsOut.Location = New System.Drawing.Point(565, 376)
        Me.cmdContractsOut.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdContractsOut.Name = "cmdContractsOut"
        Me.cmdContractsOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdContractsOut.Size = New System.Drawing.Size(181, 31)
        Me.cmdContractsOut.TabIndex = 1521
        Me.cmdContractsOut.TabStop = False
        Me.cmdContractsOut.Text = "Contracts Out"
        Me.cmdContractsOut.UseVisualStyleBackColor = False
        '
        'TimerUser
        '
        Me.TimerUser.Interval = 6000
        '
        'TimerFlash
        '
        Me.TimerFlash.Interval = 2000
        '
        'TimerFlashDelay
        '
        Me.TimerFlashDelay.Interval = 30000
        '
        'ButtonColor
        '
        Me.ButtonColor.BackColor = System.Drawing.Color.Red
        Me.ButtonColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonColor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonColor.ForeColor = System.Drawing.Color.Black
        Me.ButtonColor.Location = New System.Drawing.Point(948, 9)
        Me.ButtonColor.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonColor.Name = "ButtonColor"
        Me.ButtonColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonColor.Size = New System.Drawing.Size(138, 31)
        Me.ButtonColor.TabIndex = 1523
        Me.ButtonColor.TabStop = False
        Me.ButtonColor.Text = "Color For Sub"
        Me.ButtonColor.UseVisualStyleBackColor = False
        Me.ButtonColor.Visible = False
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeader.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Black
        Me.lblHeader.Location = New System.Drawing.Point(24, 492)
        Me.lblHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHeader.Size = New System.Drawing.Size(1221, 33)
        Me.lblHeader.TabIndex = 1525
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(660, 118)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(279, 30)
        Me.Label13.TabIndex = 1526
        Me.Label13.Text = "Create New Account"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'pnlWhichOne
        '
        Me.pnlWhichOne.BackColor = System.Drawing.Color.Cyan
        Me.pnlWhichOne.Controls.Add(Me.LinkLabel2)
        Me.pnlWhichOne.Controls.Add(Me.Label402)
        Me.pnlWhichOne.Controls.Add(Me.lstDebtorMainList)
        Me.pnlWhichOne.Controls.Add(Me.lstCreditorMainList)
        Me.pnlWhichOne.Location = New System.Drawing.Point(328, 279)
        Me.pnlWhichOne.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlWhichOne.Name = "pnlWhichOne"
        Me.pnlWhichOne.Size = New System.Drawing.Size(605, 323)
        Me.pnlWhichOne.TabIndex = 1545
        Me.pnlWhichOne.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(525, 6)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(63, 25)
        Me.LinkLabel2.TabIndex = 654
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Close"
        '
        'Label402
        '
        Me.Label402.BackColor = System.Drawing.Color.Transparent
        Me.Label402.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label402.Location = New System.Drawing.Point(104, 21)
        Me.Label402.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label402.Name = "Label402"
        Me.Label402.Size = New System.Drawing.Size(396, 39)
        Me.Label402.TabIndex = 182
        Me.Label402.Text = "Where do you want to go?"
        Me.Label402.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstDebtorMainList
        '
        Me.lstDebtorMainList.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDebtorMainList.FormattingEnabled = True
        Me.lstDebtorMainList.ItemHeight = 17
        Me.lstDebtorMainList.Location = New System.Drawing.Point(36, 66)
        Me.lstDebtorMainList.Margin = New System.Windows.Forms.Padding(4)
        Me.lstDebtorMainList.Name = "lstDebtorMainList"
        Me.lstDebtorMainList.Size = New System.Drawing.Size(530, 225)
        Me.lstDebtorMainList.TabIndex = 137
        Me.lstDebtorMainList.TabStop = False
        Me.lstDebtorMainList.Visible = False
        '
        'lstCreditorMainList
        '
        Me.lstCreditorMainList.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCreditorMainList.FormattingEnabled = True
        Me.lstCreditorMainList.ItemHeight = 17
        Me.lstCreditorMainList.Location = New System.Drawing.Point(36, 66)
        Me.lstCreditorMainList.Margin = New System.Windows.Forms.Padding(4)
        Me.lstCreditorMainList.Name = "lstCreditorMainList"
        Me.lstCreditorMainList.Size = New System.Drawing.Size(530, 225)
        Me.lstCreditorMainList.TabIndex = 183
        Me.lstCreditorMainList.TabStop = False
        Me.lstCreditorMainList.Visible = False
        '
        'cmdMarylandData
        '
        Me.cmdMarylandData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarylandData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMarylandData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarylandData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarylandData.Location = New System.Drawing.Point(948, 115)
        Me.cmdMarylandData.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdMarylandData.Name = "cmdMarylandData"
        Me.cmdMarylandData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMarylandData.Size = New System.Drawing.Size(138, 38)
        Me.cmdMarylandData.TabIndex = 1546
        Me.cmdMarylandData.Text = "Maryland Data"
        Me.cmdMarylandData.UseVisualStyleBackColor = True
        Me.cmdMarylandData.Visible = False
        '
        'cmdResetResolution
        '
        Me.cmdResetResolution.BackColor = System.Drawing.SystemColors.Control
        Me.cmdResetResolution.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResetResolution.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResetResolution.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdResetResolution.Location = New System.Drawing.Point(1, 58)
        Me.cmdResetResolution.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdResetResolution.Name = "cmdResetResolution"
        Me.cmdResetResolution.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResetResolution.Size = New System.Drawing.Size(188, 38)
        Me.cmdResetResolution.TabIndex = 1547
        Me.cmdResetResolution.Text = "Set Screen Resolution"
        Me.cmdResetResolution.UseVisualStyleBackColor = True
        '
        'frmRPMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = My.Resources.Resources.lgrey016
        Me.ClientSize = New System.Drawing.Size(1260, 880)
        Me.Controls.Add(Me.pnlWhichOne)
        Me.Controls.Add(Me.cmdResetResolution)
        Me.Controls.Add(Me.Line6)
        Me.Controls.Add(Me.cmdMarylandData)
        Me.Controls.Add(Me.PanelNew)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ButtonColor)
        Me.Controls.Add(Me.cmdLoanMod)
        Me.Controls.Add(Me.cmdContractsOut)
        Me.Controls.Add(Me.cmdPICases)
        Me.Controls.Add(Me.cmdSubPrime)
        Me.Controls.Add(Me.cmdProcessServing)
        Me.Controls.Add(Me.cmdClosed)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdOrphaned)
        Me.Controls.Add(Me.cmdReLog)
        Me.Controls.Add(Me.cmdUserDefined3)
        Me.Controls.Add(Me.cmdUserDefined2)
        Me.Controls.Add(Me.lblRecord)
        Me.Controls.Add(Me.lblSync)
        Me.Controls.Add(Me.chkUseNextCol)
        Me.Controls.Add(Me.cmdLeads)
        Me.Controls.Add(Me.lblHeaderName)
        Me.Controls.Add(Me.cmdNewLead)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.cmdDebtors)
        Me.Controls.Add(Me.cmdCreditors)
        Me.Controls.Add(Me.LabelHeader)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.cmdUserDefined1)
        Me.Controls.Add(Me.cmdDefault7)
        Me.Controls.Add(Me.cmdColor7)
        Me.Controls.Add(Me.cmdDefault1)
        Me.Controls.Add(Me.cmdDefault5)
        Me.Controls.Add(Me.cmdDefault3)
        Me.Controls.Add(Me.cmdDefault4)
        Me.Controls.Add(Me.cmdDefault6)
        Me.Controls.Add(Me.cmdDefault2)
        Me.Controls.Add(Me.cmdColor2)
        Me.Controls.Add(Me.cmdColor3)
        Me.Controls.Add(Me.cmdColor5)
        Me.Controls.Add(Me.cmdColor6)
        Me.Controls.Add(Me.cmdColor4)
        Me.Controls.Add(Me.cmdColor1)
        Me.Controls.Add(Me.cmdChangeNumber)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNewNumber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtOldNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rdoCollection)
        Me.Controls.Add(Me.rdoJudgment)
        Me.Controls.Add(Me.rdoSolicitation)
        Me.Controls.Add(Me.cmdNewCaseNumber)
        Me.Controls.Add(Me.cmdMain)
        Me.Controls.Add(Me.txtNewCaseNumber)
        Me.Controls.Add(Me.cmdFindCaseNumber)
        Me.Controls.Add(Me.cmdAssigned)
        Me.Controls.Add(Me.cmdPendingJudgment)
        Me.Controls.Add(Me.cmdPurged)
        Me.Controls.Add(Me.cmdPendingBK)
        Me.Controls.Add(Me.cmdSatisfied)
        Me.Controls.Add(Me.cmdCollections)
        Me.Controls.Add(Me.cmdSolicitations)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdJudgments)
        Me.Controls.Add(Me.lblListCount)
        Me.Controls.Add(Me.lblListCountLabel)
        Me.Controls.Add(Me.Line10)
        Me.Controls.Add(Me.lblCaseNumberHeader)
        Me.Controls.Add(Me.Line9)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line5)
        Me.Controls.Add(Me.Line4)
        Me.Controls.Add(Me.Line3)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblSystem)
        Me.Controls.Add(Me.lblLicense)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.lblLeadHead)
        Me.Controls.Add(Me.lblLeadTotal)
        Me.Controls.Add(Me.lstMain)
        Me.Controls.Add(Me.lstMain1)
        Me.Controls.Add(Me.lstSearch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmRPMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RecoveryPro - Main Menu"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabDaily.ResumeLayout(False)
        Me.TabOther.ResumeLayout(False)
        Me.TabAdmin1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelNew.ResumeLayout(False)
        Me.pnlWhichOne.ResumeLayout(False)
        Me.pnlWhichOne.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
