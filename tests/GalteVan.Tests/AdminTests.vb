Imports Mono.Data.Sqlite

''' <summary>
''' The administration screen as the menu's Admin button opens it once its registration check has passed: the
''' databases where the user is an administrator, the collectors and their accounts, and the way to an account.
''' </summary>
Public Class AdminTests
    Implements IDisposable

    ''' <summary>
    ''' Runs one command text per call on its own connection; the schema scripts below are each
    ''' passed whole as a single command text.
    ''' </summary>
    Private Sub Execute(strFile As String, strSQL As String)
        Using con As New SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A fresh data folder with the main database, two collectors and three accounts; the user is an administrator of the local database.</summary>
    Private Sub TwoCollectorsThreeAccounts()
        ' Only the main database is copied in. alice holds A1 (judgment, 1000) and A2 (collection,
        ' 200), and bob holds B1 (collection, 50).
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        Execute("Users.mdb", "INSERT INTO Users (UserName, UserPassword, LoggedIn, OnlineID) VALUES ('alice', 'a', 'No', ''), ('bob', 'b', 'No', '')")
        Execute("DraraFenData.mdb", "INSERT INTO Judgment (AccountNumber, JD_Agreement_Name, WhoAssigned, LastWorked, Amount, Judgment, Collection) VALUES " &
                "('A1', 'Doe, John', 'alice', '2026-01-05 00:00:00', 1000, 1, 0), " &
                "('A2', 'Roe, Jane', 'alice', '2026-03-01 00:00:00', 200, 0, 1), " &
                "('B1', 'Poe, Ed', 'bob', '2026-02-01 00:00:00', 50, 0, 1)")
        ' The user is an administrator of database slot 1 only, and p_shoDontCloseMain starts at 0
        ' so the refusal test can see it set.
        p_strOnlineID(1) = "local"
        p_shoIsAdmin(1) = 1
        p_strUserID(1) = "admin"
        p_shoDontCloseMain = 0
    End Sub

    <Fact>
    Public Sub TheScreenListsTheCollectorsAndTheirAccountsAndOpensOne()
        TwoCollectorsThreeAccounts()
        Dim admin As New frmRPAdmin
        admin.Show()
        Application.DoEvents()

        ' The list starts with a Select All entry and includes the current user admin, who has no
        ' Users row, beside alice and bob; before any pick, all three accounts are listed.
        Assert.Equal({"< Select All >", "admin", "alice", "bob"}, admin.lstUsers.Items.Cast(Of String)())
        Assert.Equal(3, admin.lstAccess.Items.Count)

        admin.lstUsers.SelectedItem = "alice"
        ' Setting SelectedItem raises no Click, so the handler is invoked directly.
        CallPrivate(admin, "lstUsers_Click", admin.lstUsers, EventArgs.Empty)
        Assert.Equal("alice", admin.lblUserName.Text)
        Assert.Equal(2, admin.lstAccess.Items.Count)
        Assert.Equal("# Accounts - This User: 2", admin.lblNumberOfAccounts.Text)
        ' alice's totals are 1000 + 200 = 1,200 overall, of which 1,000 comes from the judgment
        ' account A1 and 200 from the collection account A2.
        Assert.Equal("$1,200.00", admin.lblTotalBalance.Text)
        Assert.Equal("$1,000.00", admin.lblTotalJ.Text)
        Assert.Equal("$200.00", admin.lblTotalC.Text)

        ' The account worked longest ago comes first; Go to Account hands it over and closes the screen.
        admin.lstAccess.SelectedIndex = 0
        ' Go to Account sets the account and database globals, records admin as the screen it came
        ' from, and disposes the screen.
        admin.cmdAccount.PerformClick()
        Assert.Equal("A1", p_strAccountNumber)
        Assert.Equal(1, p_shoDataBase)
        Assert.True(admin.IsDisposed)
        Assert.Equal("admin", p_strFromScreen)
    End Sub

    <Fact>
    Public Sub AUserWhoAdministersNoDatabaseIsRefusedAndTheMenuStays()
        TwoCollectorsThreeAccounts()
        p_shoIsAdmin(1) = 0
        Dim admin As New frmRPAdmin
        Using answers As New MessageAnswers("OK")
            ' Without admin rights the message appears during Show; p_shoDontCloseMain becomes 1
            ' and the screen disposes itself.
            admin.Show()
            Assert.Equal({"You do not have administrative privileges to enter this screen!"}, answers.Messages)
        End Using
        Assert.Equal(1, p_shoDontCloseMain)
        Assert.True(admin.IsDisposed)
    End Sub

    <Fact>
    Public Sub WithSeveralAdministeredDatabasesTheUserPicksOneAndSeesOnlyItsAccounts()
        TwoCollectorsThreeAccounts()
        ' Online database 2 (a file here), where the user is an administrator; database 3, where they are not.
        For Each strSchema In {"Main", "Users"}
            ' Online2.mdb gets the repository's Main and Users schema scripts before its rows are
            ' added.
            Execute("Online2.mdb", File.ReadAllText(Path.Combine(TestData.Repo, "src", "Data", strSchema & ".sql")))
        Next
        ' dave and D1 carry an OnlineID other than database 2's, so only carol and C1 may show
        ' once database 2 is picked.
        Execute("Online2.mdb", "INSERT INTO Users (UserName, OnlineID) VALUES ('carol', 'ONLINE-2'), ('dave', 'OTHER')")
        Execute("Online2.mdb", "INSERT INTO Judgment (AccountNumber, WhoAssigned, Amount, OnlineID) VALUES ('C1', 'carol', 10, 'ONLINE-2'), ('D1', 'dave', 20, 'OTHER')")
        p_strOnlinePathDB2 = p_strConnectionString & "C:\DraraFen\Online2.mdb" & p_strMainPassPost
        p_strOnlineID(2) = "ONLINE-2"
        p_strOnlineName1 = "Branch Office"
        ' Slot 2 is administered, and slot 3 has an OnlineID but no admin flag, so the picker
        ' offers two databases: 1 and 2.
        p_shoIsAdmin(2) = 1
        p_strOnlineID(3) = "ONLINE-3"
        p_strOnlineName2 = "Not Mine"

        Dim admin As New frmRPAdmin
        admin.Show()
        Application.DoEvents()
        ' With two administered databases the picker panel is shown, and no accounts are listed
        ' until one is chosen.
        Assert.True(admin.Panel2.Visible)
        Assert.Equal(2, admin.lstDB.Items.Count)
        Assert.Equal(0, admin.lstAccess.Items.Count)

        admin.lstDB.SelectedIndex = 1
        ' Double-clicking the second entry switches p_shoDataBase to 2, hides the picker and
        ' reloads the users and accounts from that file.
        CallPrivate(admin, "lstDB_DoubleClick", admin.lstDB, EventArgs.Empty)
        Assert.Equal(2, p_shoDataBase)
        Assert.False(admin.Panel2.Visible)
        Assert.Equal({"< Select All >", "carol"}, admin.lstUsers.Items.Cast(Of String)())
        Assert.Single(admin.lstAccess.Items)
        Assert.EndsWith("#C1", CStr(admin.lstAccess.Items(0)))
    End Sub

    ' A lost connection the user gives up on: "RecoveryPro will now close" closes the screen and the host, and no
    ' menu comes back.
    <Fact>
    Public Sub GivingUpOnALostConnectionEndsTheProgram()
        TwoCollectorsThreeAccounts()
        Dim host = LicenseTests.HostWithoutItsEnd()
        Dim admin As New frmRPAdmin
        admin.Show()
        Application.DoEvents()
        ' The private m_ConnectionDB2 field is read by reflection and handed to GetConnection, and
        ' the prompts are answered No and then OK.
        Dim unreachable = admin.GetType().GetField("m_ConnectionDB2", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(admin)
        Using answers As New MessageAnswers("No", "OK")
            CallPrivate(admin, "GetConnection", unreachable)
            Assert.Contains("You need an internet connection to run RecoveryPro", answers.Messages)
        End Using
        ' Giving up disposes both the admin screen and the host, and leaves no menu form open.
        Assert.True(admin.IsDisposed)
        Assert.True(host.IsDisposed)
        Assert.Empty(Application.OpenForms.OfType(Of frmRPMenu)())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms are disposed from a copy of OpenForms. Then every global these tests set is reset,
        ' so no slot's OnlineID, admin flag or path carries into later tests.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        For i = 1 To 5
            p_strOnlineID(i) = Nothing
            p_shoIsAdmin(i) = 0
            p_strUserID(i) = Nothing
        Next
        p_strOnlinePathDB2 = Nothing
        p_strOnlineName1 = Nothing
        p_strOnlineName2 = Nothing
        p_shoDataBase = 0
        p_shoDontCloseMain = 0
        p_strAccountNumber = Nothing
        p_strFromScreen = Nothing
    End Sub

End Class
