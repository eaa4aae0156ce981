Imports Mono.Data.Sqlite

''' <summary>
''' The account screen's payments, statements, judgment, review diary, expenses and garnishments, driven
''' through frmRPAccount opened as the menu opens it.
''' </summary>
Public Class AccountPaymentTests
    Implements IDisposable

    ''' <summary>A fresh data folder whose main database holds account A100 (judgment, payments and expenses rows, creditor C1).</summary>
    Private Sub MakeAccount(Optional strInterestDate As String = Nothing)
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenBK.mdb"))
        If strInterestDate Is Nothing Then strInterestDate = Today.AddDays(-365).ToString("yyyy-MM-dd")
        Execute("DraraFenData.mdb",
            "INSERT INTO Judgment (AccountNumber, CaseNumber, Amount, APR, InterestDate, CourtCost, OJCFees, CreditorID, AccountType, DebtPool, PercentPrincipal) " &
            "VALUES ('A100', 'CASE-1', 1000, '10', '" & strInterestDate & "', 0, 0, 'C1', '1', 'Main', '60');" &
            "INSERT INTO Payment1 (AccountNumber) VALUES ('A100'); INSERT INTO Expenses (AccountNumber) VALUES ('A100');" &
            "INSERT INTO Creditors (IDNumber, C_CreditorsIDName, C_PrimaryLastName) VALUES ('C1', 'First Bank', 'Bank');")
    End Sub

    Private Sub PaidAMonthAgo()
        Execute("DraraFenData.mdb", "UPDATE Payment1 SET LastPayment2 = 100, LastDate2 = '" & Today.AddDays(-30).ToString("yyyy-MM-dd") & "';" &
                "INSERT INTO Payment2 (AccountNumber, PaymentDate, Payment, AppInterest, Tagged, OnlineID) VALUES ('A100', '" &
                Today.AddDays(-30).ToString("yyyy-MM-dd") & "', 100, 91.78, '', '');")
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
    Private Function OpenAccount(Optional strAccount As String = "A100") As frmRPAccount
        RecoveryModule.p_shoDataBase = 1
        RecoveryModule.p_strAccountNumber = strAccount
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

    ''' <summary>Clicks a button as the user would: the tab pages holding it are brought to the front first.</summary>
    Private Sub Click(frm As frmRPAccount, strName As String)
        Dim btn = CType(Box(frm, strName), Button)
        Dim ctl As Control = btn
        While ctl.Parent IsNot Nothing
            If TypeOf ctl.Parent Is TabPage Then CType(ctl.Parent.Parent, TabControl).SelectedTab = CType(ctl.Parent, TabPage)
            ctl = ctl.Parent
        End While
        btn.PerformClick()
    End Sub

    Private Function Box(frm As frmRPAccount, strName As String) As Control
        Return CType(frm.GetType().GetProperty(strName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(frm, Nothing), Control)
    End Function

    ''' <summary>Types a payment into the grid's newest row and clicks Record Payment.</summary>
    Private Sub RecordPayment(frm As frmRPAccount, datDate As Date, strAmount As String)
        Box(frm, "txtDate1").Text = CStr(datDate)
        Box(frm, "txtPayment1").Text = strAmount
        Click(frm, "cmdRecordPayment")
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
            Click(frm, "cmdSave")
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

    ''' <summary>
    ''' Closes the print dialog the statements open (Mono shows it as a modal form), as the user's OK would;
    ''' the program's message boxes are answered by MessageAnswers alongside.
    ''' </summary>
    Private Class PrintDialogCloser
        Implements IDisposable
        Private WithEvents m_Timer As New Timer With {.Interval = 50}
        Public Sub New()
            m_Timer.Start()
        End Sub
        Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
            For Each dlg In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal AndAlso f.GetType().Name <> "MessageBoxForm").ToList()
                dlg.DialogResult = DialogResult.OK
            Next
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            m_Timer.Stop()
            m_Timer.Dispose()
        End Sub
    End Class

    Private Function PrintLog() As String
        If Not File.Exists("PrintLog.txt") Then Return ""
        Return File.ReadAllText("PrintLog.txt")
    End Function

    Private Sub Save(frm As frmRPAccount)
        Using answers As New MessageAnswers("OK")
            Click(frm, "cmdSave")
        End Using
    End Sub

    ' J10: the judgment's case, court and party lines typed on the screen are in the judgment after Save.
    <Fact>
    Public Sub JudgmentCourtAndPartiesAreSaved()
        MakeAccount()
        Dim frm = OpenAccount()
        Box(frm, "txtCaseNumber").Text = "CASE-77"
        Box(frm, "cboCourt").Text = "Cook County Court"
        Box(frm, "txtCourtAddress").Text = "50 W Washington St"
        Box(frm, "cboPNameLine1").Text = "First Bank"
        Box(frm, "cboDNameLine1").Text = "John Doe"
        Save(frm)
        Dim row = Query("DraraFenData.mdb", "SELECT CaseNumber, Court, CourtAddress, PNameLine1, DNameLine1 FROM Judgment WHERE AccountNumber = 'A100'").Rows(0)
        Assert.Equal("CASE-77", row("CaseNumber"))
        Assert.Equal("Cook County Court", row("Court"))
        Assert.Equal("50 W Washington St", row("CourtAddress"))
        Assert.Equal("First Bank", row("PNameLine1"))
        Assert.Equal("John Doe", row("DNameLine1"))
    End Sub

    ' A judgment save whose case number is not found written back (the account deleted meanwhile at
    ' another desk) tells the user it was not saved.
    <Fact>
    Public Sub JudgmentSaveThatDidNotTakeIsTold()
        MakeAccount()
        Dim frm = OpenAccount()
        Execute("DraraFenData.mdb", "DELETE FROM Judgment WHERE AccountNumber = 'A100'")
        Box(frm, "txtCaseNumber").Text = "CASE-77"
        Using answers As New MessageAnswers("OK")
            Click(frm, "cmdSave")
            Assert.Contains("Account Screen - Unable to save the account record.", answers.Messages)
        End Using
    End Sub

    ' J11: a review row and its promise to pay are added, changed and deleted through Save.
    <Fact>
    Public Sub ReviewDiaryRowIsAddedChangedAndDeleted()
        MakeAccount()
        Dim frm = OpenAccount()
        Box(frm, "txtReviewDate1").Text = CStr(Today.AddDays(7))
        Box(frm, "txtReviewDescription1").Text = "Call about the promise"
        Box(frm, "txtPTPAmount1").Text = "75"
        Save(frm)
        Dim row = Query("DraraFenData.mdb", "SELECT ReviewDate1, ReviewDescription1, PTPAmount1 FROM Judgment WHERE AccountNumber = 'A100'").Rows(0)
        Assert.Equal(Today.AddDays(7), CDate(row("ReviewDate1")))
        Assert.Equal("Call about the promise", row("ReviewDescription1"))

        Box(frm, "txtReviewDescription1").Text = "Promise kept"
        Save(frm)
        Assert.Equal("Promise kept", Query("DraraFenData.mdb", "SELECT ReviewDescription1 FROM Judgment WHERE AccountNumber = 'A100'").Rows(0)(0))

        CType(Box(frm, "chkDeleteReview1"), CheckBox).Checked = True
        Save(frm)
        row = Query("DraraFenData.mdb", "SELECT ReviewDate1, ReviewDescription1 FROM Judgment WHERE AccountNumber = 'A100'").Rows(0)
        Assert.Equal("", row("ReviewDescription1").ToString)
        Assert.Equal("", row("ReviewDate1").ToString)
    End Sub

    ' J12: a new note goes on top of the account notes with the date and the user.
    <Fact>
    Public Sub NewNoteIsStampedWithDateAndUser()
        MakeAccount()
        Dim frm = OpenAccount()
        Box(frm, "txtNewNotes").Text = "Debtor called"
        Save(frm)
        Dim strNotes = Query("DraraFenData.mdb", "SELECT REMARKS FROM Judgment WHERE AccountNumber = 'A100'").Rows(0)(0).ToString
        Assert.StartsWith(CStr(Today) & " ", strNotes)
        Assert.Contains("TESTER:" & vbCrLf & "Debtor called", strNotes)
    End Sub

    ' J14: the user's share (100 less the creditors' 60%) is shown and blinks three times, then hides.
    <Fact>
    Public Sub YourPercentageNoticeBlinksAndHides()
        MakeAccount()
        Dim frm = OpenAccount()
        Assert.Equal("Your Percentage:  40%", Box(frm, "lblYourPercent").Text)
        Dim tmrNotice = CType(frm.GetType().GetField("_Timer1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), Timer)
        Assert.True(tmrNotice.Enabled)
        For intTick = 1 To 7
            CallPrivate(frm, "Timer1_Tick", tmrNotice, EventArgs.Empty)
        Next
        Assert.False(tmrNotice.Enabled)
        Assert.False(Box(frm, "pnlYourPercent").Visible)
    End Sub

    ' J28: an application row paid to creditor 2, a rate change from the newest period and the payer picked
    ' for a payment row are saved with the payments.
    <Fact>
    Public Sub ApplicationRateAndPayerAreSaved()
        MakeAccount()
        Dim frm = OpenAccount()
        Box(frm, "txtCreditorDate2").Text = CStr(Today)
        Box(frm, "txtAppPrincipal2").Text = "30"
        CType(Box(frm, "cboCPaidTo2"), ComboBox).Text = "2"
        CType(Box(frm, "chkChangeRate1"), CheckBox).Checked = True
        Box(frm, "txtAPR1").Text = "6"
        CType(Box(frm, "cboDebtorPay2"), ComboBox).Text = "Doe, John" & Space(100) & "#D1"
        Assert.Equal("D1", Box(frm, "txtPaidBy2").Text)
        Save(frm)
        Dim row = Query("DraraFenData.mdb", "SELECT AppPrincipal2, CPaidTo2, Lastchangerate1, LastAPR1, DebtorPay2 FROM Payment1 WHERE AccountNumber = 'A100'").Rows(0)
        Assert.Equal(30.0, CDbl(row("AppPrincipal2")))
        Assert.Equal("2", row("CPaidTo2"))
        Assert.Equal("6", row("LastAPR1"))
        Assert.Equal("D1", row("DebtorPay2"))
        Assert.Equal("$30.00", Box(frm, "lblTotalAppPrincipal").Text)
    End Sub

    ' A payment date that is no date is refused with a message and emptied, before the recalculation reads it.
    <Fact>
    Public Sub BadPaymentDateIsRefused()
        MakeAccount()
        Dim frm = OpenAccount()
        Box(frm, "txtDate2").Text = "13/45/2026"
        Using answers As New MessageAnswers("OK")
            CallPrivate(frm, "PaymentDates_Leave", Box(frm, "txtDate2"), EventArgs.Empty)
            Assert.Contains("""13/45/2026"" is not a valid date.", answers.Messages)
        End Using
        Assert.Equal("", Box(frm, "txtDate2").Text)
        Assert.Equal("$1,100.00", Box(frm, "lblBalance").Text)
    End Sub

    ' The sync heartbeat writes this program's time into the work database and runs on.
    <Fact>
    Public Sub SyncTimerWritesTheProgramsTime()
        MakeAccount()
        Dim frm = OpenAccount()
        Dim tmrSync = CType(frm.GetType().GetField("_TimerSync", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), Timer)
        CallPrivate(frm, "TimerSync_Tick", tmrSync, EventArgs.Empty)
        Dim datTime = CDate(Query("W.mdb", "SELECT RPTime FROM SyncIDTable").Rows(0)(0))
        Assert.True(Math.Abs((Now - datTime).TotalMinutes) < 2)
        Assert.True(tmrSync.Enabled)
    End Sub

    ' J29: two expenses and a non-expense cost typed on the Expenses tab are saved and come back when the account
    ' opens again, with their totals and the same balance, and a save after that keeps them.
    <Fact>
    Public Sub SavedExpensesAreLoadedAndKept()
        MakeAccount()
        Dim frm = OpenAccount()
        Box(frm, "txtExpenseDate1").Text = CStr(Today)
        Box(frm, "txtExpenseAmount1").Text = "25"
        Box(frm, "txtExpenseMemo1").Text = "Filing fee"
        Box(frm, "txtExpenseAmount2").Text = "15"
        Box(frm, "txtNonExpenseAmount1").Text = "12.5"
        CallPrivate(frm, "ExpenseAmounts_Leave", Box(frm, "txtExpenseAmount1"), EventArgs.Empty)
        Dim strBalance = Box(frm, "lblBalance").Text
        Save(frm)
        frm.Dispose()

        frm = OpenAccount()
        Assert.Equal("$25.00", Box(frm, "txtExpenseAmount1").Text)
        Assert.Equal("Filing fee", Box(frm, "txtExpenseMemo1").Text)
        Assert.Equal("$40.00", Box(frm, "lblTotalExpenses").Text)
        Assert.Equal("$12.50", Box(frm, "lblTotalNonExpenses").Text)
        Assert.Equal(strBalance, Box(frm, "lblBalance").Text)
        Box(frm, "txtNonExpenseMemo1").Text = "Postage"
        Save(frm)
        Dim row = Query("DraraFenData.mdb", "SELECT ExpenseAmount1, ExpenseAmount2, NonExpenseAmount1, NonExpenseMemo1 FROM Expenses WHERE AccountNumber = 'A100'").Rows(0)
        Assert.Equal(25.0, CDbl(row("ExpenseAmount1")))
        Assert.Equal(15.0, CDbl(row("ExpenseAmount2")))
        Assert.Equal(12.5, CDbl(row("NonExpenseAmount1")))
        Assert.Equal("Postage", row("NonExpenseMemo1"))
    End Sub

    ' An expenses write that still fails after its retries (the record locked at another desk throughout),
    ' or that is not found written back (the record deleted there), tells the user the expenses were not saved.
    <Fact>
    Public Sub ExpensesThatCannotBeWrittenAreTold()
        MakeAccount()
        Execute("DraraFenData.mdb", "CREATE TRIGGER ExpensesLocked BEFORE UPDATE OF ExpenseAmount1 ON Expenses " &
                "BEGIN SELECT RAISE(ABORT, 'Could not update; currently locked.'); END;")
        Dim frm = OpenAccount()
        Box(frm, "txtExpenseAmount1").Text = "25"
        Using answers As New MessageAnswers("OK")
            Click(frm, "cmdSave")
            Assert.Contains(answers.Messages, Function(m) m.StartsWith("Account Screen - Unable to save the Expenses record."))
        End Using

        Execute("DraraFenData.mdb", "DROP TRIGGER ExpensesLocked; DELETE FROM Expenses;")
        Box(frm, "txtExpenseDate1").Text = CStr(Today)
        Using answers As New MessageAnswers("OK")
            Click(frm, "cmdSave")
            Assert.Equal({"Account Screen - Unable to save the Expenses record."}, answers.Messages)
        End Using
    End Sub

    ' The collection fee box changed alone is saved, and the adjusted expenses follow it at once.
    <Fact>
    Public Sub CollectionFeeBoxAloneIsSaved()
        MakeAccount()
        Execute("DraraFenData.mdb", "UPDATE Expenses SET ExpenseAmount1 = 25; UPDATE Payment1 SET CollectionFee = 1")
        Dim frm = OpenAccount()
        Dim chk = CType(Box(frm, "chkCollectionFee"), CheckBox)
        Assert.True(chk.Checked)
        Assert.Equal("$0.00", Box(frm, "lblAdjustedTotalExpenses").Text)
        chk.Checked = False
        Assert.Equal("$25.00", Box(frm, "lblAdjustedTotalExpenses").Text)
        Save(frm)
        Dim row = Query("DraraFenData.mdb", "SELECT CollectionFee, AdjustedTotalExpenses FROM Payment1 WHERE AccountNumber = 'A100'").Rows(0)
        Assert.False(CBool(row("CollectionFee")))
        Assert.Equal(25.0, CDbl(row("AdjustedTotalExpenses")))
    End Sub

    ' An account made with the menu's Add New gets its payment and expenses rows when it opens; a payment and an
    ' expense recorded on it are saved and shown when it opens again.
    <Fact>
    Public Sub NewAccountKeepsItsPaymentAndExpense()
        TestData.Fresh()
        Dim menu = LoginTests.SignIn(LoginTests.StartedLogin(), "admin", "admin")
        menu.rdoJudgment.Checked = True
        menu.txtNewCaseNumber.Text = "new7"
        Using New MessageAnswers("OK")
            menu.cmdNewCaseNumber.PerformClick()
            LoginTests.Pump()
        End Using
        Dim frm = Application.OpenForms.OfType(Of frmRPAccount)().Single()
        RecordPayment(frm, Today, "100")
        Box(frm, "txtExpenseAmount1").Text = "25"
        Save(frm)
        frm.Dispose()

        Assert.Equal(100.0, CDbl(Query("DraraFenData.mdb", "SELECT LastPayment2 FROM Payment1 WHERE AccountNumber = 'NEW7'").Rows(0)(0)))
        frm = OpenAccount("NEW7")
        Assert.Equal("$100.00", Box(frm, "txtPayment2").Text)
        Assert.Equal("$25.00", Box(frm, "txtExpenseAmount1").Text)
    End Sub

    ' J36: the monthly statement stages creditor 1's judgments and payments in the work database, prints the
    ' report the preferences name and empties the work tables again.
    <Fact>
    Public Sub MonthlyStatementPrintsTheReportOfThePreferencesAndEmptiesTheWorkTables()
        MakeAccount()
        Execute("DraraFenData.mdb", "UPDATE PreferencesOther SET JCMonthlyStatement = 'C:\Reports\Monthly.rpt';")
        ' A payment of 100 collected a month ago: creditor 1 is owed its 60% of it.
        PaidAMonthAgo()
        Dim frm = OpenAccount()
        Using answers As New MessageAnswers("OK"), closer As New PrintDialogCloser
            Click(frm, "cmdMonthlyStatement")
        End Using
        Assert.StartsWith("C:\Reports\Monthly.rpt" & vbTab & "1", PrintLog())
        For Each strTable In {"Creditors", "Judgment", "Payment1", "Payment2"}
            Assert.Equal(0, Query("W.mdb", "SELECT * FROM " & strTable).Rows.Count)
        Next
    End Sub

    ''' <summary>Clicks a statement button with the save-and-print question answered OK and the print dialog closed.</summary>
    Private Function PrintStatement(frm As frmRPAccount, strButton As String) As List(Of String)
        Using answers As New MessageAnswers("OK"), closer As New PrintDialogCloser
            Click(frm, strButton)
            Return answers.Messages
        End Using
    End Function

    Private Sub AssertWorkTablesEmpty(ParamArray strTables() As String)
        For Each strTable In strTables
            Assert.Equal(0, Query("W.mdb", "SELECT * FROM " & strTable).Rows.Count)
        Next
    End Sub

    ' J37: the pay-as-you-go statement stages the creditor, the account and its payment records.
    <Fact>
    Public Sub PayAsYouGoStatementPrintsItsReport()
        MakeAccount()
        Execute("DraraFenData.mdb", "UPDATE PreferencesOther SET PayAsYouGo = 'C:\Reports\PayGo.rpt';")
        PaidAMonthAgo()
        Dim frm = OpenAccount()
        PrintStatement(frm, "cmdPayAsYouGo")
        Assert.StartsWith("C:\Reports\PayGo.rpt" & vbTab & "1", PrintLog())
        AssertWorkTablesEmpty("Creditors", "Judgment", "Payment1", "Payment2")
    End Sub

    ' J38: the statement of account for creditor 1, and for creditor 2 from the report named with "2.rpt".
    <Fact>
    Public Sub StatementOfAccountPrintsForBothCreditors()
        MakeAccount()
        Execute("DraraFenData.mdb", "UPDATE PreferencesOther SET JCStatementOfAccount = 'C:\Reports\Account1.rpt';" &
                "UPDATE Judgment SET CreditorID2 = 'C2', PercentPrincipal2 = '40';" &
                "INSERT INTO Creditors (IDNumber, C_CreditorsIDName, C_PrimaryLastName) VALUES ('C2', 'Second Bank', 'Second');")
        PaidAMonthAgo()
        Dim frm = OpenAccount()
        PrintStatement(frm, "cmdStatementOfAccount")
        Assert.Contains("C:\Reports\Account1.rpt" & vbTab & "1", PrintLog())
        Assert.Contains("C:\Reports\Account2.rpt" & vbTab & "1", PrintLog())
        AssertWorkTablesEmpty("Creditors", "Judgment", "Payment1", "Payment2", "CreditorPayments")
    End Sub

    ' J39: the debtor's statement of account, for the debtor chosen on the Print Manual Forms tab.
    <Fact>
    Public Sub JDStatementOfAccountPrintsForTheChosenDebtor()
        MakeAccount()
        Execute("DraraFenData.mdb", "UPDATE PreferencesOther SET JDStatementOfAccount = 'C:\Reports\JD.rpt';" &
                "INSERT INTO Debtors (IDNumber, D_LAST_NAME, D_FIRST_NAME, D_MAILNAME, D_ADDRESS, D_CITY, D_State, D_Zip, OnlineID) " &
                "VALUES ('D1', 'Doe', 'John', 'John Doe', '1 Main St', 'Springfield', 'IL', '62701', '');" &
                "INSERT INTO DebtorIndex (AccountNumber, IDNumber, OnlineID) VALUES ('A100', 'D1', '');")
        PaidAMonthAgo()
        Dim frm = OpenAccount()
        CType(Box(frm, "rdoDebtor1"), RadioButton).Checked = True
        PrintStatement(frm, "cmdJDStatementOfAccount")
        Assert.StartsWith("C:\Reports\JD.rpt" & vbTab & "1", PrintLog())
        AssertWorkTablesEmpty("Debtors", "Judgment", "Payment1", "Payment2")
    End Sub

    ' A statement whose report is not set in the preferences stops with the program's own message.
    <Fact>
    Public Sub StatementWithoutAReportPathSaysSo()
        MakeAccount()
        Dim frm = OpenAccount()
        Dim messages = PrintStatement(frm, "cmdMonthlyStatement")
        Assert.Contains("You do not have a statement letter set up for the Monthly Statement - Go to Preferences", messages)
        Assert.Equal("", PrintLog())
    End Sub

    ' The debtor receipt and JD statement stage the debtor, its link to the account, the judgment (with the
    ' upper-case court the reports print) and the payment row in the work database.
    <Fact>
    Public Sub DebtorStatementStagingCopiesTheAccountsRows()
        MakeAccount()
        Execute("DraraFenData.mdb", "UPDATE Judgment SET Court = 'Cook County Court';" &
                "INSERT INTO Debtors (IDNumber, D_MAILNAME, D_ADDRESS, OnlineID) VALUES ('D1', 'John Doe', '1 Main St', '');" &
                "INSERT INTO DebtorIndex (AccountNumber, IDNumber, OnlineID) VALUES ('A100', 'D1', '');")
        Dim frm = OpenAccount()
        frm.GetType().GetField("m_strCreditorID", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, "D1")
        CallPrivate(frm, "Populate4Query5")
        Assert.Equal("1 Main St", Query("W.mdb", "SELECT D_ADDRESS FROM Debtors WHERE IdNumber = 'D1'").Rows(0)(0))
        Assert.Equal("A100", Query("W.mdb", "SELECT AccountNumber FROM DebtorIndex WHERE IDNumber = 'D1'").Rows(0)(0))
        Assert.Equal("COOK COUNTY COURT", Query("W.mdb", "SELECT CourtUpperCase FROM Judgment WHERE AccountNumber = 'A100'").Rows(0)(0))
        Assert.Equal(1, Query("W.mdb", "SELECT * FROM Payment1 WHERE AccountNumber = 'A100'").Rows.Count)
    End Sub

    ' The creditor statements stage each of the creditor's accounts with its own payment totals, not the
    ' totals of the account on the screen.
    <Fact>
    Public Sub CreditorStagingCopiesEachAccountsOwnTotals()
        MakeAccount()
        Execute("DraraFenData.mdb", "INSERT INTO Judgment (AccountNumber, CaseNumber, Amount, CourtCost, OJCFees, CreditorID) VALUES ('A200', 'CASE-2', 500, 0, 0, 'C1');" &
                "INSERT INTO Payment1 (AccountNumber, GrossInterest, TotalPayments, AdjPaidCostsExpenses) VALUES ('A200', 12.5, 300, 7);")
        Dim frm = OpenAccount()
        frm.GetType().GetField("m_strCreditorID", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, "C1")
        For Each strMethod In {"Populate4Query", "Populate4Query4"}
            Execute("W.mdb", "DELETE FROM Creditors; DELETE FROM Judgment; DELETE FROM Payment1;")
            CallPrivate(frm, strMethod)
            Dim row = Query("W.mdb", "SELECT GrossInterest, TotalPayments, AdjPaidCostsExpenses FROM Payment1 WHERE AccountNumber = 'A200'").Rows(0)
            Assert.Equal(12.5, CDbl(row("GrossInterest")))
            Assert.Equal(300.0, CDbl(row("TotalPayments")))
            Assert.Equal(7.0, CDbl(row("AdjPaidCostsExpenses")))
        Next
    End Sub

    ' The debt pool's letter header goes to the work database the statements print from, and the reset
    ' after printing puts the Main header back.
    <Fact>
    Public Sub LetterHeaderOfThePoolIsStagedAndResetToMain()
        MakeAccount()
        Execute("DraraFenData.mdb", "UPDATE Judgment SET DebtPool = 'West';" &
                "INSERT INTO DebtPools (DebtPool, HeaderName) VALUES ('West', 'West Office');" &
                "INSERT INTO LetterHeaders (HeaderName, CoNameLH, PhoneLH) VALUES ('West Office', 'Galte West', '555-0101');" &
                "UPDATE LetterHeaders SET CoNameLH = 'Galte Recovery', PhoneLH = '555-0100' WHERE HeaderName = 'Main';")
        Dim frm = OpenAccount()
        CallPrivate(frm, "GetHeaderName")
        CallPrivate(frm, "GetLetterHeader")
        Assert.Equal("Galte West", Query("W.mdb", "SELECT CoNameLH FROM CompanyInfo").Rows(0)(0))
        frm.GetType().GetField("m_strHeaderName", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, "'rpsresetmain'")
        CallPrivate(frm, "GetLetterHeader")
        Dim company = Query("W.mdb", "SELECT CoNameLH, PhoneLH FROM CompanyInfo")
        Assert.Equal(1, company.Rows.Count)
        Assert.Equal("Galte Recovery", company.Rows(0)("CoNameLH"))
        Assert.Equal("555-0100", company.Rows(0)("PhoneLH"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
