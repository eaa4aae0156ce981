''' <summary>
''' The owed-creditors screen: the list of creditors owed money, and the monthly, summary, garnishee and debtor
''' statements it prints through the report stand-in (PrintLog.txt) or e-mails as PDF.
''' </summary>
Public Class OwedCreditorsTests
    Implements IDisposable

    Private Const Monthly As String = "C:\RecoveryPro\Letters\rptCreditorStatementMonthly1.rpt"
    Private Const Status As String = "C:\RecoveryPro\Letters\rptCreditorStatus1.rpt"
    Private Const Account As String = "C:\RecoveryPro\Letters\rptStatementOfAccount1.rpt"

    ''' <summary>Runs statements on a database file of the data folder, as the program's other writers would.</summary>
    Private Shared Sub Exec(strFile As String, strSQL As String)
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A data folder as the program leaves it after sign-in, with two creditors (C1 with an e-mail address, C2
    ''' without) and three accounts: A1 owes C1 $100, A2 owes C2 $50 and its second creditor C1 $25, A3 owes nothing.
    ''' </summary>
    Private Shared Sub MakeData()
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        Exec("DraraFenData.mdb",
            "INSERT INTO Creditors (IdNumber, C_CreditorsIDName, C_PrimaryEmail, Active_Creditor, MonthlyUpdates) VALUES ('C1', 'Acme Bank', 'acme@example.test', 1, 1);" &
            "INSERT INTO Creditors (IdNumber, C_CreditorsIDName, C_PrimaryEmail, Active_Creditor, MonthlyUpdates) VALUES ('C2', 'Zenith Credit', '', 1, 1);" &
            "INSERT INTO Judgment (AccountNumber, CaseNumber, CreditorID, CreditorID2, Judgment) VALUES ('A1', 'K-1', 'C1', '', 1);" &
            "INSERT INTO Judgment (AccountNumber, CaseNumber, CreditorID, CreditorID2, Judgment) VALUES ('A2', 'K-2', 'C2', 'C1', 1);" &
            "INSERT INTO Judgment (AccountNumber, CaseNumber, CreditorID, CreditorID2, Judgment) VALUES ('A3', 'K-3', 'C2', '', 1);" &
            "INSERT INTO Payment1 (AccountNumber, OweTotal, OweTotal2) VALUES ('A1', 100, 0);" &
            "INSERT INTO Payment1 (AccountNumber, OweTotal, OweTotal2) VALUES ('A2', 50, 25);" &
            "INSERT INTO Payment1 (AccountNumber, OweTotal, OweTotal2) VALUES ('A3', 0, 0);" &
            "UPDATE PreferencesOther SET JCMonthlyStatement = '" & Monthly & "', JCStatusReport = '" & Status & "';" &
            "UPDATE CompanyInfo SET Company_Name = 'Galte Recovery';")
        p_strOnlineID(1) = "LOCAL"
        p_shoDataBase = 1
        p_shoTimer = 1
    End Sub

    ''' <summary>
    ''' Closes the print dialog the statements open (under Mono a CommonDialog+DialogForm) with OK, as a user
    ''' printing to the printer already chosen, or with the answer given.
    ''' </summary>
    Private Class PrintDialogAnswer
        Implements IDisposable
        Public Shown As Integer
        Private WithEvents m_Timer As New Timer With {.Interval = 50}
        Private ReadOnly m_Answer As DialogResult

        Public Sub New(Optional answer As DialogResult = DialogResult.OK)
            m_Answer = answer
            m_Timer.Start()
        End Sub

        Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
            For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible).ToList()
                Shown += 1
                dialog.DialogResult = m_Answer
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Timer.Stop()
            m_Timer.Dispose()
        End Sub
    End Class

    ''' <summary>The screen as the menu opens it: shown, and its Shown work (database, settings, lists) done.</summary>
    Private Shared Function OpenScreen() As frmRPOwedCreditors
        Dim screen As New frmRPOwedCreditors
        screen.Show()
        Application.DoEvents()
        Return screen
    End Function

    <Fact>
    Public Sub ListsTheAccountsOwingEachCreditor()
        MakeData()
        Dim screen = OpenScreen()

        Dim items = screen.lstCreditorList.Items.Cast(Of String)().ToList()
        Assert.Equal(3, items.Count)
        ' The list sorts by its text, the creditor's name first; the tail names creditor, account and which of the
        ' account's two creditors is owed.
        Assert.EndsWith("# C1##A11", items(0))
        Assert.EndsWith("# C1##A22", items(1))
        Assert.EndsWith("# C2##A21", items(2))
        Assert.StartsWith("Acme Bank", items(0))
        Assert.Equal("$175.00", screen.lblOwed2Creditors.Text)
    End Sub

    <Fact>
    Public Sub PrintsTheMonthlyCreditorStatements()
        MakeData()
        Exec("DraraFenData.mdb", "UPDATE PreferencesOther SET JCStatementOfAccount = '" & Account & "';" &
                                 "UPDATE Judgment SET Closed = 1 WHERE AccountNumber = 'A1';")
        Dim screen = OpenScreen()

        ' Cancel in the print dialog prints nothing and gives the screen back.
        Using answers As New MessageAnswers("OK"), printer As New PrintDialogAnswer(DialogResult.Cancel)
            screen.cmdStatement.PerformClick()
        End Using
        Assert.False(File.Exists("PrintLog.txt"))
        Assert.True(screen.cmdStatement.Enabled)

        Using answers As New MessageAnswers("OK"), printer As New PrintDialogAnswer
            screen.cmdStatement.PerformClick()
            Assert.Equal("Make sure to turn on your printer and insert the proper paper based on the document that you are going to print.", answers.Messages(0))
        End Using

        ' One statement for each creditor owed on an account as its first creditor (C1 on A1, C2 on A2), and the
        ' fee sheet (the report named ...2.rpt) for C1 as A2's second creditor.
        Dim log = File.ReadAllLines("PrintLog.txt")
        Assert.Equal(2, log.Count(Function(l) l.StartsWith(Monthly & vbTab)))
        Assert.Equal(1, log.Count(Function(l) l.StartsWith(Monthly.Replace("1.rpt", "2.rpt") & vbTab)))
        ' Statements of account for the open A2, each with its second creditor's sheet (...2.rpt); none for the closed
        ' A1, which has no second creditor.
        Dim intSheets = log.Count(Function(l) l.StartsWith(Account.Replace("1.rpt", "2.rpt") & vbTab))
        Assert.NotEqual(0, intSheets)
        Assert.Equal(intSheets, log.Count(Function(l) l.StartsWith(Account & vbTab)))
        ' The work tables the reports read are emptied after the run.
        For Each strTable In {"Judgment", "Payment1", "Payment2", "Creditors"}
            Assert.Equal(0, Query("W.mdb", "SELECT * FROM " & strTable).Rows.Count)
        Next
        Assert.True(screen.cmdStatement.Enabled)
    End Sub

    <Fact>
    Public Sub PrintsTheSummaryStatementsOfTheCreditorsDueOne()
        MakeData()
        ' A creditor not active is not due a statement.
        Exec("DraraFenData.mdb", "INSERT INTO Creditors (IdNumber, C_CreditorsIDName, Active_Creditor, MonthlyUpdates) VALUES ('C3', 'Old Bank', 0, 1);" &
                                 "INSERT INTO Judgment (AccountNumber, CaseNumber, CreditorID, Judgment) VALUES ('A4', 'K-4', 'C3', 1);")
        Dim screen = OpenScreen()

        Using answers As New MessageAnswers("OK"), printer As New PrintDialogAnswer
            screen.cmdSummary.PerformClick()
        End Using

        ' C1 and C2 as first creditors, C1 again as A2's second creditor (the ...2.rpt statement); not C3.
        Dim log = File.ReadAllLines("PrintLog.txt")
        Assert.Equal(2, log.Count(Function(l) l.StartsWith(Status & vbTab)))
        Assert.Equal(1, log.Count(Function(l) l.StartsWith(Status.Replace("1.rpt", "2.rpt") & vbTab)))
        Assert.Equal(0, Query("W.mdb", "SELECT * FROM Creditors").Rows.Count)

        ' With the Collection box shown and checked, only collection cases count, in both scans: A1 is one, C1 its first
        ' creditor and C2 its second, so C1 gets the first report and C2 the second; A2's judgment gives neither.
        Exec("DraraFenData.mdb", "UPDATE Judgment SET Judgment = 0, Collection = 1, CreditorID2 = 'C2' WHERE AccountNumber = 'A1';" &
                                 "UPDATE Judgment SET CreditorID2 = '' WHERE AccountNumber = 'A2';")
        File.Delete("PrintLog.txt")
        screen.chkCollection.Visible = True
        screen.chkCollection.Checked = True
        Using answers As New MessageAnswers("OK"), printer As New PrintDialogAnswer
            screen.cmdSummary.PerformClick()
        End Using
        Assert.Equal({"C:\RecoveryPro\Letters\rptCreditorStatusH1.rpt" & vbTab & "1" & vbTab,
                      "C:\RecoveryPro\Letters\rptCreditorStatusH2.rpt" & vbTab & "1" & vbTab}, File.ReadAllLines("PrintLog.txt"))
    End Sub

    <Fact>
    Public Sub SummaryWithoutStatementsSaysSoAndPrintsNothing()
        MakeData()
        Exec("DraraFenData.mdb", "UPDATE Creditors SET MonthlyUpdates = 0;")
        Dim screen = OpenScreen()

        Using answers As New MessageAnswers("OK"), printer As New PrintDialogAnswer
            screen.cmdSummary.PerformClick()
            Assert.Equal({"There are no statements to print!"}, answers.Messages)
        End Using
        Assert.False(File.Exists("PrintLog.txt"))
    End Sub

    <Fact>
    Public Sub EmailsSummaryStatementsAsPdfAndPrintsThoseWithoutAnAddress()
        MakeData()
        Dim port As Integer = FreePort()
        Exec("Users.mdb", "UPDATE ProgramSettings SET OutEmail = 'statements@galte.test', OutMail = '127.0.0.1'," &
                          " EmailPassword = 'secret', ReplyTo = 'statements@galte.test', SMPTPort = '" & port & "';")
        Dim strMailDir = Path.Combine(Environment.CurrentDirectory, "mailbox")
        Dim server = Process.Start(New ProcessStartInfo("/usr/bin/python3",
            "-m aiosmtpd -n -l 127.0.0.1:" & port & " -c aiosmtpd.handlers.Mailbox " & strMailDir) With {.UseShellExecute = False})
        Try
            WaitForPort(port)
            Dim screen = OpenScreen()
            Assert.True(screen.cmdSummaryEmail.Enabled)

            Using answers As New MessageAnswers("OK"), printer As New PrintDialogAnswer
                screen.cmdSummaryEmail.PerformClick()
                Assert.True(screen.Panel1.Visible)
                Assert.Equal("Statement From Galte Recovery", screen.txtSubject.Text)
                screen.cmdContinue.PerformClick()
                Assert.True(answers.Messages.Count = 2, String.Join(" | ", answers.Messages)) ' the e-mail notice and "Ready to Print?"
                Assert.StartsWith("Since you choose to send email", answers.Messages(0))
            End Using

            ' C1 has an address: both its statements (as first and as second creditor) were sent, each with the PDF
            ' the report stand-in exported attached.
            Dim mails = Directory.GetFiles(Path.Combine(strMailDir, "new")).Select(Function(f) File.ReadAllText(f)).ToList()
            Assert.Equal(2, mails.Count)
            For Each strMail In mails
                Assert.Contains("To: acme@example.test", strMail)
                Assert.Contains("Subject: Statement From Galte Recovery", strMail)
                Assert.Contains("content-type: application/pdf", strMail)
                Assert.Contains("C1.pdf""", strMail)
            Next
            Dim strBodies = String.Join("", mails).Replace(vbLf, "")
            For Each strReport In {Status, Status.Replace("1.rpt", "2.rpt")}
                Assert.Contains(Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("Report: " & strReport & vbCrLf & "Format: PortableDocFormat" & vbCrLf)), strBodies)
            Next
            ' C2 has none: its statement was printed instead.
            Assert.Equal({Status & vbTab & "1" & vbTab}, File.ReadAllLines("PrintLog.txt"))
        Finally
            server.Kill()
            server.WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub PrintsGarnisheeAndDebtorStatementsForPaymentsInTheRange()
        MakeData()
        Exec("DraraFenData.mdb",
            "UPDATE PreferencesOther SET GarnisheeMonthly = 'C:\RecoveryPro\Letters\rptGarnishee.rpt', JDMonthly = 'C:\RecoveryPro\Letters\rptDebtor.rpt';" &
            "INSERT INTO Debtors (IdNumber, D_LAST_NAME, D_MAILNAME) VALUES ('D1', 'Doe', 'Jane Doe');" &
            "INSERT INTO Debtors (IdNumber, D_LAST_NAME, D_MAILNAME) VALUES ('D2', 'Roe', 'Rick Roe');" &
            "INSERT INTO DebtorIndex (IdNumber, AccountNumber) VALUES ('D1', 'A1');" &
            "INSERT INTO DebtorIndex (IdNumber, AccountNumber) VALUES ('D2', 'A2');" &
            "INSERT INTO Garnishees (IdNumber, FullName, Address1) VALUES ('G1', 'Big Employer Inc', '1 Main St');" &
            "UPDATE Judgment SET Amount = 500, CourtCost = 0, OJCFees = 0;" &
            "UPDATE Payment1 SET AppInterest2 = 0, AppInterest3 = 0, AppInterest4 = 0, AppInterest5 = 0, CurrentBalance = 0" &
            ", CurrentCourtCosts = 0, CurrentInterest = 0, CurrentOJCFees = 0, CurrentPrincipal = 0, CurrentRecoveryFees = 0, PerDiem = 0, LastCourtCosts2 = 0, LastCourtCosts3 = 0, LastCourtCosts4 = 0, LastCourtCosts5 = 0, LastCreditorFees2 = 0, LastCreditorFees3 = 0, LastCreditorFees4 = 0, LastCreditorFees5 = 0, LastPayment2 = 0, LastPayment3 = 0, LastPayment4 = 0, LastPayment5 = 0, LastRebate2 = 0, LastRebate3 = 0, LastRebate4 = 0, LastRebate5 = 0, LastRecoveryFees2 = 0, LastRecoveryFees3 = 0, LastRecoveryFees4 = 0, LastRecoveryFees5 = 0;" &
            "INSERT INTO Payment2 (IdNumber, AccountNumber, PaymentDate, Payment, Rebate, AppInterest, Recovery_Fees, OJC_Fees, Court_Costs) VALUES ('G1', 'A1', '2026-11-15 00:00:00', 20, 0, 0, 0, 0, 0);" &
            "INSERT INTO Payment2 (IdNumber, AccountNumber, PaymentDate, Payment, Rebate, AppInterest, Recovery_Fees, OJC_Fees, Court_Costs) VALUES ('D2', 'A2', '2026-01-15 00:00:00', 20, 0, 0, 0, 0, 0);")
        Dim screen = OpenScreen()
        screen.txtStatementStart.Text = "11/1/2026"
        screen.txtStatementEnd.Text = "11/30/2026"

        Using answers As New MessageAnswers("OK"), printer As New PrintDialogAnswer
            screen.cmdGarnisheeStatements.PerformClick()
            ' The garnishee G1 paid on A1 in November: its statement.
            Assert.Equal({"C:\RecoveryPro\Letters\rptGarnishee.rpt" & vbTab & "1" & vbTab}, File.ReadAllLines("PrintLog.txt"))
            File.Delete("PrintLog.txt")
            screen.cmdDebtorStatements.PerformClick()
        End Using

        ' The debtor of the account paid on in the range (D1 on A1); not D2, whose payment was in January.
        Assert.Equal({"C:\RecoveryPro\Letters\rptDebtor.rpt" & vbTab & "1" & vbTab}, File.ReadAllLines("PrintLog.txt"))
        Assert.Equal(0, Query("W.mdb", "SELECT * FROM GarPrint").Rows.Count)
        Assert.True(screen.cmdExit.Enabled)
    End Sub

    <Fact>
    Public Sub StatementsByDateNeedAValidRange()
        MakeData()
        Dim screen = OpenScreen()

        Using answers As New MessageAnswers("OK")
            screen.cmdDebtorStatements.PerformClick()
            screen.txtStatementStart.Text = "11/1/2026"
            screen.txtStatementEnd.Text = "someday"
            screen.cmdGarnisheeStatements.PerformClick()
            screen.txtStatementEnd.Text = "11/30/2026"
            screen.cmdGarnisheeStatements.PerformClick()
            Assert.Equal({"You need a start and end date for these statements!",
                          "You need a valid start and end date for these statements!",
                          "You do not have a Garnishee Monthly Report set up - Go to Preferences"}, answers.Messages)
        End Using
        Assert.False(File.Exists("PrintLog.txt"))
    End Sub

    Private Shared Function FreePort() As Integer
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    Private Shared Sub WaitForPort(port As Integer)
        For intTry = 1 To 100
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                    Return
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>Copies one creditor and its accounts from the company database into the working database.</summary>
    Private Shared Sub CopyCreditor(screen As frmRPOwedCreditors, strID As String)
        screen.GetType().GetField("m_strCreditorID", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(screen, strID)
        CallPrivate(screen, "Populate4Query4")
    End Sub

    <Fact>
    Public Sub CopiesJudgmentsWithBlankAmountsToTheWorkingDatabase()
        MakeData()
        ' A1's amount, court cost and fees are NULL; A2 has an amount and a blank court cost.
        Exec("DraraFenData.mdb", "UPDATE Judgment SET Amount = 500, CourtCost = '' WHERE AccountNumber = 'A2';")
        Dim screen = OpenScreen()

        CopyCreditor(screen, "C1")

        ' Both of C1's judgments and their summaries are copied, each missing amount as zero.
        Dim judgments = Query("W.mdb", "SELECT AccountNumber, Amount, CourtCost, OJCFees FROM Judgment ORDER BY AccountNumber")
        Assert.Equal({"A1 0 0 0", "A2 500 0 0"}, judgments.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & CDec(r(1)) & " " & CDec(r(2)) & " " & CDec(r(3))))
        Assert.Equal(2, Query("W.mdb", "SELECT AccountNumber FROM Payment1").Rows.Count)
    End Sub

    <Fact>
    Public Sub CopiesThePaymentHistoryOfEachCopiedJudgmentOnce()
        MakeData()
        ' A4 is shared as A2 is (C2 first, C1 second); each account has one payment.
        Exec("DraraFenData.mdb", "UPDATE Judgment SET Amount = 0, CourtCost = 0, OJCFees = 0;" &
            "INSERT INTO Judgment (AccountNumber, CaseNumber, CreditorID, CreditorID2, Amount, CourtCost, OJCFees) VALUES ('A4', 'K-4', 'C2', 'C1', 0, 0, 0);" &
            "INSERT INTO Payment2 (AccountNumber, Payment) VALUES ('A1', 10), ('A2', 20), ('A3', 30), ('A4', 40);")
        Dim screen = OpenScreen()

        ' C2 copies A2, A3 and A4; C1 then copies A1 and finds A2 and A4 already copied.
        CopyCreditor(screen, "C2")
        CopyCreditor(screen, "C1")

        Dim payments = Query("W.mdb", "SELECT AccountNumber, Payment FROM Payment2 ORDER BY AccountNumber")
        Assert.Equal({"A1 10", "A2 20", "A3 30", "A4 40"}, payments.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & " " & CDec(r(1))))
    End Sub

End Class
