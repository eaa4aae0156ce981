Partial Class frmRPPreferences
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me.Label370 = New System.Windows.Forms.Label
        Me.chkRPSData = New System.Windows.Forms.CheckBox
        Me.chkHostMibelio = New System.Windows.Forms.CheckBox
        Me.Label369 = New System.Windows.Forms.Label
        Me.Label368 = New System.Windows.Forms.Label
        Me.Label367 = New System.Windows.Forms.Label
        Me.Label366 = New System.Windows.Forms.Label
        Me.txtFTPPassword = New System.Windows.Forms.TextBox
        Me.txtFTPUsername = New System.Windows.Forms.TextBox
        Me.txtFTPServer = New System.Windows.Forms.TextBox
        Me.Label365 = New System.Windows.Forms.Label
        Me.Label364 = New System.Windows.Forms.Label
        Me.Label363 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label362 = New System.Windows.Forms.Label
        Me.Label361 = New System.Windows.Forms.Label
        Me.Label360 = New System.Windows.Forms.Label
        Me.chkHasOnline = New System.Windows.Forms.CheckBox
        Me.Label359 = New System.Windows.Forms.Label
        Me.Panel41 = New System.Windows.Forms.Panel
        Me.rdoVALMEMEX = New System.Windows.Forms.RadioButton
        Me.rdoToggle = New System.Windows.Forms.RadioButton
        Me.Label358 = New System.Windows.Forms.Label
        Me.Label357 = New System.Windows.Forms.Label
        Me.Label356 = New System.Windows.Forms.Label
        Me.Label355 = New System.Windows.Forms.Label
        Me.Label354 = New System.Windows.Forms.Label
        Me.Label353 = New System.Windows.Forms.Label
        Me.cmdCreate = New System.Windows.Forms.Button
        Me.Label352 = New System.Windows.Forms.Label
        Me.Label351 = New System.Windows.Forms.Label
        Me.Label350 = New System.Windows.Forms.Label
        Me.txtConnectionString = New System.Windows.Forms.TextBox
        Me.Label343 = New System.Windows.Forms.Label
        Me.TabRemoteCollectors = New System.Windows.Forms.TabPage
        Me.pnlRemote = New System.Windows.Forms.Panel
        Me.lblRemoteWarning = New System.Windows.Forms.Label
        Me.Label310 = New System.Windows.Forms.Label
        Me.txtCompanyId = New System.Windows.Forms.RichTextBox
        Me.Label309 = New System.Windows.Forms.Label
        Me.Label295 = New System.Windows.Forms.Label
        Me.Label308 = New System.Windows.Forms.Label
        Me.Label299 = New System.Windows.Forms.Label
        Me.Label307 = New System.Windows.Forms.Label
        Me.Label298 = New System.Windows.Forms.Label
        Me.Label306 = New System.Windows.Forms.Label
        Me.Label297 = New System.Windows.Forms.Label
        Me.Label305 = New System.Windows.Forms.Label
        Me.Label296 = New System.Windows.Forms.Label
        Me.Label304 = New System.Windows.Forms.Label
        Me.lstRemote = New System.Windows.Forms.ListBox
        Me.Label303 = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.Label302 = New System.Windows.Forms.Label
        Me.txtNewID = New System.Windows.Forms.TextBox
        Me.Label300 = New System.Windows.Forms.Label
        Me.Label301 = New System.Windows.Forms.Label
        Me.cmdEnter = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.lblNewID = New System.Windows.Forms.Label
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.Label341 = New System.Windows.Forms.Label
        Me.TabStateRates = New System.Windows.Forms.TabPage
        Me.pnlStateInterest = New System.Windows.Forms.Panel
        Me.Label109 = New System.Windows.Forms.Label
        Me.txtTemp = New System.Windows.Forms.TextBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.lstPayments = New System.Windows.Forms.ListBox
        Me.Label116 = New System.Windows.Forms.Label
        Me.cmdDeleteRate = New System.Windows.Forms.Button
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.txtState1 = New System.Windows.Forms.TextBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.txtState2 = New System.Windows.Forms.TextBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.txtState3 = New System.Windows.Forms.TextBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.txtState4 = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.txtNewAPR = New System.Windows.Forms.TextBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.lstHistory = New System.Windows.Forms.ListBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.cmdSetRate = New System.Windows.Forms.Button
        Me.Label122 = New System.Windows.Forms.Label
        Me.cboStateName = New System.Windows.Forms.ComboBox
        Me.Label342 = New System.Windows.Forms.Label
        Me.TabColors = New System.Windows.Forms.TabPage
        Me.pnlColors = New System.Windows.Forms.Panel
        Me.Label173 = New System.Windows.Forms.Label
        Me.Label241 = New System.Windows.Forms.Label
        Me.cmdColor1 = New System.Windows.Forms.Button
        Me.Label239 = New System.Windows.Forms.Label
        Me.cmdColor4 = New System.Windows.Forms.Button
        Me.Label240 = New System.Windows.Forms.Label
        Me.cmdColor6 = New System.Windows.Forms.Button
        Me.cmdFont7 = New System.Windows.Forms.Button
        Me.cmdColor5 = New System.Windows.Forms.Button
        Me.cmdFont2 = New System.Windows.Forms.Button
        Me.cmdColor3 = New System.Windows.Forms.Button
        Me.cmdFont3 = New System.Windows.Forms.Button
        Me.cmdColor2 = New System.Windows.Forms.Button
        Me.cmdFont5 = New System.Windows.Forms.Button
        Me.cmdDefault2 = New System.Windows.Forms.Button
        Me.cmdFont6 = New System.Windows.Forms.Button
        Me.cmdDefault6 = New System.Windows.Forms.Button
        Me.cmdFont4 = New System.Windows.Forms.Button
        Me.cmdDefault4 = New System.Windows.Forms.Button
        Me.cmdFont1 = New System.Windows.Forms.Button
        Me.cmdDefault3 = New System.Windows.Forms.Button
        Me.cmdDefault5 = New System.Windows.Forms.Button
        Me.Label172 = New System.Windows.Forms.Label
        Me.cmdDefault1 = New System.Windows.Forms.Button
        Me.Label114 = New System.Windows.Forms.Label
        Me.cmdColor7 = New System.Windows.Forms.Button
        Me.Label113 = New System.Windows.Forms.Label
        Me.cmdDefault7 = New System.Windows.Forms.Button
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label404 = New System.Windows.Forms.Label
        Me.TabOther = New System.Windows.Forms.TabPage
        Me.pnlOther = New System.Windows.Forms.Panel
        Me.lblJDMonthly = New System.Windows.Forms.Label
        Me.Label243 = New System.Windows.Forms.Label
        Me.lblGarnisheeMonthly = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.Label382 = New System.Windows.Forms.Label
        Me.txtDBPathMain = New System.Windows.Forms.TextBox
        Me.cboJDMonthly = New System.Windows.Forms.ComboBox
        Me.cmdPathMain = New System.Windows.Forms.Button
        Me.cboGarnisheeMonthly = New System.Windows.Forms.ComboBox
        Me.Label163 = New System.Windows.Forms.Label
        Me.Label380 = New System.Windows.Forms.Label
        Me.txtDBPathBackUp = New System.Windows.Forms.TextBox
        Me.Label381 = New System.Windows.Forms.Label
        Me.cmdPathBK = New System.Windows.Forms.Button
        Me.chkDontVerify = New System.Windows.Forms.CheckBox
        Me.chkUseBackUp = New System.Windows.Forms.CheckBox
        Me.Label319 = New System.Windows.Forms.Label
        Me.cboListDefault = New System.Windows.Forms.ComboBox
        Me.txtSettlement = New System.Windows.Forms.TextBox
        Me.txtColCaseNumberPrefix = New System.Windows.Forms.TextBox
        Me.Label254 = New System.Windows.Forms.Label
        Me.Label166 = New System.Windows.Forms.Label
        Me.cboPayAsYouGo = New System.Windows.Forms.ComboBox
        Me.txtAccountClosed = New System.Windows.Forms.TextBox
        Me.cboJDStatementofAccount = New System.Windows.Forms.ComboBox
        Me.Label168 = New System.Windows.Forms.Label
        Me.Label167 = New System.Windows.Forms.Label
        Me.txtAccountPurged = New System.Windows.Forms.TextBox
        Me.cmdDeleteCreditors = New System.Windows.Forms.Button
        Me.Label169 = New System.Windows.Forms.Label
        Me.cboJCPayments = New System.Windows.Forms.ComboBox
        Me.txtJDPurged = New System.Windows.Forms.TextBox
        Me.cmdDeleteDebtors = New System.Windows.Forms.Button
        Me.Label170 = New System.Windows.Forms.Label
        Me.lblPayAsYouGo = New System.Windows.Forms.Label
        Me.txtVerifyDays = New System.Windows.Forms.TextBox
        Me.lblJDStatementofAccount = New System.Windows.Forms.Label
        Me.Label171 = New System.Windows.Forms.Label
        Me.lblJCMonthlyStatement = New System.Windows.Forms.Label
        Me.Label175 = New System.Windows.Forms.Label
        Me.Label242 = New System.Windows.Forms.Label
        Me.Label252 = New System.Windows.Forms.Label
        Me.lblJCPayments = New System.Windows.Forms.Label
        Me.cmdDeleteAccounts = New System.Windows.Forms.Button
        Me.Label253 = New System.Windows.Forms.Label
        Me.lblJCStatusReport = New System.Windows.Forms.Label
        Me.cboJCStatusReport = New System.Windows.Forms.ComboBox
        Me.txtExpiringAgreement = New System.Windows.Forms.TextBox
        Me.cmdPathUser = New System.Windows.Forms.Button
        Me.Label255 = New System.Windows.Forms.Label
        Me.cboJCStatementofAccount = New System.Windows.Forms.ComboBox
        Me.Label177 = New System.Windows.Forms.Label
        Me.lblJCStatementofAccount = New System.Windows.Forms.Label
        Me.Label246 = New System.Windows.Forms.Label
        Me.txtDBPathUsers = New System.Windows.Forms.TextBox
        Me.txtExpiringSOL = New System.Windows.Forms.TextBox
        Me.Label244 = New System.Windows.Forms.Label
        Me.Label245 = New System.Windows.Forms.Label
        Me.Label256 = New System.Windows.Forms.Label
        Me.Label178 = New System.Windows.Forms.Label
        Me.cboJCMonthlyStatement = New System.Windows.Forms.ComboBox
        Me.Label403 = New System.Windows.Forms.Label
        Me.TabOtherScreens = New System.Windows.Forms.TabPage
        Me.pnlOtherScreens = New System.Windows.Forms.Panel
        Me.chkActivateProcess = New System.Windows.Forms.CheckBox
        Me.chkActivatePI = New System.Windows.Forms.CheckBox
        Me.chkActivateLoanMod = New System.Windows.Forms.CheckBox
        Me.lblOtherScreens = New System.Windows.Forms.Label
        Me.Label148 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.TabPaidSearches = New System.Windows.Forms.TabPage
        Me.pnlSubPrime = New System.Windows.Forms.Panel
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabSubprimeReports = New System.Windows.Forms.TabPage
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Label379 = New System.Windows.Forms.Label
        Me.chkActivateSubPrime = New System.Windows.Forms.CheckBox
        Me.Label262 = New System.Windows.Forms.Label
        Me.TabSubprimeReports2 = New System.Windows.Forms.TabPage
        Me.RichTextBox6 = New System.Windows.Forms.RichTextBox
        Me.Label410 = New System.Windows.Forms.Label
        Me.chkActivateSubPrime2 = New System.Windows.Forms.CheckBox
        Me.Label411 = New System.Windows.Forms.Label
        Me.TabEmployment1 = New System.Windows.Forms.TabPage
        Me.txtESearchCount1 = New System.Windows.Forms.TextBox
        Me.Label396 = New System.Windows.Forms.Label
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox
        Me.Label392 = New System.Windows.Forms.Label
        Me.chkActivateESearch1 = New System.Windows.Forms.CheckBox
        Me.Label393 = New System.Windows.Forms.Label
        Me.TabEmployment2 = New System.Windows.Forms.TabPage
        Me.txtESearchCount2 = New System.Windows.Forms.TextBox
        Me.Label397 = New System.Windows.Forms.Label
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox
        Me.Label394 = New System.Windows.Forms.Label
        Me.chkActivateESearch2 = New System.Windows.Forms.CheckBox
        Me.Label395 = New System.Windows.Forms.Label
        Me.TabEmployment3 = New System.Windows.Forms.TabPage
        Me.txtESearchCount3 = New System.Windows.Forms.TextBox
        Me.Label176 = New System.Windows.Forms.Label
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox
        Me.Label398 = New System.Windows.Forms.Label
        Me.chkActivateESearch3 = New System.Windows.Forms.CheckBox
        Me.Label405 = New System.Windows.Forms.Label
        Me.TabEmployment4 = New System.Windows.Forms.TabPage
        Me.txtESearchCount4 = New System.Windows.Forms.TextBox
        Me.Label406 = New System.Windows.Forms.Label
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox
        Me.Label407 = New System.Windows.Forms.Label
        Me.chkActivateESearch4 = New System.Windows.Forms.CheckBox
        Me.Label408 = New System.Windows.Forms.Label
        Me.Label261 = New System.Windows.Forms.Label
        Me.TabUserPools = New System.Windows.Forms.TabPage
        Me.pnlUserPools = New System.Windows.Forms.Panel
        Me.Panel39 = New System.Windows.Forms.Panel
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.Label335 = New System.Windows.Forms.Label
        Me.Label334 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.RichTextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label333 = New System.Windows.Forms.Label
        Me.txtGroupName = New System.Windows.Forms.TextBox
        Me.lblGroupName = New System.Windows.Forms.Label
        Me.cboUserGroups = New System.Windows.Forms.ComboBox
        Me.Label332 = New System.Windows.Forms.Label
        Me.chkIndy = New System.Windows.Forms.CheckBox
        Me.lblIndyUser = New System.Windows.Forms.Label
        Me.cmdCloseIndy = New System.Windows.Forms.Button
        Me.Label344 = New System.Windows.Forms.Label
        Me.Label348 = New System.Windows.Forms.Label
        Me.TabDebtPools = New System.Windows.Forms.TabPage
        Me.pnlDebtPools = New System.Windows.Forms.Panel
        Me.Label391 = New System.Windows.Forms.Label
        Me.Label390 = New System.Windows.Forms.Label
        Me.cboHeaderName = New System.Windows.Forms.ComboBox
        Me.Label346 = New System.Windows.Forms.Label
        Me.Label387 = New System.Windows.Forms.Label
        Me.cboDefaultPool = New System.Windows.Forms.ComboBox
        Me.Label388 = New System.Windows.Forms.Label
        Me.txtDebtPool = New System.Windows.Forms.TextBox
        Me.cmdSavePool = New System.Windows.Forms.Button
        Me.lstDebtPools = New System.Windows.Forms.ListBox
        Me.cmdNewPool = New System.Windows.Forms.Button
        Me.cmdDeletePool = New System.Windows.Forms.Button
        Me.Label389 = New System.Windows.Forms.Label
        Me.Label347 = New System.Windows.Forms.Label
        Me.TabLetterHead = New System.Windows.Forms.TabPage
        Me.pnlLetterHeads = New System.Windows.Forms.Panel
        Me.Label384 = New System.Windows.Forms.Label
        Me.Label386 = New System.Windows.Forms.Label
        Me.txtAddress1LH = New System.Windows.Forms.TextBox
        Me.Label385 = New System.Windows.Forms.Label
        Me.txtAddress2LH = New System.Windows.Forms.TextBox
        Me.cboDefaultHeader = New System.Windows.Forms.ComboBox
        Me.Label288 = New System.Windows.Forms.Label
        Me.txtContactLH = New System.Windows.Forms.TextBox
        Me.txtHeaderName = New System.Windows.Forms.TextBox
        Me.txtPhoneLH = New System.Windows.Forms.TextBox
        Me.cmdSaveHeader = New System.Windows.Forms.Button
        Me.txtWebsiteLH = New System.Windows.Forms.TextBox
        Me.lstLetterHeaders = New System.Windows.Forms.ListBox
        Me.Label289 = New System.Windows.Forms.Label
        Me.cmdNewHeader = New System.Windows.Forms.Button
        Me.txtCoNameLH = New System.Windows.Forms.TextBox
        Me.cmdDeleteHeader = New System.Windows.Forms.Button
        Me.Label291 = New System.Windows.Forms.Label
        Me.Label286 = New System.Windows.Forms.Label
        Me.Label287 = New System.Windows.Forms.Label
        Me.Label292 = New System.Windows.Forms.Label
        Me.Label290 = New System.Windows.Forms.Label
        Me.txtEnvelopeReturnName = New System.Windows.Forms.TextBox
        Me.Label249 = New System.Windows.Forms.Label
        Me.Label399 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox53 = New System.Windows.Forms.CheckBox
        Me.CheckBox67 = New System.Windows.Forms.CheckBox
        Me.CheckBox68 = New System.Windows.Forms.CheckBox
        Me.CheckBox69 = New System.Windows.Forms.CheckBox
        Me.CheckBox70 = New System.Windows.Forms.CheckBox
        Me.CheckBox71 = New System.Windows.Forms.CheckBox
        Me.CheckBox72 = New System.Windows.Forms.CheckBox
        Me.CheckBox73 = New System.Windows.Forms.CheckBox
        Me.CheckBox74 = New System.Windows.Forms.CheckBox
        Me.CheckBox75 = New System.Windows.Forms.CheckBox
        Me.CheckBox76 = New System.Windows.Forms.CheckBox
        Me.CheckBox77 = New System.Windows.Forms.CheckBox
        Me.CheckBox78 = New System.Windows.Forms.CheckBox
        Me.CheckBox79 = New System.Windows.Forms.CheckBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.CheckBox80 = New System.Windows.Forms.CheckBox
        Me.CheckBox81 = New System.Windows.Forms.CheckBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.CheckBox82 = New System.Windows.Forms.CheckBox
        Me.CheckBox83 = New System.Windows.Forms.CheckBox
        Me.CheckBox84 = New System.Windows.Forms.CheckBox
        Me.CheckBox85 = New System.Windows.Forms.CheckBox
        Me.CheckBox86 = New System.Windows.Forms.CheckBox
        Me.CheckBox87 = New System.Windows.Forms.CheckBox
        Me.CheckBox88 = New System.Windows.Forms.CheckBox
        Me.CheckBox89 = New System.Windows.Forms.CheckBox
        Me.CheckBox90 = New System.Windows.Forms.CheckBox
        Me.CheckBox91 = New System.Windows.Forms.CheckBox
        Me.CheckBox92 = New System.Windows.Forms.CheckBox
        Me.CheckBox93 = New System.Windows.Forms.CheckBox
        Me.CheckBox94 = New System.Windows.Forms.CheckBox
        Me.CheckBox95 = New System.Windows.Forms.CheckBox
        Me.CheckBox96 = New System.Windows.Forms.CheckBox
        Me.CheckBox97 = New System.Windows.Forms.CheckBox
        Me.CheckBox98 = New System.Windows.Forms.CheckBox
        Me.CheckBox99 = New System.Windows.Forms.CheckBox
        Me.CheckBox100 = New System.Windows.Forms.CheckBox
        Me.CheckBox101 = New System.Windows.Forms.CheckBox
        Me.CheckBox102 = New System.Windows.Forms.CheckBox
        Me.CheckBox103 = New System.Windows.Forms.CheckBox
        Me.CheckBox104 = New System.Windows.Forms.CheckBox
        Me.CheckBox105 = New System.Windows.Forms.CheckBox
        Me.CheckBox106 = New System.Windows.Forms.CheckBox
        Me.CheckBox107 = New System.Windows.Forms.CheckBox
        Me.CheckBox108 = New System.Windows.Forms.CheckBox
        Me.CheckBox109 = New System.Windows.Forms.CheckBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.CheckBox110 = New System.Windows.Forms.CheckBox
        Me.CheckBox111 = New System.Windows.Forms.CheckBox
        Me.CheckBox112 = New System.Windows.Forms.CheckBox
        Me.CheckBox113 = New System.Windows.Forms.CheckBox
        Me.CheckBox114 = New System.Windows.Forms.CheckBox
        Me.CheckBox115 = New System.Windows.Forms.CheckBox
        Me.CheckBox116 = New System.Windows.Forms.CheckBox
        Me.CheckBox117 = New System.Windows.Forms.CheckBox
        Me.CheckBox118 = New System.Windows.Forms.CheckBox
        Me.CheckBox119 = New System.Windows.Forms.CheckBox
        Me.CheckBox120 = New System.Windows.Forms.CheckBox
        Me.CheckBox121 = New System.Windows.Forms.CheckBox
        Me.CheckBox122 = New System.Windows.Forms.CheckBox
        Me.CheckBox123 = New System.Windows.Forms.CheckBox
        Me.CheckBox124 = New System.Windows.Forms.CheckBox
        Me.CheckBox125 = New System.Windows.Forms.CheckBox
        Me.CheckBox126 = New System.Windows.Forms.CheckBox
        Me.CheckBox127 = New System.Windows.Forms.CheckBox
        Me.CheckBox128 = New System.Windows.Forms.CheckBox
        Me.CheckBox129 = New System.Windows.Forms.CheckBox
        Me.CheckBox130 = New System.Windows.Forms.CheckBox
        Me.CheckBox131 = New System.Windows.Forms.CheckBox
        Me.CheckBox132 = New System.Windows.Forms.CheckBox
        Me.CheckBox133 = New System.Windows.Forms.CheckBox
        Me.CheckBox134 = New System.Windows.Forms.CheckBox
        Me.CheckBox135 = New System.Windows.Forms.CheckBox
        Me.CheckBox136 = New System.Windows.Forms.CheckBox
        Me.CheckBox137 = New System.Windows.Forms.CheckBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TimerSync = New System.Windows.Forms.Timer(Me.components)
        Me.TimerUser = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label402 = New System.Windows.Forms.Label()
        Me.lstDB = New System.Windows.Forms.ListBox()
        Me.chkActivateSubPrime1 = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.TabCompanyInfo.SuspendLayout()
        Me.TabCollectionLetters.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.TabJudgmentLetters.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TabSolicitationLetters.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.TabNonScheduled.SuspendLayout()
        Me.TabSearches.SuspendLayout()
        Me.TabClientWatch.SuspendLayout()
        Me.pnlClientWatch.SuspendLayout()
        Me.TabDefaultSettings.SuspendLayout()
        Me.TabUserDefined1.SuspendLayout()
        Me.pnlUserDefined.SuspendLayout()
        Me.TabUserDefined2.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.Panel43.SuspendLayout()
        Me.Panel42.SuspendLayout()
        Me.TabStatus.SuspendLayout()
        Me.pnlStatus1.SuspendLayout()
        Me.TabJudgmentType_CollectionAccountType.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.TabArbLetters.SuspendLayout()
        Me.panelcover.SuspendLayout()
        Me.TabUsers.SuspendLayout()
        Me.pnlUsers.SuspendLayout()
        Me.Panel46.SuspendLayout()
        Me.TabOnlineDB.SuspendLayout()
        Me.pnlOnlineDB.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.TabRemoteCollectors.SuspendLayout()
        Me.pnlRemote.SuspendLayout()
        Me.TabStateRates.SuspendLayout()
        Me.pnlStateInterest.SuspendLayout()
        Me.TabColors.SuspendLayout()
        Me.pnlColors.SuspendLayout()
        Me.TabOther.SuspendLayout()
        Me.pnlOther.SuspendLayout()
        Me.TabOtherScreens.SuspendLayout()
        Me.pnlOtherScreens.SuspendLayout()
        Me.TabPaidSearches.SuspendLayout()
        Me.pnlSubPrime.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabSubprimeReports.SuspendLayout()
        Me.TabSubprimeReports2.SuspendLayout()
        Me.TabEmployment1.SuspendLayout()
        Me.TabEmployment2.SuspendLayout()
        Me.TabEmployment3.SuspendLayout()
        Me.TabEmployment4.SuspendLayout()
        Me.TabUserPools.SuspendLayout()
        Me.pnlUserPools.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.TabDebtPools.SuspendLayout()
        Me.pnlDebtPools.SuspendLayout()
        Me.TabLetterHead.SuspendLayout()
        Me.pnlLetterHeads.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPreferencesMainHeader
        '
        Me.lblPreferencesMainHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblPreferencesMainHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPreferencesMainHeader.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreferencesMainHeader.ForeColor = System.Drawing.Color.Red
        Me.lblPreferencesMainHeader.Location = New System.Drawing.Point(440, 4)
        Me.lblPreferencesMainHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPreferencesMainHeader.Name = "lblPreferencesMainHeader"
        Me.lblPreferencesMainHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPreferencesMainHeader.Size = New System.Drawing.Size(425, 44)
        Me.lblPreferencesMainHeader.TabIndex = 314
        Me.lblPreferencesMainHeader.Text = "Preferences Menu"
        Me.lblPreferencesMainHeader.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtCompanyFax
        '
        Me.txtCompanyFax.AcceptsReturn = True
        Me.txtCompanyFax.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyFax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyFax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyFax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyFax.Location = New System.Drawing.Point(140, 295)
        Me.txtCompanyFax.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyFax.MaxLength = 25
        Me.txtCompanyFax.Name = "txtCompanyFax"
        Me.txtCompanyFax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyFax.Size = New System.Drawing.Size(162, 26)
        Me.txtCompanyFax.TabIndex = 6
        '
        'txtCompanyPhone2
        '
        Me.txtCompanyPhone2.AcceptsReturn = True
        Me.txtCompanyPhone2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyPhone2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyPhone2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyPhone2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyPhone2.Location = New System.Drawing.Point(140, 261)
        Me.txtCompanyPhone2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyPhone2.MaxLength = 25
        Me.txtCompanyPhone2.Name = "txtCompanyPhone2"
        Me.txtCompanyPhone2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyPhone2.Size = New System.Drawing.Size(162, 26)
        Me.txtCompanyPhone2.TabIndex = 5
        '
        'txtCompanyPhone1
        '
        Me.txtCompanyPhone1.AcceptsReturn = True
        Me.txtCompanyPhone1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyPhone1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyPhone1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyPhone1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyPhone1.Location = New System.Drawing.Point(140, 228)
        Me.txtCompanyPhone1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyPhone1.MaxLength = 25
        Me.txtCompanyPhone1.Name = "txtCompanyPhone1"
        Me.txtCompanyPhone1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyPhone1.Size = New System.Drawing.Size(162, 26)
        Me.txtCompanyPhone1.TabIndex = 4
        '
        'txtCompanyAddress2
        '
        Me.txtCompanyAddress2.AcceptsReturn = True
        Me.txtCompanyAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyAddress2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyAddress2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyAddress2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyAddress2.Location = New System.Drawing.Point(140, 194)
        Me.txtCompanyAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyAddress2.MaxLength = 50
        Me.txtCompanyAddress2.Name = "txtCompanyAddress2"
        Me.txtCompanyAddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyAddress2.Size = New System.Drawing.Size(506, 26)
        Me.txtCompanyAddress2.TabIndex = 3
        '
        'txtCompanyAddress1
        '
        Me.txtCompanyAddress1.AcceptsReturn = True
        Me.txtCompanyAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyAddress1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyAddress1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyAddress1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyAddress1.Location = New System.Drawing.Point(140, 160)
        Me.txtCompanyAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyAddress1.MaxLength = 60
        Me.txtCompanyAddress1.Name = "txtCompanyAddress1"
        Me.txtCompanyAddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyAddress1.Size = New System.Drawing.Size(506, 26)
        Me.txtCompanyAddress1.TabIndex = 2
        '
        'txtCompanyContact
        '
        Me.txtCompanyContact.AcceptsReturn = True
        Me.txtCompanyContact.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyContact.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyContact.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyContact.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyContact.Location = New System.Drawing.Point(140, 126)
        Me.txtCompanyContact.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyContact.MaxLength = 50
        Me.txtCompanyContact.Name = "txtCompanyContact"
        Me.txtCompanyContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyContact.Size = New System.Drawing.Size(506, 26)
        Me.txtCompanyContact.TabIndex = 1
        '
        'txtCompanyName
        '
        Me.txtCompanyName.AcceptsReturn = True
        Me.txtCompanyName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyName.Location = New System.Drawing.Point(140, 92)
        Me.txtCompanyName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyName.MaxLength = 50
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyName.Size = New System.Drawing.Size(506, 26)
        Me.txtCompanyName.TabIndex = 0
        '
        'txtCompanyEmail
        '
        Me.txtCompanyEmail.AcceptsReturn = True
        Me.txtCompanyEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompanyEmail.Location = New System.Drawing.Point(140, 329)
        Me.txtCompanyEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyEmail.MaxLength = 75
        Me.txtCompanyEmail.Name = "txtCompanyEmail"
        Me.txtCompanyEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompanyEmail.Size = New System.Drawing.Size(462, 26)
        Me.txtCompanyEmail.TabIndex = 7
        '
        'Line8
        '
        Me.Line8.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line8.Location = New System.Drawing.Point(9, 78)
        Me.Line8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line8.Name = "Line8"
        Me.Line8.Size = New System.Drawing.Size(4, 503)
        Me.Line8.TabIndex = 364
        '
        'Line7
        '
        Me.Line7.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line7.Location = New System.Drawing.Point(9, 578)
        Me.Line7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line7.Name = "Line7"
        Me.Line7.Size = New System.Drawing.Size(1196, 4)
        Me.Line7.TabIndex = 365
        '
        'Line6
        '
        Me.Line6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line6.Location = New System.Drawing.Point(9, 78)
        Me.Line6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(1196, 4)
        Me.Line6.TabIndex = 366
        '
        'Line5
        '
        Me.Line5.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line5.Location = New System.Drawing.Point(652, 78)
        Me.Line5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(4, 503)
        Me.Line5.TabIndex = 367
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(14, 95)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(121, 19)
        Me.Label34.TabIndex = 363
        Me.Label34.Text = "Co. Name:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(14, 129)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(121, 19)
        Me.Label33.TabIndex = 362
        Me.Label33.Text = "Contact:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(14, 162)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(121, 19)
        Me.Label32.TabIndex = 361
        Me.Label32.Text = "Address:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(14, 196)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(121, 19)
        Me.Label31.TabIndex = 360
        Me.Label31.Text = "City, State, Zip:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(14, 230)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(121, 19)
        Me.Label30.TabIndex = 359
        Me.Label30.Text = "Phone1:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(14, 264)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(121, 19)
        Me.Label29.TabIndex = 358
        Me.Label29.Text = "Phone2:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(14, 298)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(121, 19)
        Me.Label28.TabIndex = 357
        Me.Label28.Text = "Fax:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(14, 331)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(121, 19)
        Me.Label27.TabIndex = 356
        Me.Label27.Text = "Email:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(1100, 4)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(148, 58)
        Me.cmdCancel.TabIndex = 369
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(918, 4)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(148, 58)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabCompanyInfo)
        Me.TabControl1.Controls.Add(Me.TabCollectionLetters)
        Me.TabControl1.Controls.Add(Me.TabJudgmentLetters)
        Me.TabControl1.Controls.Add(Me.TabSolicitationLetters)
        Me.TabControl1.Controls.Add(Me.TabNonScheduled)
        Me.TabControl1.Controls.Add(Me.TabSearches)
        Me.TabControl1.Controls.Add(Me.TabClientWatch)
        Me.TabControl1.Controls.Add(Me.TabDefaultSettings)
        Me.TabControl1.Controls.Add(Me.TabUserDefined1)
        Me.TabControl1.Controls.Add(Me.TabUserDefined2)
        Me.TabControl1.Controls.Add(Me.TabStatus)
        Me.TabControl1.Controls.Add(Me.TabJudgmentType_CollectionAccountType)
        Me.TabControl1.Controls.Add(Me.TabArbLetters)
        Me.TabControl1.Controls.Add(Me.TabUsers)
        Me.TabControl1.Controls.Add(Me.TabOnlineDB)
        Me.TabControl1.Controls.Add(Me.TabRemoteCollectors)
        Me.TabControl1.Controls.Add(Me.TabStateRates)
        Me.TabControl1.Controls.Add(Me.TabColors)
        Me.TabControl1.Controls.Add(Me.TabOther)
        Me.TabControl1.Controls.Add(Me.TabOtherScreens)
        Me.TabControl1.Controls.Add(Me.TabPaidSearches)
        Me.TabControl1.Controls.Add(Me.TabUserPools)
        Me.TabControl1.Controls.Add(Me.TabDebtPools)
        Me.TabControl1.Controls.Add(Me.TabLetterHead)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 75)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1232, 769)
        Me.TabControl1.TabIndex = 370
        Me.TabControl1.TabStop = False
        '
        'TabCompanyInfo
        '
        Me.TabCompanyInfo.BackColor = System.Drawing.Color.Transparent
        Me.TabCompanyInfo.BackgroundImage = My.Resources.Resources.lgrey016
        Me.TabCompanyInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabCompanyInfo.Controls.Add(Me.Label383)
        Me.TabCompanyInfo.Controls.Add(Me.Label294)
        Me.TabCompanyInfo.Controls.Add(Me.Label293)
        Me.TabCompanyInfo.Controls.Add(Me.Label265)
        Me.TabCompanyInfo.Controls.Add(Me.txtComputerName)
        Me.TabCompanyInfo.Controls.Add(Me.Label264)
        Me.TabCompanyInfo.Controls.Add(Me.txtAffiliation)
        Me.TabCompanyInfo.Controls.Add(Me.Label263)
        Me.TabCompanyInfo.Controls.Add(Me.lblCompanyHeader)
        Me.TabCompanyInfo.Controls.Add(Me.Label165)
        Me.TabCompanyInfo.Controls.Add(Me.txtPassword)
        Me.TabCompanyInfo.Controls.Add(Me.Label164)
        Me.TabCompanyInfo.Controls.Add(Me.txtCompanyWebSite)
        Me.TabCompanyInfo.Controls.Add(Me.txtCompanyAddress2)
        Me.TabCompanyInfo.Controls.Add(Me.Label27)
        Me.TabCompanyInfo.Controls.Add(Me.Label28)
        Me.TabCompanyInfo.Controls.Add(Me.Label29)
        Me.TabCompanyInfo.Controls.Add(Me.Label30)
        Me.TabCompanyInfo.Controls.Add(Me.Label31)
        Me.TabCompanyInfo.Controls.Add(Me.txtCompanyFax)
        Me.TabCompanyInfo.Controls.Add(Me.Label32)
        Me.TabCompanyInfo.Controls.Add(Me.txtCompanyPhone2)
        Me.TabCompanyInfo.Controls.Add(Me.Label33)
        Me.TabCompanyInfo.Controls.Add(Me.txtCompanyPhone1)
        Me.TabCompanyInfo.Controls.Add(Me.Label34)
        Me.TabCompanyInfo.Controls.Add(Me.Line5)
        Me.TabCompanyInfo.Controls.Add(Me.txtCompanyAddress1)
        Me.TabCompanyInfo.Controls.Add(Me.Line6)
        Me.TabCompanyInfo.Controls.Add(Me.txtCompanyContact)
        Me.TabCompanyInfo.Controls.Add(Me.Line7)
        Me.TabCompanyInfo.Controls.Add(Me.txtCompanyName)
        Me.TabCompanyInfo.Controls.Add(Me.Line8)
        Me.TabCompanyInfo.Controls.Add(Me.txtCompanyEmail)
        Me.TabCompanyInfo.Controls.Add(Me.Label174)
        Me.TabCompanyInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabCompanyInfo.Location = New System.Drawing.Point(4, 125)
        Me.TabCompanyInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.TabCompanyInfo.Name = "TabCompanyInfo"
        Me.TabCompanyInfo.Padding = New System.Windows.Forms.Padding(4)
        Me.TabCompanyInfo.Size = New System.Drawing.Size(1224, 640)
        Me.TabCompanyInfo.TabIndex = 0
        Me.TabCompanyInfo.Text = "  Company Info  "
        Me.TabCompanyInfo.UseVisualStyleBackColor = True
        '
        'Label383
        '
        Me.Label383.BackColor = System.Drawing.Color.Transparent
        Me.Label383.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label383.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label383.ForeColor = System.Drawing.Color.Red
        Me.Label383.Location = New System.Drawing.Point(706, 92)
        Me.Label383.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label383.Name = "Label383"
        Me.Label383.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label383.Size = New System.Drawing.Size(446, 95)
        Me.Label383.TabIndex = 654
        Me.Label383.Text = "Letter Head information has been moved to the letter heads tab."
        Me.Label383.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label294
        '
        Me.Label294.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label294.Location = New System.Drawing.Point(654, 24)
        Me.Label294.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(1, 62)
        Me.Label294.TabIndex = 653
        '
        'Label293
        '
        Me.Label293.BackColor = System.Drawing.SystemColors.WindowText
        Me.Label293.Location = New System.Drawing.Point(1202, 78)
        Me.Label293.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(4, 503)
        Me.Label293.TabIndex = 652
        '
        'Label265
        '
        Me.Label265.BackColor = System.Drawing.Color.Transparent
        Me.Label265.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label265.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label265.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label265.Location = New System.Drawing.Point(20, 474)
        Me.Label265.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label265.Name = "Label265"
        Me.Label265.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label265.Size = New System.Drawing.Size(302, 19)
        Me.Label265.TabIndex = 638
        Me.Label265.Text = "Name of Computer (ie Brisanix's Computer):"
        Me.Label265.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label265.Visible = False
        '
        'txtComputerName
        '
        Me.txtComputerName.AcceptsReturn = True
        Me.txtComputerName.BackColor = System.Drawing.SystemColors.Window
        Me.txtComputerName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComputerName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComputerName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComputerName.Location = New System.Drawing.Point(329, 471)
        Me.txtComputerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtComputerName.MaxLength = 50
        Me.txtComputerName.Name = "txtComputerName"
        Me.txtComputerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComputerName.Size = New System.Drawing.Size(318, 26)
        Me.txtComputerName.TabIndex = 10
        Me.txtComputerName.Visible = False
        '
        'Label264
        '
        Me.Label264.BackColor = System.Drawing.Color.Transparent
        Me.Label264.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label264.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label264.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label264.Location = New System.Drawing.Point(14, 438)
        Me.Label264.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label264.Name = "Label264"
        Me.Label264.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label264.Size = New System.Drawing.Size(121, 19)
        Me.Label264.TabIndex = 637
        Me.Label264.Text = "Affiliation:"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAffiliation
        '
        Me.txtAffiliation.AcceptsReturn = True
        Me.txtAffiliation.BackColor = System.Drawing.SystemColors.Window
        Me.txtAffiliation.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAffiliation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAffiliation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAffiliation.Location = New System.Drawing.Point(140, 435)
        Me.txtAffiliation.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAffiliation.MaxLength = 50
        Me.txtAffiliation.Name = "txtAffiliation"
        Me.txtAffiliation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAffiliation.Size = New System.Drawing.Size(506, 26)
        Me.txtAffiliation.TabIndex = 9
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.BackColor = System.Drawing.Color.Transparent
        Me.Label263.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label263.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label263.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label263.Location = New System.Drawing.Point(19, 401)
        Me.Label263.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label263.Name = "Label263"
        Me.Label263.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label263.Size = New System.Drawing.Size(518, 17)
        Me.Label263.TabIndex = 635
        Me.Label263.Text = "Affiliation (Organizations that you are a member of - such as NJN, SJR, CAJP):"
        Me.Label263.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompanyHeader
        '
        Me.lblCompanyHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompanyHeader.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompanyHeader.Location = New System.Drawing.Point(12, 24)
        Me.lblCompanyHeader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompanyHeader.Name = "lblCompanyHeader"
        Me.lblCompanyHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompanyHeader.Size = New System.Drawing.Size(644, 41)
        Me.lblCompanyHeader.TabIndex = 372
        Me.lblCompanyHeader.Text = "Company Information"
        Me.lblCompanyHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label165
        '
        Me.Label165.BackColor = System.Drawing.Color.Transparent
        Me.Label165.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label165.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label165.Location = New System.Drawing.Point(14, 544)
        Me.Label165.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label165.Name = "Label165"
        Me.Label165.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label165.Size = New System.Drawing.Size(121, 19)
        Me.Label165.TabIndex = 371
        Me.Label165.Text = "Password:"
    End Sub
#End Region
End Class
