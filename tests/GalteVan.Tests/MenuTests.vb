''' <summary>The main menu: its lists, new / find / change, the screens it opens, re-log through the host.</summary>
Public Class MenuTests
    Implements IDisposable

    ''' <summary>
    ''' Accounts in different states in the main database: J1 a judgment (user-defined list 1) with debtor
    ''' Smith who also stands on C1, a collection (assigned, pending BK); S1 a solicitation (pending
    ''' judgment, contracts out); X1 a closed collection, P1 a purged and T1 a satisfied judgment; creditor
    ''' Acme, a lead and a debtor without an account.
    ''' </summary>
    Private Shared Sub AddAccounts()
        ' All statements go in one CommandText, run in order by one ExecuteNonQuery. The
        ' PreferencesOther update names user list 1, and sets collection prefix "C" with next
        ' number "1".
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile("DraraFenData.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText =
                    "INSERT INTO Judgment (AccountNumber, CreditorID, CreditorsIDName, Judgment, UserDefined1) VALUES ('J1', 'CR1', 'Acme', 1, 1);" &
                    "INSERT INTO Judgment (AccountNumber, Collection, Assigned, PendingBK) VALUES ('C1', 1, 1, 1);" &
                    "INSERT INTO Judgment (AccountNumber, Solicitation, PendingJudgment, ContractsOut) VALUES ('S1', 1, 1, 1);" &
                    "INSERT INTO Judgment (AccountNumber, Collection, Closed) VALUES ('X1', 1, 1);" &
                    "INSERT INTO Judgment (AccountNumber, Judgment, Purged) VALUES ('P1', 1, 1);" &
                    "INSERT INTO Judgment (AccountNumber, Judgment, Satisfied) VALUES ('T1', 1, 1);" &
                    "INSERT INTO Debtors (IdNumber, D_LAST_NAME, D_FIRST_NAME, Active_Debtor) VALUES ('D1', 'Smith', 'Ann', 1);" &
                    "INSERT INTO Debtors (IdNumber, D_LAST_NAME, Active_Debtor) VALUES ('D2', 'Jones', 1);" &
                    "INSERT INTO DebtorIndex (AccountNumber, IdNumber) VALUES ('J1', 'D1');" &
                    "INSERT INTO DebtorIndex (AccountNumber, IdNumber) VALUES ('C1', 'D1');" &
                    "INSERT INTO Creditors (IdNumber, C_CreditorsIDName) VALUES ('CR1', 'Acme');" &
                    "INSERT INTO Creditors (IdNumber, C_CreditorsIDName, IsLead, EstValue) VALUES ('CR2', 'Lead Co', 1, '$1,000.00');" &
                    "UPDATE PreferencesOther SET UserDefinedName1 = 'Hot', ColCaseNumberPrefix = 'C', NextColCaseNumber = '1';"
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Started, with the accounts above, and signed in as the shipped user.</summary>
    Private Shared Function SignedInMenu() As frmRPMenu
        ' Accounts are added after the login is up and before sign-in, so they are in the database
        ' when the menu fills its lists.
        TestData.Fresh()
        Dim login = LoginTests.StartedLogin()
        AddAccounts()
        Return LoginTests.SignIn(login, "admin", "admin")
    End Function

    ''' <summary>The first column of every line of the list on show.</summary>
    Private Shared Function Listed(menu As frmRPMenu, Optional intWidth As Integer = 20) As String()
        ' Picks whichever of the three lists is visible. First throws if none is.
        Dim lstShown As ListBox = {menu.lstMain, menu.lstMain1, menu.lstSearch}.First(Function(l) l.Visible)
        ' Each line is cut to intWidth characters and trimmed. Twenty covers account numbers;
        ' callers pass 40 for names.
        Return lstShown.Items.Cast(Of String)().Select(Function(s) Trim(Microsoft.VisualBasic.Left(s, intWidth))).ToArray()
    End Function

    Private Shared Function AccountScreen() As Form
        ' FirstOrDefault gives Nothing when no account screen opened, which the NotNull checks
        ' catch.
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) TypeOf f Is frmRPAccount)
    End Function

    <Fact>
    Public Sub StatusListsShowTheirAccounts()
        Dim menu = SignedInMenu()
        ' The default list: every open account.
        Assert.Equal({"C1", "J1", "S1"}, Listed(menu))
        Assert.Equal("3", menu.lblListCount.Text)
        ' C1 appears under Collections, Assigned and Pending BK because its row sets all three. S1
        ' likewise appears under three lists.
        For Each pair In {New KeyValuePair(Of Button, String())(menu.cmdJudgments, {"J1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdCollections, {"C1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdSolicitations, {"S1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdSatisfied, {"T1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdClosed, {"X1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdPurged, {"P1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdAssigned, {"C1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdContractsOut, {"S1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdPendingJudgment, {"S1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdPendingBK, {"C1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdUserDefined1, {"J1"}),
                          New KeyValuePair(Of Button, String())(menu.cmdMain, {"C1", "J1", "S1"})}
            pair.Key.PerformClick()
            Assert.Equal(pair.Value, Listed(menu))
        Next
        ' The user-defined list is saved under the key Preferences uses.
        menu.cmdUserDefined1.PerformClick()
        ' Clicking the user-defined list stores its key in p_strLastList.
        Assert.Equal("userdefined1", p_strLastList)
        ' The button takes its caption from UserDefinedName1 in PreferencesOther.
        Assert.Equal("Hot", menu.cmdUserDefined1.Text)
    End Sub

    <Fact>
    Public Sub PeopleListsShowCreditorsDebtorsOrphansAndLeads()
        Dim menu = SignedInMenu()
        ' CR2 is a lead, so Creditors lists only CR1 and Leads lists only CR2.
        menu.cmdCreditors.PerformClick()
        Assert.Equal({"Acme"}, Listed(menu, 40))
        menu.cmdDebtors.PerformClick()
        Assert.Equal({"Smith, Ann"}, Listed(menu, 40))
        ' D2 has no DebtorIndex row, which is what puts it on the orphaned list.
        menu.cmdOrphaned.PerformClick()
        Assert.Equal({"Jones"}, Listed(menu, 40))
        menu.cmdLeads.PerformClick()
        Assert.Equal({"Lead Co"}, Listed(menu, 40))
        ' EstValue '$1,000.00' is read as 1000. FormatCurrency keeps the expected text in the
        ' machine's own culture.
        Assert.Equal(FormatCurrency(1000), menu.lblLeadTotal.Text)
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheAccount()
        Dim menu = SignedInMenu()
        menu.cmdJudgments.PerformClick()
        menu.lstMain.SelectedIndex = 0
        Using New MessageAnswers("OK")
            ' Nothing is passed as the event argument, so the handler must work from the selection
            ' alone.
            CallPrivate(menu, "lstMain_MouseDoubleClick", menu.lstMain, Nothing)
            ' Pumping inside the Using lets messages raised during the hand-over be answered.
            LoginTests.Pump()
        End Using
        Assert.Equal("J1", p_strAccountNumber)
        Assert.Equal(1, p_shoDataBase)
        ' Opening an account disposes the menu.
        Assert.True(menu.IsDisposed)
        Assert.NotNull(AccountScreen())
    End Sub

    <Fact>
    Public Sub DebtorWithTwoAccountsAsksWhichOne()
        Dim menu = SignedInMenu()
        ' The lower-case partial "smi" still finds D1.
        menu.txtSearch.Text = "smi"
        menu.cmdSearch.PerformClick()
        Assert.Equal({"Smith, Ann"}, Listed(menu, 40))
        menu.lstSearch.SelectedIndex = 0
        ' The same double-click handler serves the search list when passed as sender. D1 stands on
        ' J1 and C1, so the which-one panel opens with two entries.
        CallPrivate(menu, "lstMain_MouseDoubleClick", menu.lstSearch, Nothing)
        Assert.True(menu.pnlWhichOne.Visible)
        Assert.Equal(2, menu.lstDebtorMainList.Items.Count)

        ' Index 1 is J1, so C1 is listed first.
        menu.lstDebtorMainList.SelectedIndex = 1
        Using New MessageAnswers("OK")
            CallPrivate(menu, "lstDebtorMainList_DoubleClick", menu.lstDebtorMainList, EventArgs.Empty)
            LoginTests.Pump()
        End Using
        Assert.Equal("J1", p_strAccountNumber)
        Assert.NotNull(AccountScreen())
    End Sub

    <Fact>
    Public Sub SearchKeepsToActiveOrInactiveDebtors()
        Dim menu = SignedInMenu()
        menu.txtSearch.Text = "Jo"
        ' D2 is active, so an inactive-only search finds nothing and "both" finds it.
        menu.optInactive.Checked = True
        menu.cmdSearch.PerformClick()
        Assert.Empty(Listed(menu, 40))
        menu.optBoth.Checked = True
        menu.cmdSearch.PerformClick()
        Assert.Equal({"Jones"}, Listed(menu, 40))
    End Sub

    <Fact>
    Public Sub NewJudgmentAccountOpensTheAccountScreen()
        Dim menu = SignedInMenu()
        menu.rdoJudgment.Checked = True
        ' Typed in lower case, the number is stored upper-cased as NEW7.
        menu.txtNewCaseNumber.Text = "new7"
        Using New MessageAnswers("OK")
            menu.cmdNewCaseNumber.PerformClick()
            LoginTests.Pump()
        End Using
        Dim row = Query("DraraFenData.mdb", "SELECT Judgment, Collection, DebtPool FROM Judgment WHERE AccountNumber = 'NEW7'").Rows(0)
        Assert.True(CBool(row("Judgment")))
        Assert.False(CBool(row("Collection")))
        ' A new account is written to DraraFenData with DebtPool "Main" and also gets a row in
        ' DraraFenBK.
        Assert.Equal("Main", row("DebtPool"))
        Assert.Equal(1, Query("DraraFenBK.mdb", "SELECT * FROM Judgment WHERE AccountNumber = 'NEW7'").Rows.Count)
        Assert.Equal("NEW7", p_strAccountNumber)
        ' Known to the account screen while it loads.
        Assert.Equal(1, p_shoIsNew)
        Assert.NotNull(AccountScreen())
    End Sub

    <Fact>
    Public Sub NextCollectionNumberSkipsNumbersInUse()
        Dim menu = SignedInMenu()
        menu.chkUseNextCol.Checked = True
        ' Ticking the box fills in prefix plus next number: "C" & "1" = "C1".
        Assert.Equal("C1", menu.txtNewCaseNumber.Text)
        Using New MessageAnswers("OK")
            menu.cmdNewCaseNumber.PerformClick()
            LoginTests.Pump()
        End Using
        ' C1 is taken: the account is C2 and the next number stored is 3.
        Assert.True(CBool(Query("DraraFenData.mdb", "SELECT Collection FROM Judgment WHERE AccountNumber = 'C2'").Rows(0)(0)))
        Assert.Equal("3", Query("DraraFenData.mdb", "SELECT NextColCaseNumber FROM PreferencesOther").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub NewNumberInUseIsRefusedAndTheMenuStaysUsable()
        Dim menu = SignedInMenu()
        ' S1 already exists, so the create is refused and its single row stays.
        menu.txtNewCaseNumber.Text = "S1"
        Using answers As New MessageAnswers("OK")
            menu.cmdNewCaseNumber.PerformClick()
            Assert.Contains("Account Number S1 Already Exists", answers.Messages)
        End Using
        Assert.False(menu.IsDisposed)
        Assert.True(menu.cmdNewCaseNumber.Enabled)
        Assert.True(menu.cmdMain.Enabled)
        Assert.Equal(1, Query("DraraFenData.mdb", "SELECT * FROM Judgment WHERE AccountNumber = 'S1'").Rows.Count)
    End Sub

    <Fact>
    Public Sub FindOpensTheAccountOrSaysItIsMissing()
        Dim menu = SignedInMenu()
        menu.txtNewCaseNumber.Text = "Q9"
        Using answers As New MessageAnswers("OK")
            menu.cmdFindCaseNumber.PerformClick()
            Assert.Contains("Account Number Q9 Does Not Exist", answers.Messages)
        End Using
        Assert.True(menu.cmdFindCaseNumber.Enabled)

        ' The lower-case "x1" is upper-cased to X1. A find leaves p_shoIsNew at 0, where a new
        ' account sets it to 1.
        menu.txtNewCaseNumber.Text = "x1"
        Using New MessageAnswers("OK")
            menu.cmdFindCaseNumber.PerformClick()
            LoginTests.Pump()
        End Using
        Assert.Equal("X1", p_strAccountNumber)
        Assert.Equal(0, p_shoIsNew)
        Assert.NotNull(AccountScreen())
    End Sub

    <Fact>
    Public Sub ChangedNumberMovesEveryRow()
        Dim menu = SignedInMenu()
        menu.txtOldNumber.Text = "J1"
        menu.txtNewNumber.Text = "J9"
        ' "Yes" confirms the change and "OK" answers the message that follows.
        Using New MessageAnswers("Yes", "OK")
            menu.cmdChangeNumber.PerformClick()
            LoginTests.Pump()
        End Using
        ' Both the Judgment row and the DebtorIndex row move to J9.
        Assert.Equal(0, Query("DraraFenData.mdb", "SELECT * FROM Judgment WHERE AccountNumber = 'J1'").Rows.Count)
        Assert.Equal("Acme", Query("DraraFenData.mdb", "SELECT CreditorsIDName FROM Judgment WHERE AccountNumber = 'J9'").Rows(0)(0))
        Assert.Equal("D1", Query("DraraFenData.mdb", "SELECT IdNumber FROM DebtorIndex WHERE AccountNumber = 'J9'").Rows(0)(0))
        Assert.Equal("J9", p_strAccountNumber)
        Assert.NotNull(AccountScreen())
    End Sub

    <Theory>
    <InlineData("cmdQuickCollection_Click", "frmRPCollection")>
    <InlineData("cmdGarnishees_Click", "frmRPGarnishees")>
    <InlineData("cmdOwedCreditors_Click", "frmRPOwedCreditors")>
    <InlineData("cmdPhoneDialer_Click", "frmRPPhoneDialer")>
    Public Sub ScreenButtonsHandOverToTheirScreen(strHandler As String, strForm As String)
        Dim menu = SignedInMenu()
        Using New MessageAnswers("OK")
            ' Each handler is called with the menu as sender.
            CallPrivate(menu, strHandler, menu, EventArgs.Empty)
            LoginTests.Pump()
        End Using
        ' The menu is disposed, the target screen is open, and the host remains.
        Assert.True(menu.IsDisposed)
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) f.GetType().Name = strForm)
        ' The host stays: the screen's own close leads back to the menu, not to the end.
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmRPShutDown)
    End Sub

    <Theory>
    <InlineData("cmdOwedCreditors_Click")>
    <InlineData("cmdPhoneDialer_Click")>
    Public Sub AWrongPreferencePasswordKeepsTheMenu(strHandler As String)
        Dim menu = SignedInMenu()
        ' The password is set after sign-in, so these two screens ask for it and get the wrong one
        ' from PasswordAnswer.
        p_strPassword(1) = "secret"
        Using typed As New LicenseTests.PasswordAnswer("guess"), answers As New MessageAnswers("OK")
            CallPrivate(menu, strHandler, menu, EventArgs.Empty)
            LoginTests.Pump()
            Assert.Contains("Invalid Password", answers.Messages)
        End Using
        Assert.False(menu.IsDisposed)
        Assert.True(menu.Visible)
    End Sub

    <Theory>
    <InlineData("cmdQuickCollection_Click", "frmRPCollection")>
    <InlineData("cmdGarnishees_Click", "frmRPGarnishees")>
    Public Sub ClosingAScreenReturnsToTheMenu(strHandler As String, strForm As String)
        Dim menu = SignedInMenu()
        Using New MessageAnswers("OK")
            CallPrivate(menu, strHandler, menu, EventArgs.Empty)
            LoginTests.Pump()
            ' The screen is closed with Close rather than disposed, so its closing path runs and
            ' brings a menu back.
            Application.OpenForms.Cast(Of Form)().First(Function(f) f.GetType().Name = strForm).Close()
            LoginTests.Pump()
        End Using
        ' Single requires exactly one menu open after the return, and that menu shows the default
        ' list again.
        Dim menuAgain = Application.OpenForms.OfType(Of frmRPMenu)().Single()
        Assert.True(menuAgain.Visible)
        Assert.Equal({"C1", "J1", "S1"}, Listed(menuAgain))
    End Sub

    <Fact>
    Public Sub AdminAndLicensingAreRefusedWhileUnregisteredAndOffline()
        Dim menu = SignedInMenu()
        Using answers As New MessageAnswers("OK")
            ' Both handlers run in turn with nothing registered or online, giving two messages in
            ' this order while the menu stays.
            CallPrivate(menu, "cmdAdmin_Click", menu, EventArgs.Empty)
            CallPrivate(menu, "cmdLicensing_Click", menu, EventArgs.Empty)
            Assert.Equal({"You have to register RecoveryPro before you can access this screen!",
                          "You need an active internet connection to enter the licensing screen!"}, answers.Messages)
        End Using
        Assert.False(menu.IsDisposed)
    End Sub

    <Fact>
    Public Sub ReLogReleasesTheUserAndShowsTheLogin()
        Dim menu = SignedInMenu()
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile("DraraFenData.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                ' J1 is held by admin so that re-log has a hold to release.
                cmd.CommandText = "UPDATE Judgment SET WhoOpened = 'admin' WHERE AccountNumber = 'J1'"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Using New MessageAnswers("Yes")
            menu.cmdReLog.PerformClick()
            LoginTests.Pump()
        End Using
        Assert.Equal("No", Query("Users.mdb", "SELECT LoggedIn FROM Users WHERE UserName = 'admin'").Rows(0)(0))
        Assert.Equal("", Query("DraraFenData.mdb", "SELECT WhoOpened FROM Judgment WHERE AccountNumber = 'J1'").Rows(0)(0))
        ' The re-log flag is back at 0 once the login is shown.
        Assert.Equal(0, p_shoReLog)
        Dim login = Application.OpenForms.OfType(Of frmRPLogin)().Single()
        Assert.True(login.Visible)
        ' And the next user signs in again.
        Assert.NotNull(LoginTests.SignIn(login, "admin", "admin"))
    End Sub

    <Fact>
    Public Sub StartLogsOutLapsedUsersCountsAccountsAndKeepsTheUserAlive()
        TestData.Fresh()
        Dim login = LoginTests.StartedLogin()
        AddAccounts()
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile("Users.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                ' This user is marked logged in with old sign-in times, so starting the program
                ' should log it out.
                cmd.CommandText = "INSERT INTO Users (UserName, UserPassword, LoggedIn, CurrentSigned, SignOutTime) VALUES ('gone', 'x', 'Yes', '2020-01-01 00:00:00', '2020-01-01 00:00:00')"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim menu = LoginTests.SignIn(login, "admin", "admin")

        Assert.Equal("No", Query("Users.mdb", "SELECT LoggedIn FROM Users WHERE UserName = 'gone'").Rows(0)(0))
        ' Six accounts: billed on the 25-account tier.
        Assert.Equal("25", Query("Users.mdb", "SELECT NumberOfAccounts FROM ProgramSettings").Rows(0)(0))
        ' The amount due for that tier is 5, formatted as currency.
        Assert.Equal(FormatCurrency(5), Query("Users.mdb", "SELECT AmountDue FROM ProgramSettings").Rows(0)(0))

        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile("Users.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                ' Moving admin's CurrentSigned into the past lets the test see whether UserTimer
                ' refreshes it.
                cmd.CommandText = "UPDATE Users SET CurrentSigned = '2020-01-01 00:00:00' WHERE UserName = 'admin'"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' The timer's work is called directly instead of waiting for a tick.
        CallPrivate(menu, "UserTimer")
        Assert.Equal(Date.UtcNow.Year, CDate(Query("Users.mdb", "SELECT CurrentSigned FROM Users WHERE UserName = 'admin'").Rows(0)(0)).Year)
        Assert.Equal("Yes", Query("Users.mdb", "SELECT LoggedIn FROM Users WHERE UserName = 'admin'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub NumberBoxesRefuseApostropheAndHash()
        Dim menu = SignedInMenu()
        ' The "#" gets a message and the box is emptied.
        menu.txtNewNumber.Text = " a#1"
        Using answers As New MessageAnswers("OK")
            CallPrivate(menu, "Number_Leave", menu.txtNewNumber, EventArgs.Empty)
            Assert.Contains("You can not use an Apostrophe ( ' ) or a '#' sign in an account number.", answers.Messages)
        End Using
        Assert.Equal("", menu.txtNewNumber.Text)
        menu.txtOldNumber.Text = " j1 "
        ' Leading and trailing spaces are trimmed and the rest upper-cased: " j1 " becomes "J1".
        CallPrivate(menu, "Number_Leave", menu.txtOldNumber, EventArgs.Empty)
        Assert.Equal("J1", menu.txtOldNumber.Text)
    End Sub

    ''' <summary>Disposes every form a test opened (Dispose runs no FormClosed, so the host ends nothing).</summary>
    Friend Shared Sub CloseAll()
        ' The snapshot is needed because disposing removes each form from OpenForms.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' Globals a test's sign-in, cancel or list left behind.
        p_strLastList = ""
        p_strFromScreen = ""
        p_shoSkipShutDown = 0
        p_shoMaxAccounts = 0
        ' Password slots 1 to 5 are cleared, matching the range the login tests use.
        For shoDB As Short = 1 To 5
            p_strPassword(shoDB) = ""
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

End Class
