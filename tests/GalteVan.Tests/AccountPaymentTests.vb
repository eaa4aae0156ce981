Imports Mono.Data.Sqlite

''' <summary>
''' The account screen's payments, statements, judgment, review diary, expenses and garnishments, driven
''' through frmRPAccount opened as the menu opens it.
''' </summary>
Public Class AccountPaymentTests
    Implements IDisposable

    ''' <summary>A fresh data folder whose main database holds account A100 (judgment, payments row, creditor C1).</summary>
    Private Sub MakeAccount(Optional strInterestDate As String = Nothing)
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenBK.mdb"))
        If strInterestDate Is Nothing Then strInterestDate = Today.AddDays(-365).ToString("yyyy-MM-dd")
        Execute("DraraFenData.mdb",
            "INSERT INTO Judgment (AccountNumber, CaseNumber, Amount, APR, InterestDate, CourtCost, OJCFees, CreditorID, AccountType, DebtPool) " &
            "VALUES ('A100', 'CASE-1', 1000, '10', '" & strInterestDate & "', 0, 0, 'C1', '1', 'Main');" &
            "INSERT INTO Payment1 (AccountNumber) VALUES ('A100');" &
            "INSERT INTO Creditors (IDNumber, C_CreditorsIDName, C_PrimaryLastName) VALUES ('C1', 'First Bank', 'Bank');")
    End Sub

    Private Sub Execute(strFile As String, strSQL As String)
        Using con As New SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Sets the globals the start and login set, and shows the account as the menu does.</summary>
    Private Function OpenAccount() As frmRPAccount
        RecoveryModule.p_shoDataBase = 1
        RecoveryModule.p_strAccountNumber = "A100"
        RecoveryModule.p_strUserID(1) = "TESTER"
        RecoveryModule.p_shoIsAdmin(1) = 1
        RecoveryModule.p_shoSeeRates(1) = 1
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

    ''' <summary>Types a payment into the grid's newest row and clicks Record Payment.</summary>
    Private Sub RecordPayment(frm As frmRPAccount, datDate As Date, strAmount As String)
        ' The Payments tab is shown, as the user would click it: a button on a hidden page takes no click.
        CType(Box(frm, "tbcMain"), TabControl).SelectedIndex = 5
        Box(frm, "txtDate1").Text = CStr(datDate)
        Box(frm, "txtPayment1").Text = strAmount
        CType(Box(frm, "cmdRecordPayment"), Button).PerformClick()
    End Sub

    ' J27: two payments, 73 days apart, on $1,000.00 at 10% simple interest from a year ago. Each takes the
    ' interest of its period first (20.00, then 18.40 on 920.00) and the rest from the principal.
    <Fact>
    Public Sub TwoRecordedPaymentsReduceTheBalanceAndAreInTheLedger()
        Dim datStart As Date = Today.AddDays(-365)
        MakeAccount(datStart.ToString("yyyy-MM-dd"))
        Dim frm = OpenAccount()
        Assert.Equal("$100.00", Box(frm, "lblInterestOwed").Text)

        RecordPayment(frm, datStart.AddDays(73), "100")
        RecordPayment(frm, datStart.AddDays(146), "50")

        ' Newest first: row 1 is free again, the two payments moved down the grid.
        Assert.Equal("$0.00", Box(frm, "txtPayment1").Text)
        Assert.Equal("$50.00", Box(frm, "txtPayment2").Text)
        Assert.Equal("$100.00", Box(frm, "txtPayment3").Text)
        Assert.Equal("$888.40", Box(frm, "lblPrincipalOwed").Text)
        ' 888.40 at 10% for the 219 days since: 53.30.
        Assert.Equal("$53.30", Box(frm, "lblInterestOwed").Text)
        Assert.Equal("$941.70", Box(frm, "lblBalance").Text)

        Using answers As New MessageAnswers("OK")
            CType(Box(frm, "cmdSave"), Button).PerformClick()
        End Using
        Dim ledger = Query("DraraFenData.mdb", "SELECT Payment, AppInterest FROM Payment2 WHERE AccountNumber = 'A100' ORDER BY PaymentDate")
        Assert.Equal(2, ledger.Rows.Count)
        Assert.Equal(100.0, CDbl(ledger.Rows(0)("Payment")))
        Assert.Equal(20.0, CDbl(ledger.Rows(0)("AppInterest")))
        Assert.Equal(50.0, CDbl(ledger.Rows(1)("Payment")))
        Assert.Equal(18.4, CDbl(ledger.Rows(1)("AppInterest")))
        Dim saved = Query("DraraFenData.mdb", "SELECT LastPayment2, LastPayment3, CurrentPrincipal, CurrentBalance FROM Payment1 WHERE AccountNumber = 'A100'")
        Assert.Equal(50.0, CDbl(saved.Rows(0)("LastPayment2")))
        Assert.Equal(100.0, CDbl(saved.Rows(0)("LastPayment3")))
        Assert.Equal(888.4, CDbl(saved.Rows(0)("CurrentPrincipal")))
        Assert.Equal(941.7, CDbl(saved.Rows(0)("CurrentBalance")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
