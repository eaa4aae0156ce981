Imports Mono.Data.Sqlite

''' <summary>
''' The account screen's letters, manual forms, attached documents, garnishments, debtor exam and the
''' delete button, on frmRPAccount opened as the menu opens it.
''' </summary>
Public Class AccountLetterTests
    Implements IDisposable

    ''' <summary>
    ''' A main database holding account A100 (judgment, payments, debtors D1 and D2, garnishee G9), plus
    ''' strMoreSQL; then the screen opened on A100 by user TESTER in database 1.
    ''' </summary>
    Private Function OpenAccount(ParamArray strMoreSQL() As String) As frmRPAccount
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        Exec("DraraFenData.mdb", AccountRows("CO1"))
        Exec("DraraFenData.mdb", strMoreSQL)
        p_shoDataBase = 1
        p_strOnlineID(1) = "CO1"
        Return ShowAccount()
    End Function

    Private Function AccountRows(strOnlineID As String) As String()
        Return {"INSERT INTO Judgment (AccountNumber, Amount, APR, InterestDate, CourtCost, OJCFees, AccountType, Judgment, DebtPool, OnlineID) VALUES ('A100', 500, '0', '" & Today.ToString("yyyy-MM-dd") & "', 0, 0, '1', 1, 'Main', '" & strOnlineID & "')",
                "INSERT INTO Payment1 (AccountNumber, OnlineID) VALUES ('A100', '" & strOnlineID & "')",
                "INSERT INTO Debtors (IdNumber, D_LAST_NAME, D_FIRST_NAME, D_ADDRESS, D_CITY, D_State, D_Zip, D_SSN, Active_Debtor, OnlineID) VALUES ('D1', 'Smith', 'Ann', '1 Elm St', 'Dover', 'DE', '19901', '123-45-6789', 1, '" & strOnlineID & "')",
                "INSERT INTO Debtors (IdNumber, D_LAST_NAME, D_FIRST_NAME, Active_Debtor, OnlineID) VALUES ('D2', 'Smith', 'Bob', 1, '" & strOnlineID & "')",
                "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('A100', 'D1', '" & strOnlineID & "')",
                "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('A100', 'D2', '" & strOnlineID & "')",
                "INSERT INTO DefinedFields (AccountNumber, OnlineID) VALUES ('A100', '" & strOnlineID & "')",
                "INSERT INTO Garnishees (IdNumber, ListName, FullName, Contact, Address1, Address2, Phone1, OnlineID) VALUES ('G9', 'Acme', 'Acme Payroll Inc', 'Pat', '9 Mill Rd', 'Dover, DE 19901', '555-0199', '" & strOnlineID & "')"}
    End Function

    Private Function ShowAccount() As frmRPAccount
        p_strCompanyID = "CO1"
        p_strUserID(p_shoDataBase) = "TESTER"
        p_strAccountNumber = "A100"
        p_strTodaysDate(1) = CStr(Today)
        p_strTodaysDate(2) = CStr(Today.AddDays(1))
        p_shoTimer = 1
        p_shoUseBK = 0
        Dim form As New frmRPAccount
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Sub Exec(strFile As String, ParamArray strSQL() As String)
        Using con As New SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            For Each strStatement In strSQL
                Using cmd = con.CreateCommand()
                    cmd.CommandText = strStatement
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Function Value(strSQL As String) As String
        Dim table = Query("DraraFenData.mdb", strSQL)
        If table.Rows.Count = 0 Then Return Nothing
        Return table.Rows(0)(0).ToString
    End Function

    Private Function Box(form As frmRPAccount, strName As String) As Control
        Return CType(form.GetType().GetProperty(strName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(form, Nothing), Control)
    End Function

    Private Function Check(form As frmRPAccount, strName As String) As CheckBox
        Return CType(Box(form, strName), CheckBox)
    End Function

    ''' <summary>Clicks a button as the user would: the tab pages holding it are brought to the front first.</summary>
    Private Sub Click(form As frmRPAccount, strName As String)
        Dim btn = CType(Box(form, strName), Button)
        Dim ctl As Control = btn
        While ctl.Parent IsNot Nothing
            If TypeOf ctl.Parent Is TabPage Then CType(ctl.Parent.Parent, TabControl).SelectedTab = CType(ctl.Parent, TabPage)
            ctl = ctl.Parent
        End While
        btn.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Leaves a box as the user's Tab would: its Leave event runs.</summary>
    Private Sub Leave(form As frmRPAccount, strName As String)
        Dim ctl = Box(form, strName)
        ctl.GetType().GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
    End Sub

    Private Sub DoubleClick(list As ListBox, intIndex As Integer)
        list.SelectedIndex = intIndex
        list.GetType().GetMethod("OnMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(list, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
        Application.DoEvents()
    End Sub

    Private Sub Save(form As frmRPAccount)
        Using answers As New MessageAnswers("OK")
            Click(form, "cmdSave")
        End Using
    End Sub

    ''' <summary>
    ''' Closes the modal dialogs the program opens (print dialog, garnishee screen) as the user would; message
    ''' boxes are left to MessageAnswers.
    ''' </summary>
    Private Class DialogCloser
        Implements IDisposable
        Public ReadOnly Closed As New List(Of String)
        Private WithEvents m_Timer As New Timer With {.Interval = 50}
        Public Sub New()
            m_Timer.Start()
        End Sub
        Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
            For Each dlg In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal AndAlso f.GetType().Name <> "MessageBoxForm").ToList()
                ' The garnishee screen is closed once its Shown work has started its timers, as a user could:
                ' closed sooner, that work would start them on a closed screen, to tick on in later tests.
                If TypeOf dlg Is frmRPGarnishees AndAlso Not DirectCast(dlg, frmRPGarnishees).TimerUser.Enabled Then Continue For
                Closed.Add(dlg.GetType().Name)
                dlg.DialogResult = DialogResult.OK
                If TypeOf dlg Is frmRPGarnishees Then dlg.Close()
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

    ' J31, J33: debtor 1's schedule laid out every 14 days from the start date, with a payroll copy, and
    ' debtor 2's monthly; both saved, read back on opening, and the letter queue rebuilt, also with a
    ' settlement typed with a quote.
    <Fact>
    Public Sub DebtorLetterSchedulesAreSavedAndReadBack()
        Dim form = OpenAccount()
        Dim datStart = Today.AddDays(7)
        Check(form, "chkLetter021").Checked = True
        Check(form, "chkLetter121").Checked = True
        Check(form, "chkPayroll121").Checked = True
        Box(form, "txtPaymentStartDate1").Text = CStr(datStart)
        CType(Box(form, "rdoDays1"), RadioButton).Checked = True
        Box(form, "txtNumberofDays1").Text = "14"
        Click(form, "cmdResetDates1")
        Assert.Equal(CStr(datStart), Box(form, "txtDueDate021").Text)
        Assert.Equal(CStr(datStart.AddDays(14)), Box(form, "txtDueDate121").Text)
        Assert.True(Check(form, "chkActivePayment1").Checked)
        CType(Box(form, "rdoSettleDollar1"), RadioButton).Checked = True
        Box(form, "txtLetterSettle1").Text = "300 (client's OK)"

        Check(form, "chkLetter122").Checked = True
        Box(form, "txtPaymentStartDate2").Text = CStr(datStart)
        CType(Box(form, "rdoMonthly2"), RadioButton).Checked = True
        Click(form, "cmdResetDates2")
        Assert.Equal(CStr(datStart), Box(form, "txtDueDate122").Text)
        Box(form, "txtLetterSettle2").Text = "250 (client's offer)"
        Save(form)

        Dim row1 = Query("DraraFenData.mdb", "SELECT * FROM DebtorLetters WHERE AccountNumber = 'A100' AND IdNumber = 'D1'").Rows(0)
        Assert.True(CBool(row1("Letter12")), "Letter12")
        Assert.True(CBool(row1("Payroll12")), "Payroll12")
        Assert.Equal(datStart.AddDays(14), CDate(row1("DueDateLetter12")))
        Assert.Equal(datStart.AddDays(14), CDate(row1("PayrollDue12")))
        Assert.Equal("14", row1("NumberofDays").ToString)
        Assert.True(CBool(row1("LetterDays")), "LetterDays")
        Dim row2 = Query("DraraFenData.mdb", "SELECT * FROM DebtorLetters WHERE AccountNumber = 'A100' AND IdNumber = 'D2'").Rows(0)
        Assert.True(CBool(row2("LetterMonthly")), "LetterMonthly")
        Assert.Equal(datStart, CDate(row2("DueDateLetter12")))
        Assert.Equal("250 (client's offer)", row2("LetterSettle").ToString)
        Assert.Equal("250 (client's offer)", Value("SELECT LetterSettle FROM LetterTable WHERE AccountNumber = 'A100' AND IdNumber = 'D2' AND LetterNumber = '12'"))
        ' The queue: letters 2 and 12 of debtor 1 and the payroll copy of letter 12 (number 24).
        Assert.Equal("3", Value("SELECT COUNT(*) FROM LetterTable WHERE AccountNumber = 'A100' AND IdNumber = 'D1' AND LetterNumber IN ('2', '12', '24')"))
        form.Dispose()

        form = ShowAccount()
        Assert.True(Check(form, "chkPayroll121").Checked)
        Assert.Equal(CStr(datStart.AddDays(14)), Box(form, "txtDueDate121").Text)
        Assert.Equal("14", Box(form, "txtNumberofDays1").Text)
        Assert.Equal(CStr(datStart), Box(form, "txtDueDate122").Text)
    End Sub

    ' The rule of the schedule: one period per ticked letter from the start date (a month, or the days), each
    ' printed its days prior before it is due; without a start date nothing moves and the user is told.
    <Fact>
    Public Sub ResetDatesLayOutTheTickedLettersFromTheStartDate()
        ' Letter 3 of a judgment prints 10 days before it is due (the judgment preferences).
        Dim form = OpenAccount("UPDATE PreferencesJudgments SET Letter3J_Days = '10'")
        Check(form, "chkLetter032").Checked = True
        Check(form, "chkLetter052").Checked = True
        Check(form, "chkLetter122").Checked = True
        Box(form, "txtPaymentStartDate2").Text = "1/31/2030"
        CType(Box(form, "rdoMonthly2"), RadioButton).Checked = True
        Click(form, "cmdResetDates2")
        Assert.Equal(CStr(#1/31/2030#), Box(form, "txtDueDate032").Text)
        Assert.Equal(CStr(#1/21/2030#), Box(form, "txtToPrintDate032").Text)
        Assert.Equal(CStr(#2/28/2030#), Box(form, "txtDueDate052").Text)
        Assert.Equal(CStr(#3/31/2030#), Box(form, "txtDueDate122").Text)
        Assert.Equal("", Box(form, "txtDueDate042").Text)

        Box(form, "txtPaymentStartDate2").Text = ""
        Using answers As New MessageAnswers("OK")
            Click(form, "cmdResetDates2")
            Assert.Equal({"You need a payment start date to reset the dates!"}, answers.Messages)
        End Using
        Assert.Equal(CStr(#3/31/2030#), Box(form, "txtDueDate122").Text)
    End Sub

    ' J32 and the account's user-defined fields: a solicitation account's ticked letters and a user-defined field
    ' are saved.
    <Fact>
    Public Sub SolicitationLettersAndUserDefinedFieldsAreSaved()
        Dim form = OpenAccount("UPDATE Judgment SET Judgment = 0, Solicitation = 1")
        Check(form, "chkLetter03").Checked = True
        Box(form, "txtToPrintDate03").Text = CStr(Today.AddDays(3))
        Box(form, "txtUserDefined7").Text = "green"
        Save(form)
        Dim row = Query("DraraFenData.mdb", "SELECT Letter3, ToPrintDateLetter3 FROM DebtorLetters WHERE AccountNumber = 'A100' AND IdNumber = 'solicitation1'").Rows(0)
        Assert.True(CBool(row("Letter3")))
        Assert.Equal(Today.AddDays(3), CDate(row("ToPrintDateLetter3")))
        Assert.Equal("green", Value("SELECT UserDefinedDF7 FROM DefinedFields WHERE AccountNumber = 'A100'"))
    End Sub

    ' J34: a manual form picked in the list is printed through the report engine, in the copies asked for.
    <Fact>
    Public Sub PickedManualFormIsPrinted()
        Dim form = OpenAccount("INSERT INTO NonScheduledLetters (LetterName, LetterPath, Account) VALUES ('Demand', 'C:\Forms\Demand.rpt', 1)")
        Dim letters = CType(Box(form, "lstLetters"), ListBox)
        letters.SelectedIndex = 0
        Assert.Equal("C:\Forms\Demand.rpt", Box(form, "lblPathName").Text)
        Box(form, "txtCopies").Text = "2"
        Using answers As New MessageAnswers("OK"), closer As New DialogCloser
            Click(form, "cmdPrint")
            Assert.StartsWith("Make sure to turn on your printer", answers.Messages.Single())
        End Using
        Assert.StartsWith("C:\Forms\Demand.rpt" & vbTab & "2", PrintLog())
    End Sub

    ' J34's special cases: the payroll deduction form wants a debtor chosen first (the program's own message,
    ' nothing printed); the debtor status form prints the receipt report for the chosen debtor.
    <Fact>
    Public Sub PayrollDeductionWantsADebtorAndDebtorStatusPrints()
        Dim form = OpenAccount("INSERT INTO NonScheduledLetters (LetterName, LetterPath, Account) VALUES ('Payroll', 'C:\Forms\MrptPayrollDeduction.rpt', 1)",
                               "INSERT INTO NonScheduledLetters (LetterName, LetterPath, Account) VALUES ('Status', 'C:\Forms\MrptDebtorStatus.rpt', 1)")
        Dim letters = CType(Box(form, "lstLetters"), ListBox)
        letters.SelectedIndex = letters.FindString("Payroll")
        CType(Box(form, "rdoDebtor1"), RadioButton).Checked = False
        CType(Box(form, "rdoDebtor2"), RadioButton).Checked = False
        Using answers As New MessageAnswers("OK")
            Click(form, "cmdPrint")
            Assert.Equal({"You need to populate a debtor tab and then select your debtor prior to printing (bottom left of the Print Manual Forms tab)."}, answers.Messages)
        End Using
        Assert.Equal("", PrintLog())

        letters.SelectedIndex = letters.FindString("Status")
        CType(Box(form, "rdoDebtor1"), RadioButton).Checked = True
        Using answers As New MessageAnswers("OK"), closer As New DialogCloser
            Click(form, "cmdPrint")
        End Using
        Assert.Contains("C:\Forms\MrptDebtorStatus.rpt", PrintLog())
    End Sub

    ' J35: the picked letter file is opened after the account is saved (here a small program that leaves a file
    ' when it runs).
    <Fact>
    Public Sub PickedLetterFileIsOpenedAfterSaving()
        Dim form = OpenAccount("INSERT INTO NonScheduledLetters (LetterName, LetterPath, Account) VALUES ('Reply', 'reply.run', 1)")
        File.WriteAllText("reply.run", "#!/bin/sh" & vbLf & "echo opened > reply.txt" & vbLf)
        Process.Start("chmod", "+x reply.run").WaitForExit()
        CType(Box(form, "lstLetters"), ListBox).SelectedIndex = 0
        Box(form, "txtUserDefined2").Text = "saved first"
        Using answers As New MessageAnswers("OK")
            Click(form, "cmdOpenLetter3")
            Assert.Empty(answers.Messages)
        End Using
        Assert.Equal("saved first", Value("SELECT UserDefinedDF2 FROM DefinedFields WHERE AccountNumber = 'A100'"))
        Dim datWait = Now.AddSeconds(10)
        Do Until File.Exists("reply.txt") Or Now > datWait
            Threading.Thread.Sleep(100)
        Loop
        Assert.Equal("opened", File.ReadAllText("reply.txt").Trim())
    End Sub

    ''' <summary>Attaches strFile under strName through New, the path the browse button sets, the name and Save.</summary>
    Private Function Attach(form As frmRPAccount, strFile As String, strName As String) As List(Of String)
        Click(form, "cmdNew1")
        Box(form, "lblLetterPath1").Text = strFile
        Box(form, "txtLetterName1").Text = strName
        Assert.True(Box(form, "cmdLetterSave1").Enabled)
        Using answers As New MessageAnswers("OK")
            Click(form, "cmdLetterSave1")
            Return answers.Messages
        End Using
    End Function

    ' J40, J41 (local database): the document is copied into the store under its stored name (OnlineID, "L", the
    ' next DocCounter, the extension), listed, and opened again from the list (here a small program that leaves a
    ' file when it runs); without a file the program says so.
    <Fact>
    Public Sub LocalDocumentIsAttachedListedAndOpened()
        Dim form = OpenAccount("UPDATE PreferencesOther SET DocCounter = '41'")
        Dim strScript = "#!/bin/sh" & vbLf & "echo opened > opened.txt" & vbLf
        File.WriteAllText("notice.run", strScript)
        Process.Start("chmod", "+x notice.run").WaitForExit()

        Assert.Equal({"You need a letter name and a letter path!"}, Attach(form, "", "No file"))
        Assert.Equal(0, Query("DraraFenData.mdb", "SELECT * FROM AttachedDocuments").Rows.Count)

        Attach(form, Path.GetFullPath("notice.run"), "Notice")
        Dim row = Query("DraraFenData.mdb", "SELECT DocName, OnlineDocName, AccountNumber FROM AttachedDocuments").Rows(0)
        Assert.Equal("Notice", row("DocName"))
        Assert.Equal("A100", row("AccountNumber"))
        Dim strStored = row("OnlineDocName").ToString
        Assert.Equal("CO1L42.run", strStored)
        Assert.Equal(strScript, File.ReadAllText(p_strDocsPath & strStored))

        Dim docs = CType(Box(form, "lstDocList1"), ListBox)
        Assert.Equal(1, docs.Items.Count)
        DoubleClick(docs, 0)
        Assert.Equal("Notice", Box(form, "txtLetterName1").Text)
        Click(form, "cmdOpenLetter1")
        Dim datWait = Now.AddSeconds(10)
        Do Until File.Exists("opened.txt") Or Now > datWait
            Threading.Thread.Sleep(100)
        Loop
        Assert.Equal("opened", File.ReadAllText("opened.txt").Trim())
    End Sub

    ' J40 (online database): the document is uploaded by FTP to the server of the preferences, under OnlineID,
    ' "O" and the next DocCounter, and its row names that server. The server is Debian's pyftpdlib on this machine.
    <Fact>
    Public Sub OnlineDocumentIsUploadedByFtp()
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        For Each strSchema In {"Main", "Users"}
            Exec("Online2.mdb", File.ReadAllText(Path.Combine(TestData.Repo, "src", "Data", strSchema & ".sql")))
        Next
        Exec("Online2.mdb", AccountRows("ON2"))
        Exec("Online2.mdb", "INSERT INTO PreferencesOther (ExpiringAgreement, ExpiringSOL, JCCollectionFee, JCJudgmentFee, VerifyDays, FTPServer, FTPUsername, FTPPassword, DocCounter, OnlineID) VALUES ('0', '0', '0', '0', '0', 'ftp://127.0.0.1:2121/', 'uploaduser', 'secret', '6', 'ON2')")
        Dim strServerDir = Path.GetFullPath("ftp-root")
        Directory.CreateDirectory(strServerDir)
        File.WriteAllText("judgment.txt", "Judgment copy")
        Using server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p 2121 -w -u uploaduser -P secret -d """ & strServerDir & """") With {.UseShellExecute = False, .RedirectStandardError = True})
            Try
                Dim datWait = Now.AddSeconds(10)
                Do Until Now > datWait
                    Try
                        Using client As New Net.Sockets.TcpClient("127.0.0.1", 2121)
                        End Using
                        Exit Do
                    Catch ex As Net.Sockets.SocketException
                        Threading.Thread.Sleep(100)
                    End Try
                Loop
                p_shoDataBase = 2
                p_strOnlineID(2) = "ON2"
                p_strOnlinePathDB2 = p_strConnectionString & "C:\DraraFen\Online2.mdb" & p_strMainPassPost
                Dim form = ShowAccount()
                Assert.Empty(Attach(form, Path.GetFullPath("judgment.txt"), "Judgment"))
            Finally
                server.Kill()
                server.WaitForExit()
            End Try
        End Using
        Assert.Equal("Judgment copy", File.ReadAllText(Path.Combine(strServerDir, "ON2O7.txt")))
        Dim row = Query("Online2.mdb", "SELECT DocName, FTPServer, AccountNumber FROM AttachedDocuments WHERE OnlineDocName = 'ON2O7.txt' AND OnlineID = 'ON2'").Rows(0)
        Assert.Equal("Judgment", row("DocName"))
        Assert.Equal("ftp://127.0.0.1:2121/", row("FTPServer"))
        Assert.Equal("A100", row("AccountNumber"))
    End Sub

    ' J43, J44: a double-clicked garnishment opens; a new one is added from a picked garnishee and debtor, with its
    ' end date from the days; the garnishee screen opens from the account; a garnishment is deleted on Yes only.
    <Fact>
    Public Sub GarnishmentsAreOpenedAddedAndDeleted()
        Dim form = OpenAccount("INSERT INTO Garnishments (AccountNumber, IdNumber, GarnisheeName, StartDate, OnlineID) VALUES ('A100', 'G1', 'First Job', '2030-01-01', 'CO1')",
                               "INSERT INTO Garnishments (AccountNumber, IdNumber, GarnisheeName, StartDate, OnlineID) VALUES ('A100', 'G2', 'Second Job', '2030-02-01', 'CO1')")
        Dim list = CType(Box(form, "lstGarnishmentList"), ListBox)
        Assert.Equal(2, list.Items.Count)
        DoubleClick(list, 1)
        Assert.Equal("G2", Box(form, "txtGarnishmentID").Text)
        Assert.Equal("Second Job", Box(form, "txtGarnisheeName").Text)

        Click(form, "cmdAddGarnishment")
        Assert.Equal("", Box(form, "txtGarnishmentID").Text)
        Dim garnishees = CType(Box(form, "cboGarnishees"), ComboBox)
        garnishees.SelectedIndex = garnishees.FindString("Acme")
        Assert.Equal("Acme Payroll Inc", Box(form, "txtGarnisheeName").Text)
        Assert.Equal("9 Mill Rd", Box(form, "txtGarnisheeAddress1").Text)
        Dim debtors = CType(Box(form, "cboDebtorName1"), ComboBox)
        debtors.SelectedIndex = debtors.FindStringExact("Ann Smith")
        Assert.Equal("1 Elm St, Dover, DE 19901", Box(form, "txtDebtorAddress1").Text)
        Box(form, "txtStartDate").Text = "3/1/2030"
        Box(form, "txtGarnishDays").Text = "30"
        Leave(form, "txtGarnishDays")
        Assert.Equal(CStr(#3/31/2030#), Box(form, "txtEndDate").Text)
        Save(form)
        Dim added = Query("DraraFenData.mdb", "SELECT IdNumber, GarnisheeIdNumber, DebtorSSN1, EndDate FROM Garnishments WHERE GarnisheeName = 'Acme Payroll Inc'").Rows(0)
        Assert.Equal("G9", added("GarnisheeIdNumber"))
        Assert.Equal("123-45-6789", added("DebtorSSN1"))
        Assert.Equal(#3/31/2030#, CDate(added("EndDate")))
        Assert.Equal(3, list.Items.Count)

        Using closer As New DialogCloser
            Click(form, "cmdNewGarnishees")
            Assert.Contains("frmRPGarnishees", closer.Closed)
        End Using
        Assert.Equal(1S, p_shoGarnisheesFrom1)

        DoubleClick(list, list.Items.Cast(Of String)().ToList().FindIndex(Function(s) s.EndsWith("#G1")))
        Using answers As New MessageAnswers("No")
            Click(form, "cmdDeleteGarn")
        End Using
        Assert.Equal("1", Value("SELECT COUNT(*) FROM Garnishments WHERE IdNumber = 'G1'"))
        Using answers As New MessageAnswers("Yes")
            Click(form, "cmdDeleteGarn")
            Assert.StartsWith("Are you sure you want to delete the garnishment First Job", answers.Messages.Single())
        End Using
        Assert.Equal("0", Value("SELECT COUNT(*) FROM Garnishments WHERE IdNumber = 'G1'"))
        Assert.Equal(2, list.Items.Count)
    End Sub

    ' J45: the debtor exam typed on its page is saved with the account.
    <Fact>
    Public Sub DebtorExamIsSavedWithTheAccount()
        Dim form = OpenAccount()
        Box(form, "txtExamDate").Text = "4/15/2030"
        Box(form, "txtExamTime").Text = "10:00 AM"
        Save(form)
        Dim row = Query("DraraFenData.mdb", "SELECT ExamDate, ExamTime FROM DebtorExams WHERE AccountNumber = 'A100'").Rows(0)
        Assert.Equal(#4/15/2030#, CDate(row("ExamDate")))
        Assert.Equal("10:00 AM", row("ExamTime"))
    End Sub

    ' J6: a purged account shows Delete only to a user with the right; Yes deletes the account's rows and closes.
    <Fact>
    Public Sub PurgedAccountIsDeletedByAUserWithTheRight()
        p_shoDeleteRecord(1) = 0
        Dim form = OpenAccount("UPDATE Judgment SET Purged = 1",
                               "INSERT INTO Garnishments (AccountNumber, IdNumber, OnlineID) VALUES ('A100', 'G1', 'CO1')",
                               "INSERT INTO DebtorLetters (AccountNumber, IdNumber, OnlineID) VALUES ('A100', 'D1', 'CO1')")
        Assert.False(Box(form, "cmdDeleteAccount").Visible)
        form.Dispose()

        p_shoDeleteRecord(1) = 1
        form = ShowAccount()
        Assert.True(Box(form, "cmdDeleteAccount").Visible)
        Using answers As New MessageAnswers("Yes")
            Click(form, "cmdDeleteAccount")
            Assert.Equal({"Are you sure you want to delete account A100?"}, answers.Messages)
        End Using
        For Each strTable In {"Judgment", "Payment1", "DebtorIndex", "DebtorLetters", "Garnishments"}
            Assert.Equal("0", Value("SELECT COUNT(*) FROM " & strTable & " WHERE AccountNumber = 'A100'"))
        Next
        Assert.True(form.IsDisposed)
        p_shoDeleteRecord(1) = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        p_shoDataBase = 1
        p_strOnlinePathDB2 = Nothing
        p_shoGarnisheesFrom1 = 0
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
