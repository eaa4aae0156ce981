''' <summary>
''' The phone dialer: the calling list it writes for the outside power dialer (table Contact1 in Contact2.mdb),
''' the results it reads back from there, and the manual list (Contact1.mdb) it hands to the account screen.
''' </summary>
Public Class PhoneDialerTests
    Implements IDisposable

    Private Shared Sub Exec(strFile As String, strSQL As String)
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>One debtor D&lt;n&gt; with account A&lt;n&gt; of creditor strCreditor, assigned to strUser.</summary>
    Private Shared Function Account(n As Integer, strState As String, strPhone As String, strCreditor As String,
                                    strUser As String, decBalance As Decimal, Optional strDoNotCall As String = "0") As String
        Return String.Format("INSERT INTO Debtors (IdNumber, D_LAST_NAME, D_FIRST_NAME, D_State, D_Phone1, DoNotCall) VALUES ('D{0}', 'Last{0}', 'First{0}', '{1}', '{2}', '{3}');" &
                             "INSERT INTO DebtorIndex (IdNumber, AccountNumber) VALUES ('D{0}', 'A{0}');" &
                             "INSERT INTO Judgment (AccountNumber, CaseNumber, CreditorID, WhoAssigned, Judgment, Remarks, AwardDate) VALUES ('A{0}', 'K-{0}', '{4}', '{5}', 1, 'Old remark {0}', '2021-03-04 00:00:00');" &
                             "INSERT INTO Payment1 (AccountNumber, CurrentBalance, CurrentPrincipal, CurrentRecoveryFees, CurrentOJCFees, CurrentCourtCosts) VALUES ('A{0}', {6}, {6}, 0, 0, 0);",
                             n, strState, strPhone, strDoNotCall, strCreditor, strUser, decBalance.ToString(Globalization.CultureInfo.InvariantCulture))
    End Function

    ''' <summary>
    ''' The data folder after the admin's sign-in: creditors C1 and C2, and six accounts. A1 (CA, C1, $1,000),
    ''' A2 (NV, C1), A3 (CA, C2) are the admin's; A4 has no phone, A5 is Bob's, A6's debtor is not to be called.
    ''' </summary>
    Private Shared Sub MakeData()
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        Exec("DraraFenData.mdb",
            "INSERT INTO Creditors (IdNumber, C_CreditorsIDName) VALUES ('C1', 'Acme Bank');" &
            "INSERT INTO Creditors (IdNumber, C_CreditorsIDName) VALUES ('C2', 'Zenith Credit');" &
            Account(1, "CA", "5551230001", "C1", "admin", 1000) & Account(2, "NV", "5551230002", "C1", "admin", 200) &
            Account(3, "CA", "5551230003", "C2", "admin", 300) & Account(4, "CA", "", "C1", "admin", 400) &
            Account(5, "CA", "5551230005", "C1", "bob", 500) & Account(6, "CA", "5551230006", "C1", "admin", 600, "1"))
        p_strOnlineID(1) = "LOCAL"
        p_strUserID(1) = "admin"
        p_shoIsAdmin(1) = 1
        p_shoDataBase = 1
        p_shoTimer = 1
    End Sub

    ''' <summary>The dialer as the menu opens it: shown, and its Shown work (database, pickers, buttons) done.</summary>
    Private Shared Function OpenDialer() As frmRPPhoneDialer
        Dim dialer As New frmRPPhoneDialer
        dialer.Show()
        Application.DoEvents()
        Return dialer
    End Function

    ''' <summary>Picks an entry of one of the dialer's lists as a click on it would.</summary>
    Private Shared Sub Pick(dialer As frmRPPhoneDialer, list As ListBox, strStartsWith As String)
        list.SelectedIndex = list.Items.Cast(Of Object)().ToList().FindIndex(Function(o) CStr(o).StartsWith(strStartsWith))
        CallPrivate(dialer, list.Name & "_Click", list, EventArgs.Empty)
    End Sub

    Private Shared Function PowerList() As DataTable
        ' Char(1) columns are read back as text (Mono's SQLite reader would make "1" True).
        Return Query("Contact2.mdb", "SELECT *, CAST(strDatabase AS TEXT) AS Db FROM Contact1 ORDER BY ACCOUNTNO")
    End Function

    <Fact>
    Public Sub BuildsThePowerDialerListWithTheFilters()
        MakeData()
        Dim dialer = OpenDialer()
        Assert.True(dialer.cmdPowerDialer.Enabled)
        Pick(dialer, dialer.lstNameList, "Acme Bank")
        dialer.chkState.Checked = True
        Pick(dialer, dialer.lstStates, "CA")

        Using answers As New MessageAnswers("OK")
            dialer.cmdPowerDialer.PerformClick()
            Assert.StartsWith("Start your Power Dialer now!", answers.Messages.Single())
        End Using

        ' Of C1's accounts in CA: A1 only (A4 has no phone, A5 is Bob's, A6 is not to be called).
        Dim rows = PowerList()
        Assert.Equal({"A1"}, rows.Rows.Cast(Of DataRow)().Select(Function(r) r("ACCOUNTNO").ToString))
        Dim row = rows.Rows(0)
        Assert.Equal("First1 Last1", row("CONTACT"))
        Assert.Equal("5551230001", row("PHONE1"))
        Assert.Equal("Old remark 1", row("NOTES"))
        Assert.Equal("$1,000.00", row("USER4"))
        Assert.Equal("1", row("Db"))
        Assert.Equal(Today, CDate(row("LastPop")))
        Assert.Equal(True, row("IsJudgment"))
        Assert.Equal("Old remark 1", row("AccountRemarks"))
        ' The debtor is marked opened by the caller while the campaign runs.
        Assert.Equal("admin", Query("DraraFenData.mdb", "SELECT WhoOpened FROM Debtors WHERE IdNumber = 'D1'").Rows(0)(0))
        Assert.False(dialer.Panel3.Visible)
    End Sub

    <Fact>
    Public Sub AllAccountsAndTheAmountFilters()
        MakeData()
        Dim dialer = OpenDialer()
        dialer.rdoAllAccounts.Checked = True
        dialer.txtValueHigh.Text = "250"
        dialer.chkAmountHigh.Checked = True
        dialer.txtValueLow.Text = "900"
        dialer.chkAmountLow.Checked = True

        Using answers As New MessageAnswers("OK")
            dialer.cmdPowerDialer.PerformClick()
        End Using

        ' Between $250 and $900, any caller's: A3 and Bob's A5 (A6 still not to be called).
        Assert.Equal({"A3", "A5"}, PowerList().Rows.Cast(Of DataRow)().Select(Function(r) r("ACCOUNTNO").ToString))
    End Sub

    <Fact>
    Public Sub SavesTheDialersResultsToTheDebtors()
        MakeData()
        Dim dialer = OpenDialer()
        Using answers As New MessageAnswers("OK")
            dialer.cmdPowerDialer.PerformClick()
        End Using
        Assert.Equal(3, PowerList().Rows.Count)
        ' The power dialer works the list.
        Exec("Contact2.mdb", "UPDATE Contact1 SET LASTRESULT = 'DO NOT CALL', RECNUM = '0', NOTES = 'Asked us to stop' WHERE ACCOUNTNO = 'A1';" &
                             "UPDATE Contact1 SET LASTRESULT = 'SSI', RECNUM = '0', NOTES = 'On benefits' WHERE ACCOUNTNO = 'A2';" &
                             "UPDATE Contact1 SET LASTRESULT = 'Left message', PHONE2 = '5559870003' WHERE ACCOUNTNO = 'A3';")

        Using answers As New MessageAnswers("OK")
            dialer.cmdSave.PerformClick()
            Assert.Equal({"Data has been saved."}, answers.Messages)
        End Using

        Dim debtors = Query("DraraFenData.mdb", "SELECT IdNumber, CAST(DoNotCall AS TEXT) AS DoNotCall, SSI, LastResult, RecNum, LastDate, WhoOpened, D_Phone2 FROM Debtors ORDER BY IdNumber")
        Assert.Equal("1", debtors.Rows(0)("DoNotCall"))
        Assert.Equal("", debtors.Rows(0)("LastResult"))
        Assert.Equal(Today, CDate(debtors.Rows(0)("LastDate")))
        Assert.Equal(True, debtors.Rows(1)("SSI"))
        Assert.Equal("Left message", debtors.Rows(2)("LastResult"))
        Assert.Equal("555-987-0003", debtors.Rows(2)("D_Phone2"))
        Assert.True(debtors.Rows.Cast(Of DataRow)().All(Function(r) r("WhoOpened").ToString = ""))
        Assert.Equal("Asked us to stop", Query("DraraFenData.mdb", "SELECT Remarks FROM Judgment WHERE AccountNumber = 'A1'").Rows(0)(0))
        Assert.Equal(0, PowerList().Rows.Count)
    End Sub

    <Fact>
    Public Sub ResultWordsBecomeTheDebtorsFlags()
        MakeData()
        Dim dialer = OpenDialer()
        Dim results = {"Don't Call", "no calls", "Skip Address", "WELFARE", "SSI / WELFARE", "DeadEnd", "Debt is dead end", "Busy"}
        Dim strInserts As String = ""
        For n = 1 To results.Length
            Exec("DraraFenData.mdb", If(n > 6, Account(n, "CA", "555123000" & n, "C1", "admin", 10), "") &
                                     "UPDATE Debtors SET VerifiedAddress = 1, LastResult = 'Old' WHERE IdNumber = 'D" & n & "';")
            strInserts &= "INSERT INTO Contact1 (ACCOUNTNO, IdNumber, LASTRESULT, RECNUM, strDatabase, OnlineID) VALUES ('A" & n & "', 'D" & n & "', '" & results(n - 1).Replace("'", "''") & "', '1', '1', '');"
        Next
        Exec("Contact2.mdb", strInserts)

        Using answers As New MessageAnswers("OK")
            dialer.cmdSave.PerformClick()
        End Using

        Dim debtors = Query("DraraFenData.mdb", "SELECT CAST(DoNotCall AS TEXT) AS DoNotCall, VerifiedAddress, SSI, Dead_End, LastResult FROM Debtors ORDER BY IdNumber").Rows
        Dim flags = debtors.Cast(Of DataRow)().Select(Function(r) String.Join(",", r("DoNotCall"), r("VerifiedAddress"), r("SSI"), r("Dead_End"), r("LastResult"))).ToList()
        Assert.Equal({"1,True,False,False,", "1,True,False,False,", ",False,False,False,", ",True,True,False,", ",True,True,False,",
                      ",True,False,True,", ",True,False,True,", ",True,False,False,Busy"}, flags)
    End Sub

    <Fact>
    Public Sub AnUnsavedCampaignIsOfferedForSavingFirst()
        MakeData()
        Dim dialer = OpenDialer()
        Using answers As New MessageAnswers("OK")
            dialer.cmdPowerDialer.PerformClick()
        End Using

        Using answers As New MessageAnswers("No", "OK")
            dialer.cmdPowerDialer.PerformClick()
            Assert.StartsWith("Your last campaign was 0 days ago. Do you want to save the results", answers.Messages(0))
        End Using
        Assert.Equal(3, PowerList().Rows.Count)
    End Sub

    ''' <summary>
    ''' Reset all on online database n (a file here, the only one offered): the debtor last worked before the
    ''' reset date is marked to be called again, and its sync row goes to that database's RPSyncD.
    ''' </summary>
    <Theory>
    <InlineData(3)>
    <InlineData(4)>
    <InlineData(5)>
    Public Sub ResetAllOnAnOnlineDatabaseQueuesTheDebtorsSync(n As Integer)
        MakeData()
        Dim strFile = "Online" & n & ".mdb"
        Exec(strFile, File.ReadAllText(Path.Combine(TestData.Repo, "src", "Data", "Main.sql")) &
             "INSERT INTO Debtors (IdNumber, OnlineID, D_LAST_NAME, D_Phone1, LastDate, RecNum) VALUES ('D1', 'ON', 'Last1', '5551230001', '2020-01-01 00:00:00', '');" &
             "INSERT INTO DebtorIndex (IdNumber, AccountNumber, OnlineID) VALUES ('D1', 'A1', 'ON');" &
             "INSERT INTO Judgment (AccountNumber, OnlineID, WhoAssigned, Judgment) VALUES ('A1', 'ON', 'admin', 1);")
        GetType(RecoveryModule).GetField("p_strOnlinePathDB" & n).SetValue(Nothing, p_strConnectionString & "C:\DraraFen\" & strFile & p_strMainPassPost)
        p_strOnlineID(1) = ""
        p_strOnlineID(n) = "ON"
        p_strUserID(n) = "admin"
        p_shoIsAdmin(n) = 1
        Dim dialer = OpenDialer()
        Assert.Equal(n, p_shoDataBase)
        dialer.rdoResetAll.Checked = True
        dialer.txtDays.Text = "30"

        Using answers As New MessageAnswers("OK")
            dialer.cmdPowerDialer.PerformClick()
        End Using

        Assert.Equal("1", Query(strFile, "SELECT RecNum FROM Debtors WHERE IdNumber = 'D1'").Rows(0)(0))
        Assert.Equal({"D1 ON"}, Query(strFile, "SELECT IdNumber || ' ' || OnlineID FROM RPSyncD").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString))
    End Sub

    <Fact>
    Public Sub ManualDialingWritesTheListAndHandsOver()
        MakeData()
        Dim dialer = OpenDialer()
        Pick(dialer, dialer.lstNameList, "Acme Bank")
        ' An account of an earlier list was the last one open: the account screen opens on this list's first.
        p_strAccountNumber = "A9"

        dialer.cmdManualDialer.PerformClick()

        Dim rows = Query("Contact1.mdb", "SELECT ACCOUNTNO, CAST(strDatabase AS TEXT) AS strDatabase FROM Contact1 ORDER BY ACCOUNTNO").Rows.Cast(Of DataRow)()
        Assert.Equal({"A1", "A2"}, rows.Select(Function(r) r("ACCOUNTNO").ToString))
        Assert.All(rows, Sub(r) Assert.Equal("1", r("strDatabase")))
        Assert.Equal(rows.First()("ACCOUNTNO").ToString, p_strAccountNumber)
        Assert.Equal(0, PowerList().Rows.Count)
        Assert.True(dialer.IsDisposed)
    End Sub

    <Fact>
    Public Sub WithoutThePowerDialersDatabaseOnlyManualDialingIsOffered()
        MakeData()
        File.Delete(DataFile("Contact2.mdb"))
        Dim dialer = OpenDialer()

        Assert.False(dialer.cmdPowerDialer.Enabled)
        Assert.False(dialer.cmdSave.Enabled)
        Assert.True(dialer.cmdManualDialer.Enabled)
        Assert.True(dialer.Panel6.Enabled)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
