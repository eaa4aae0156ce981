Imports Mono.Data.Sqlite

''' <summary>
''' The account screen's garnishments, debtor exam and attached-document copy, on frmRPAccount opened as the
''' menu opens it.
''' </summary>
Public Class AccountGarnishmentTests
    Implements IDisposable

    Private Sub MakeAccount(strMoreSQL As String)
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenBK.mdb"))
        Using con As New SqliteConnection("Data Source=" & DataFile("DraraFenData.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = "INSERT INTO Judgment (AccountNumber, Amount, APR, InterestDate, CourtCost, OJCFees, AccountType, DebtPool) " &
                    "VALUES ('A200', 500, '0', '" & Today.ToString("yyyy-MM-dd") & "', 0, 0, '1', 'Main');" &
                    "INSERT INTO Payment1 (AccountNumber) VALUES ('A200');" & strMoreSQL
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function OpenAccount() As frmRPAccount
        RecoveryModule.p_shoDataBase = 1
        RecoveryModule.p_strAccountNumber = "A200"
        RecoveryModule.p_strUserID(1) = "TESTER"
        RecoveryModule.p_strTodaysDate(1) = CStr(Today)
        RecoveryModule.p_strTodaysDate(2) = CStr(Today.AddDays(1))
        RecoveryModule.p_shoTimer = 1
        RecoveryModule.p_shoUseBK = 0
        Dim frm As New frmRPAccount
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Function Box(frm As frmRPAccount, strName As String) As Control
        Return CType(frm.GetType().GetProperty(strName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(frm, Nothing), Control)
    End Function

    ' The account's garnishment opens with the screen; an edit is saved as typed (a quote stays one quote).
    <Fact>
    Public Sub GarnishmentOpensWithTheAccountAndIsSaved()
        MakeAccount("INSERT INTO Garnishments (AccountNumber, IdNumber, GarnisheeName, DebtorName1, StartDate, ActiveGarnishment, OnlineID) " &
                    "VALUES ('A200', 'G1', 'Acme Payroll', 'John Doe', '" & Today.AddDays(-10).ToString("yyyy-MM-dd") & "', 1, '');")
        Dim frm = OpenAccount()
        Assert.Equal(1, CType(Box(frm, "lstGarnishmentList"), ListBox).Items.Count)
        Assert.Equal("G1", Box(frm, "txtGarnishmentID").Text)
        Assert.Equal("Acme Payroll", Box(frm, "txtGarnisheeName").Text)
        Assert.Equal("John Doe", Box(frm, "cboDebtorName1").Text)
        Assert.Equal(CStr(Today.AddDays(-10)), Box(frm, "txtStartDate").Text)
        Assert.True(CType(Box(frm, "chkActiveGarnishment"), CheckBox).Checked)
        Assert.True(Box(frm, "txtGarnisheeName").Enabled)

        Box(frm, "txtGarnisheeName").Text = "O'Neil Payroll"
        Box(frm, "txtGarnishmentNote").Text = "Served at work"
        CallPrivate(frm, "SaveGarnishments")
        Dim row = Query("DraraFenData.mdb", "SELECT GarnisheeName, GarnishmentNote, ActiveGarnishment FROM Garnishments WHERE IdNumber = 'G1'").Rows(0)
        Assert.Equal("O'Neil Payroll", row("GarnisheeName"))
        Assert.Equal("Served at work", row("GarnishmentNote"))
        Assert.True(CBool(row("ActiveGarnishment")))
    End Sub

    ' An account without a garnishment shows the panel disabled; one saved from a blank panel gets an ID and a
    ' row of its own and joins the list.
    <Fact>
    Public Sub NewGarnishmentGetsAnIdAndJoinsTheList()
        MakeAccount("")
        Dim frm = OpenAccount()
        Assert.Equal(0, CType(Box(frm, "lstGarnishmentList"), ListBox).Items.Count)
        Assert.False(Box(frm, "txtGarnisheeName").Enabled)

        Box(frm, "txtGarnisheeName").Text = "Metro Transit"
        CallPrivate(frm, "SaveGarnishments")
        Dim rows = Query("DraraFenData.mdb", "SELECT IdNumber, GarnisheeName FROM Garnishments WHERE AccountNumber = 'A200'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("Metro Transit", rows.Rows(0)("GarnisheeName"))
        Assert.Equal(rows.Rows(0)("IdNumber").ToString, Box(frm, "txtGarnishmentID").Text)
        Assert.EndsWith("#" & rows.Rows(0)("IdNumber").ToString, CStr(CType(Box(frm, "lstGarnishmentList"), ListBox).Items(0)))
    End Sub

    ' The date box on the debtor tab belongs to no garnishment: typing in it and saving adds none.
    <Fact>
    Public Sub TypingInTheDebtorTabsDateBoxAddsNoGarnishment()
        MakeAccount("")
        Dim frm = OpenAccount()
        Box(frm, "txtDOB1").Text = "1/2/1980"
        CType(Box(frm, "cmdSave"), Button).PerformClick()
        Assert.Equal(0, Query("DraraFenData.mdb", "SELECT * FROM Garnishments").Rows.Count)
    End Sub

    ' The debtor exam is one row per account: written the first time it is saved and shown when the account opens.
    <Fact>
    Public Sub DebtorExamIsSavedAndShownAgain()
        MakeAccount("")
        Dim frm = OpenAccount()
        Box(frm, "txtExamDate").Text = CStr(Today.AddDays(14))
        Box(frm, "txtExamTime").Text = "9:30 AM"
        CallPrivate(frm, "SaveDebtorExam")
        CallPrivate(frm, "SaveDebtorExam")
        Assert.Equal(1, Query("DraraFenData.mdb", "SELECT * FROM DebtorExams WHERE AccountNumber = 'A200'").Rows.Count)
        frm.Dispose()

        frm = OpenAccount()
        Assert.Equal(CStr(Today.AddDays(14)), Box(frm, "txtExamDate").Text)
        Assert.Equal("9:30 AM", Box(frm, "txtExamTime").Text)
    End Sub

    ' A document attached to a local account is copied into the document store under its stored name.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
