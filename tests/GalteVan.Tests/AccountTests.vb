Imports Mono.Data.Sqlite

''' <summary>
''' The account screen: open an account as the menu opens it, the lock, a missing account, save,
''' close, type/assignee/debt pool kept across a reopen, and Next/Previous through the dialer's list.
''' </summary>
Public Class AccountTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh data folder with the main database the splash would have made, one account A100 (judgment,
    ''' payments row, debtor D1, creditor C1) and a second one A200, and the globals the start and login set.
    ''' </summary>
    Private Sub MakeAccounts(Optional strWhoOpened As String = "")
        ' Starts from a fresh data folder, and copies the same template file as both the main
        ' database and the backup.
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenBK.mdb"))
        ' A100's WhoOpened comes from the parameter, so a test can start with the account already
        ' locked by someone else, while A200 starts unlocked. Each account gets its own debtor
        ' (D1, D2) through DebtorIndex, and both share creditor C1. The Second debt pool is added
        ' so it can be picked on the screen.
        Execute("DraraFenData.mdb",
                "INSERT INTO Judgment (AccountNumber, OnlineID, CreditorID, WhoOpened, DebtPool, Judgment) VALUES ('A100', 'LOCAL1', 'C1', '" & strWhoOpened & "', 'Main', 1)",
                "INSERT INTO Judgment (AccountNumber, OnlineID, CreditorID, WhoOpened, DebtPool, Judgment) VALUES ('A200', 'LOCAL1', 'C1', '', 'Main', 1)",
                "INSERT INTO Debtors (IdNumber, OnlineID, D_LAST_NAME, D_FIRST_NAME, Active_Debtor, WhoOpened) VALUES ('D1', 'LOCAL1', 'Doe', 'Jane', 1, '')",
                "INSERT INTO Debtors (IdNumber, OnlineID, D_LAST_NAME, D_FIRST_NAME, Active_Debtor, WhoOpened) VALUES ('D2', 'LOCAL1', 'Roe', 'Rick', 1, '')",
                "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID, ActiveDebtor) VALUES ('A100', 'D1', 'LOCAL1', 1)",
                "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID, ActiveDebtor) VALUES ('A200', 'D2', 'LOCAL1', 1)",
                "INSERT INTO Payment1 (AccountNumber, OnlineID) VALUES ('A100', 'LOCAL1')",
                "INSERT INTO Payment1 (AccountNumber, OnlineID) VALUES ('A200', 'LOCAL1')",
                "INSERT INTO Creditors (IdNumber, OnlineID, C_CreditorsIDName, Active_Creditor) VALUES ('C1', 'LOCAL1', 'Acme Lending', 1)",
                "INSERT INTO DebtPools (DebtPool, HeaderName) VALUES ('Second', 'Second')")
        ' SAM is a second user, so the assignee list has someone to pick besides the logged-in
        ' TESTER.
        Execute("Users.mdb", "INSERT INTO Users (UserName) VALUES ('TESTER')", "INSERT INTO Users (UserName) VALUES ('SAM')")

        ' These are the globals for database slot 1. Its OnlineID matches the LOCAL1 on every row
        ' above, and TESTER is the name the locks are expected to carry.
        p_shoDataBase = 1
        p_strOnlineID(1) = "LOCAL1"
        p_strUserID(1) = "TESTER"
        p_shoIsAdmin(1) = 0
        p_shoAssignAcc(1) = 1
        p_shoUseBK = 0
        p_shoHasOnline = 0
        p_shoMaster = 0
        p_strFromScreen = ""
        ' Today and tomorrow are stored as date strings in the current culture.
        p_strTodaysDate(1) = CStr(Today)
        p_strTodaysDate(2) = CStr(DateAdd(DateInterval.Day, 1, Today))
    End Sub

    ''' <summary>
    ''' Runs every statement in order on one connection; a statement that fails throws, and the
    ''' statements after it are not run.
    ''' </summary>
    Private Sub Execute(strFile As String, ParamArray strStatements() As String)
        Using con As New SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            For Each strSQL In strStatements
                Using cmd = con.CreateCommand()
                    cmd.CommandText = strSQL
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>Opens the account as the menu does: p_strAccountNumber set, the screen shown.</summary>
    Private Function OpenAccount(strAccount As String) As frmRPAccount
        ' The screen takes its account from this global, so the global is set before the form is
        ' created and shown; DoEvents lets the messages queued by Show run before the caller
        ' asserts.
        p_strAccountNumber = strAccount
        Dim form As New frmRPAccount
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as text; a query that returns no rows throws
    ''' instead of giving an empty string.
    ''' </summary>
    Private Function Field(strFile As String, strSQL As String) As String
        Return Query(strFile, strSQL).Rows(0)(0).ToString
    End Function

    <Fact>
    Public Sub OpenAccountShowsItAndLocksItToTheUser()
        MakeAccounts()
        Dim form = OpenAccount("A100")

        Assert.Equal("A100", form.lblAccountNumber.Text)
        Assert.Equal("Doe", form.txtD_LAST_NAME1.Text)
        Assert.Contains("Acme Lending", form.txtC_CreditorsIDName1.Text)
        ' Opening the account writes the user into WhoOpened on both the account and its debtor,
        ' which is the lock being checked.
        Assert.Equal("TESTER", Field("DraraFenData.mdb", "SELECT WhoOpened FROM Judgment WHERE AccountNumber = 'A100'"))
        Assert.Equal("TESTER", Field("DraraFenData.mdb", "SELECT WhoOpened FROM Debtors WHERE IdNumber = 'D1'"))
    End Sub

    <Fact>
    Public Sub CancelClosesTheScreenAndReleasesTheLocks()
        MakeAccounts()
        Dim form = OpenAccount("A100")

        ' Cancel must dispose the form and clear WhoOpened on the account, its debtor and its
        ' creditor alike.
        form.cmdCancel.PerformClick()

        Assert.True(form.IsDisposed)
        Assert.Equal("", Field("DraraFenData.mdb", "SELECT WhoOpened FROM Judgment WHERE AccountNumber = 'A100'"))
        Assert.Equal("", Field("DraraFenData.mdb", "SELECT WhoOpened FROM Debtors WHERE IdNumber = 'D1'"))
        Assert.Equal("", Field("DraraFenData.mdb", "SELECT WhoOpened FROM Creditors WHERE IdNumber = 'C1'"))
    End Sub

    <Fact>
    Public Sub RemoveTakesThePickedDocumentOffTheAccount()
        MakeAccounts()
        Execute("DraraFenData.mdb", "INSERT INTO AttachedDocuments (AccountNumber, DocName, OnlineID) VALUES ('A100', 'Lease.pdf', 'LOCAL1')",
                "INSERT INTO AttachedDocuments (AccountNumber, DocName, OnlineID) VALUES ('A100', 'Letter.doc', 'LOCAL1')")
        Dim form = OpenAccount("A100")

        form.lstDocList1.SelectedIndex = 0
        ' Setting SelectedIndex raises no Click, so the private handler is called directly with
        ' the first document (Lease.pdf) picked; only Letter.doc may remain, both in the table and
        ' in the list.
        CallPrivate(form, "cmdDelete1_Click", form.cmdDelete1, EventArgs.Empty)

        Assert.Equal("Letter.doc", Field("DraraFenData.mdb", "SELECT group_concat(DocName) FROM AttachedDocuments"))
        Assert.Equal(1, form.lstDocList1.Items.Count)
        Assert.StartsWith("Letter.doc", CStr(form.lstDocList1.Items(0)))
    End Sub

    <Fact>
    Public Sub AnAccountLockedByAnotherUserIsToldAndTheirLockStays()
        ' A100 starts locked by OTHER, and the warning is answered with OK; closing the screen
        ' must then leave OTHER's lock in place.
        MakeAccounts("OTHER")
        Using answers As New MessageAnswers("OK")
            Dim form = OpenAccount("A100")
            form.Close()
            Assert.Contains(answers.Messages, Function(m) m.StartsWith("This Account is locked by: OTHER"))
        End Using

        Assert.Equal("OTHER", Field("DraraFenData.mdb", "SELECT WhoOpened FROM Judgment WHERE AccountNumber = 'A100'"))
    End Sub

    <Fact>
    Public Sub AMissingAccountIsRefusedAndTheScreenCloses()
        MakeAccounts()
        Using answers As New MessageAnswers("OK")
            ' NOPE has no Judgment row, so the screen shows the error and disposes itself while it
            ' is being shown.
            Dim form = OpenAccount("NOPE")
            Assert.True(form.IsDisposed)
            Assert.Contains("Error! NOPE is not a valid AccountNumber", answers.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesAChangedFieldToTheDatabase()
        MakeAccounts()
        Dim form = OpenAccount("A100")

        ' The work date box is stored in the LastWorked column, which is read back as a date.
        form.txtWorkDate.Text = "11/20/2026"
        form.cmdSave.PerformClick()

        Assert.Equal(#11/20/2026#, CDate(Query("DraraFenData.mdb", "SELECT LastWorked FROM Judgment WHERE AccountNumber = 'A100'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub AccountTypeAssigneeAndDebtPoolStayAfterReopening()
        MakeAccounts()
        Dim form = OpenAccount("A100")
        Using answers As New MessageAnswers("OK")
            ' The account is unlocked first, with its prompt answered with OK, before the type,
            ' assignee and pool are changed.
            form.cmdLockUnlock.PerformClick()
        End Using
        form.rdoCollection.Checked = True
        ' Assignee items carry a leading space, while the label shows the bare name SAM after the
        ' reopen.
        form.lstWhoAssigned.SelectedIndex = form.lstWhoAssigned.Items.IndexOf(" SAM")
        form.cboDebtPool.SelectedIndex = form.cboDebtPool.Items.IndexOf("Second")
        form.cmdSave.PerformClick()
        form.Close()

        Dim again = OpenAccount("A100")
        Assert.True(again.rdoCollection.Checked)
        Assert.False(again.rdoJudgment.Checked)
        Assert.Equal("SAM", again.lblWhoAssigned.Text)
        Assert.Equal("Second", again.lblDebtPool.Text)
        Assert.Equal("Second", Field("DraraFenData.mdb", "SELECT DebtPool FROM Judgment WHERE AccountNumber = 'A100'"))
    End Sub

    <Fact>
    Public Sub NextAndPreviousStepThroughTheDialersList()
        MakeAccounts()
        ' Two dialer rows for database 1 make the list the screen walks through; Save-on-next is
        ' turned off so that moving between accounts does not save.
        Execute("Contact1.mdb", "INSERT INTO Contact1 (ACCOUNTNO, strDatabase, OnlineID) VALUES ('A100', '1', 'LOCAL1')",
                "INSERT INTO Contact1 (ACCOUNTNO, strDatabase, OnlineID) VALUES ('A200', '1', 'LOCAL1')")
        Dim form = OpenAccount("A100")
        form.chkSaveOnNext.Checked = False
        Assert.Equal("Record #: 1 of 2", form.lblDebtorCount.Text)

        ' Moving on releases A100's lock and takes A200's, and the record counter follows the
        ' position in the list.
        form.cmdNext.PerformClick()
        Assert.Equal("A200", form.lblAccountNumber.Text)
        Assert.Equal("Roe", form.txtD_LAST_NAME1.Text)
        Assert.Equal("Record #: 2 of 2", form.lblDebtorCount.Text)
        Assert.Equal("", Field("DraraFenData.mdb", "SELECT WhoOpened FROM Judgment WHERE AccountNumber = 'A100'"))
        Assert.Equal("TESTER", Field("DraraFenData.mdb", "SELECT WhoOpened FROM Judgment WHERE AccountNumber = 'A200'"))

        ' Next at the last entry stays on A200.
        form.cmdNext.PerformClick()
        Assert.Equal("A200", form.lblAccountNumber.Text)

        form.chkSaveOnNext.Checked = False
        form.cmdPrevious.PerformClick()
        Assert.Equal("A100", form.lblAccountNumber.Text)
        Assert.Equal("Doe", form.txtD_LAST_NAME1.Text)
        Assert.Equal("Record #: 1 of 2", form.lblDebtorCount.Text)
    End Sub

    <Fact>
    Public Sub NextDoesNothingWithoutADialerList()
        MakeAccounts()
        Dim form = OpenAccount("A100")

        ' With Contact1 empty, both buttons leave the screen on A100 and its lock still held.
        form.cmdNext.PerformClick()
        form.cmdPrevious.PerformClick()

        Assert.Equal("A100", form.lblAccountNumber.Text)
        Assert.Equal("TESTER", Field("DraraFenData.mdb", "SELECT WhoOpened FROM Judgment WHERE AccountNumber = 'A100'"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list is copied first because a disposed form leaves OpenForms while the loop walks
        ' it; this keeps one test's forms out of the next test.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
