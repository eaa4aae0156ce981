''' <summary>
''' The program's globals (the p_ names every form reads). Paths are the defaults the splash keeps when
''' Path.mdb leaves a column blank; the connection prefixes and password postfixes are the provider text
''' that every connection string starts and ends with.
''' </summary>
Module RecoveryModule
    ''' <summary>
    ''' The hover handlers in frmRPAccount set a button's BackColor to p_clrBackColorMove while the
    ''' mouse is over it and back to p_clrBackColorDefault when it leaves, so changing either color
    ''' affects every such button.
    ''' </summary>
    Public p_clrBackColorDefault As Color = SystemColors.Control
    Public p_clrBackColorMove As Color = Color.LightSteelBlue
    Public p_clrFontColorDefault As Color = SystemColors.ControlText
    Public p_dblHeightPer As Double
    Public p_dblWhatHeight As Double
    Public p_dblWhatWidth As Double
    Public p_dblWidthPer As Double
    ''' <summary>
    ''' Until assigned, this holds Date's minimum value, not today.
    ''' </summary>
    Public p_dteStartDate As Date
    Public p_lngAccountCount As Long
    Public p_shoAccounts100 As Short
    ''' <summary>
    ''' Each array declared with (6) has seven elements, indexes 0 through 6.
    ''' </summary>
    Public p_shoAddAcc(6) As Short
    Public p_shoAdminAdmin As Short
    Public p_shoAssignAcc(6) As Short
    Public p_shoBrisanixTest As Short
    ''' <summary>
    ''' cmdOpenLetter1 treats 1 as a local setup. It opens the path in the letter label, or
    ''' p_strDocsPath plus the document name when that label says "Local". Any other value builds
    ''' the address from an HTTP server instead.
    ''' </summary>
    Public p_shoDataBase As Short
    Public p_shoDebtPool(6) As Short
    Public p_shoDeleteRecord(6) As Short
    Public p_shoDontCloseMain As Short
    Public p_shoDoUpdate As Short
    Public p_shoFreeVersion As Short
    Public p_shoGarnisheesFrom1 As Short
    Public p_shoHasInternet As Short
    Public p_shoHasLoanMod(6) As Short
    Public p_shoHasOnline As Short
    Public p_shoHasPICases(6) As Short
    Public p_shoHasProcessServe(6) As Short
    Public p_shoIsAdmin(6) As Short
    Public p_shoIsNew As Short
    Public p_shoJustDownLoad As Short
    Public p_shoLoanMod(6) As Short
    Public p_shoMaster As Short
    Public p_shoMaxAccounts As Short
    Public p_shoMaxUsers As Short
    Public p_shoMultipleLogs As Short
    Public p_shoNameLengthBK As Short = 14
    Public p_shoNameLengthMain As Short = 16
    Public p_shoNameLengthUsers As Short = 9
    Public p_shoNeedAccountCount As Short
    Public p_shoOpenfrmToDoList As Short
    Public p_shoOpenfrmWIP As Short
    Public p_shoPICases(6) As Short
    Public p_shoPrintScheduled(6) As Short
    Public p_shoProcessServe(6) As Short
    Public p_shoReLog As Short
    Public p_shoRestrictedDoc(6) As Short
    Public p_shoSeeCreditorPercent As Short
    Public p_shoSeeFind(6) As Short
    Public p_shoSeeMain(6) As Short
    Public p_shoSeeRates(6) As Short
    Public p_shoSkipShutDown As Short
    ''' <summary>
    ''' As Short these hold at most 32767, so a larger value overflows on assignment.
    ''' </summary>
    Public p_shoTimer As Short = 1000
    Public p_shoTimer1 As Short = 1000
    Public p_shoToDoDefault(6) As Short
    Public p_shoUseBK As Short
    Public p_shoViewCreditor(6) As Short
    Public p_strAcceptedAgreement As String
    Public p_strAccountNumber As String
    Public p_strBrianID As String = "(none)"
    Public p_strBrisanixID As String = "(none)"
    Public p_strCompanyID As String
    Public p_strComputerNumber As String
    ''' <summary>
    ''' Ends in "Data Source=", so a file path is appended straight after it, then a password
    ''' postfix.
    ''' </summary>
    Public p_strConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    Public p_strDalvoVoID As String = "(none)"
    Public p_strDBUpdated As String
    ''' <summary>
    ''' Seven rows by 101 columns, indexes (0..6, 0..100).
    ''' </summary>
    Public p_strDebtPool(6, 100) As String
    ''' <summary>
    ''' Joined directly to a document name with no separator added, so it must end in a backslash,
    ''' e.g. "C:\Docs\" &amp; "a.doc" gives "C:\Docs\a.doc".
    ''' </summary>
    Public p_strDocsPath As String
    Public p_strEltatorID As String = "(none)"
    Public p_strFromScreen As String
    Public p_strID As String
    Public p_strInitialDirectoryBK As String = "C:\DraraFen\"
    Public p_strInitialDirectoryLetters As String
    Public p_strInitialDirectoryMain As String = "C:\DraraFen\"
    Public p_strInitialDirectoryUsers As String = "C:\DraraFen\"
    Public p_strJamesID As String = "(none)"
    Public p_strLastList As String
    Public p_strLastToDo As String
    Public p_strLicense As String
    ''' <summary>
    ''' Two elements, indexes 0 and 1.
    ''' </summary>
    Public p_strLicenseCode(1) As String
    ''' <summary>
    ''' Begins with ";" so it can follow the database path directly in the connection string.
    ''' </summary>
    Public p_strMainPassPost As String = ";Jet OLEDB:Database Password=data"
    Public p_strMainPassPostOld As String = ""
    Public p_strMibelioID As String = "(none)"
    Public p_strOnlineID(6) As String
    Public p_strOnlineName1 As String
    Public p_strOnlineName2 As String
    Public p_strOnlineName3 As String
    Public p_strOnlineName4 As String
    Public p_strOnlinePath4 As String
    ''' <summary>
    ''' Module initializers run in declaration order, so p_strConnectionString and p_strMainPassPost
    ''' must stay declared above these lines or they read as Nothing. These strings are built once
    ''' at startup, so a later change to either part does not reach them.
    ''' </summary>
    Public p_strOnlinePath7 As String = p_strConnectionString & "C:\DraraFen\Contact1.mdb" & p_strMainPassPost
    Public p_strOnlinePath7A As String = p_strConnectionString & "C:\DraraFen\Contact2.mdb" & p_strMainPassPost
    Public p_strOnlinePathDB1 As String
    Public p_strOnlinePathDB2 As String
    Public p_strOnlinePathDB3 As String
    Public p_strOnlinePathDB4 As String
    Public p_strOnlinePathDB5 As String
    Public p_strOnlinePathM As String = p_strConnectionString & "C:\DraraFen\M.mdb" & p_strMainPassPost
    Public p_strOnlinePathW As String = p_strConnectionString & "C:\DraraFen\W.mdb" & p_strMainPassPost
    Public p_strOnlinePathZ As String
    Public p_strPassword(6) As String
    Public p_strPasswordTemp As String
    Public p_strPathPath As String = "C:\DraraFen\Path.mdb"
    Public p_strPaulID As String = "(none)"
    Public p_strRecoveryProPath As String = "C:\DraraFen\DraraFenData.mdb"
    Public p_strRecoveryProPathBK As String = "C:\DraraFen\DraraFenBK.mdb"
    Public p_strRecoveryProPathH As String = "C:\DraraFen\DraraFenH.mdb"
    ''' <summary>
    ''' Four elements, indexes 0 through 3.
    ''' </summary>
    Public p_strTodaysDate(3) As String
    Public p_strUserID(6) As String
    Public p_strUserPassword As String = ";Jet OLEDB:Database Password=users"
    ''' <summary>
    ''' Holds the same text as p_strConnectionString but is a separate field, so changing one leaves
    ''' the other as it is.
    ''' </summary>
    Public p_strUserPathPrefix As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    Public p_strUsersPath As String = "C:\DraraFen\Users.mdb"
    Public p_strVersion As String = "12/14/2026"
End Module
