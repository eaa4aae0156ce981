Imports Mono.Data.Sqlite

''' <summary>The daily to-do list, opened as the menu's cmdToDoList does: globals set, default instance shown.</summary>
Public Class ToDoListTests
    Implements IDisposable

    ''' <summary>
    ''' Gives the date intDays from today as invariant "yyyy-MM-dd HH:mm:ss" text. The time is
    ''' always 00:00:00 because Today has no time part, so Iso(10) is midnight ten days ahead. The
    ''' tests use it for AGREEMENT_EXPIRES, SOLDate, LastWorked, PrintDate and TodayDate.
    ''' </summary>
    Private Shared Function Iso(intDays As Integer) As String
        Return Today.AddDays(intDays).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Uses the same day offset as Iso but writes invariant "M/d/yyyy" text with no zero padding,
    ''' such as "3/7/…". The tests use it for columns they fill with US-style dates: LastDueDate,
    ''' review, exam and address dates.
    ''' </summary>
    Private Shared Function Us(intDays As Integer) As String
        Return Today.AddDays(intDays).ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>An account (Judgment row) of the local database, assigned to strWho, with more columns as "Col1, Col2=v1, v2".</summary>
    Private Shared Function Account(strAccount As String, strWho As String, Optional strMore As String = "") As String
        ' Splits strMore once on "=": piece 0 is added to the column list and piece 1 to the
        ' values. "ContractsOut=1" therefore adds column ContractsOut with value 1. Names and
        ' values must match in count and order. Neither side may contain "=", because only the
        ' first two pieces are read. Every row gets OnlineID 'local' and Judgment 1.
        Return "INSERT INTO Judgment (AccountNumber, OnlineID, WhoAssigned, Judgment" & If(strMore = "", "", ", " & strMore.Split("="c)(0)) &
               ") VALUES ('" & strAccount & "', 'local', '" & strWho & "', 1" & If(strMore = "", "", ", " & strMore.Split("="c)(1)) & ")"
    End Function

    ''' <summary>A debtor of an account, with a full address.</summary>
    Private Shared Function Debtor(strID As String, strAccount As String, Optional strMore As String = "") As String
        ' Returns two statements joined by "; ". The first inserts an active debtor with a fixed
        ' full address and last name "Last" plus the ID, such as "LastD7". The second links that
        ' debtor to strAccount through DebtorIndex. Run sends both as one command text.
        Return "INSERT INTO Debtors (IdNumber, OnlineID, D_LAST_NAME, D_FIRST_NAME, D_ADDRESS, D_CITY, D_State, D_Zip, Active_Debtor, Judgment" &
               If(strMore = "", "", ", " & strMore.Split("="c)(0)) & ") VALUES ('" & strID & "', 'local', 'Last" & strID & "', 'First', '1 Main St', 'Town', 'CA', '90000', 1, 1" &
               If(strMore = "", "", ", " & strMore.Split("="c)(1)) & "); " &
               "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('" & strAccount & "', '" & strID & "', 'local')"
    End Function

    Private Shared Function LatePayment(strAccount As String, intDueDays As Integer) As String
        ' Sets Letter12 to 1 and LastDueDate to intDueDays from today. The tests pass negative
        ' days for a due date already past: -10 is ten days ago. The date-filter test shows that 0
        ' (today) does not count as late.
        Return "INSERT INTO DebtorLetters (AccountNumber, OnlineID, Letter12, LastDueDate) VALUES ('" & strAccount & "', 'local', 1, '" & Us(intDueDays) & "')"
    End Function

    ''' <summary>A scheduled letter (Type J, number n) due today on the given paper.</summary>
    Private Shared Function Letter(strAccount As String, intNumber As Integer, intPrintDays As Integer) As String
        ' LetterNumber is written as quoted text. PrintDate is intPrintDays from today and
        ' TodayDate is today. In the printing test, offsets 0 and -1 are printed and 5 is left
        ' alone.
        Return "INSERT INTO LetterTable (AccountNumber, OnlineID, Type, LetterNumber, PrintDate, TodayDate, MailingName) VALUES ('" & strAccount &
               "', 'local', 'J', '" & intNumber & "', '" & Iso(intPrintDays) & "', '" & Iso(0) & "', 'Mail " & strAccount & "')"
    End Function

    ''' <summary>
    ''' Runs the statements in the given order over one connection, each on its own command, with no
    ''' transaction. If a statement throws, the test stops there and the earlier statements stay
    ''' applied.
    ''' </summary>
    Private Sub Run(strFile As String, ParamArray strSQL() As String)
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

    Private Shared Function DefaultInstance(strName As String) As Form
        ' Reads the non-public static My.MyProject.Forms property by reflection. This is the same
        ' default-instance collection the menu's code reaches. Reading the property named strName
        ' hands back that form's default instance, creating one if it is Nothing or disposed.
        ' Tests therefore act on the very instance the program itself would show.
        Dim forms = GetType(frmRPToDoList).Assembly.GetType("GalteVan.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return forms.GetType().GetProperty(strName).GetValue(forms)
    End Function

    ''' <summary>A fresh main database with the given statements run on it, then the screen opened as the menu opens it.</summary>
    Private Function OpenToDo(blnAdmin As Boolean, ParamArray strSQL() As String) As frmRPToDoList
        ' Order matters. The data files are recreated and copied first, with T1 as the main file
        ' and T2 as the backup. The fixture SQL runs next, and Show comes last, because the lists
        ' are already filled right after Show and DoEvents.
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        File.Copy(DataFile("DraraFenT2.mdb"), DataFile("DraraFenBK.mdb"))
        Run("DraraFenData.mdb", strSQL)
        ' Clears all five database slots so that only slot 1, "local", is in use. A second
        ' non-empty slot brings up the database picker instead of the lists, as
        ' WithTwoDatabasesTheUserPicksOne shows.
        For i = 1 To 5
            p_strOnlineID(i) = ""
            p_shoPrintScheduled(i) = 0
        Next
        p_strOnlineID(1) = "local"
        p_strUserID(1) = "ADMIN"
        p_shoIsAdmin(1) = If(blnAdmin, 1, 0)
        p_shoPrintScheduled(1) = 1
        p_shoUseBK = 0
        p_shoHasOnline = 0
        p_shoMaster = 0
        ' CStr stores the dates in the current culture's short date form, unlike the invariant
        ' forms of Iso and Us.
        p_strTodaysDate(1) = CStr(Today)
        p_strTodaysDate(2) = CStr(DateAdd(DateInterval.Day, 1, Today))
        p_shoAssignAcc(1) = 1
        p_strLastToDo = ""
        Dim form As frmRPToDoList = DefaultInstance("frmRPToDoList")
        form.Show()
        ' Lets the load work and any queued window messages finish before the caller reads the
        ' lists.
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The key of a list line: after the last "#" before "####" OnlineID "#####" database.</summary>
    Private Shared Function Key(strItem As String) As String
        ' Cuts from the right. First it drops everything from the last "#####", then everything
        ' from the last "####", then keeps the trimmed text after the last remaining "#". So
        ' "Smith # A1####local#####1" becomes "A1". Both markers must be present: without one,
        ' InStrRev gives 0 and Left is asked for length -1.
        strItem = Strings.Left(strItem, InStrRev(strItem, "#####") - 1)
        strItem = Strings.Left(strItem, InStrRev(strItem, "####") - 1)
        Return Trim(Strings.Mid(strItem, InStrRev(strItem, "#") + 1))
    End Function

    Private Shared Function Keys(list As ListBox) As String()
        ' Skips lines containing "#gomerisagoodboy", keys the rest and sorts them, so assertions
        ' don't depend on list order. Duplicate keys are kept.
        Return list.Items.Cast(Of String)().Where(Function(s) InStr(s, "#gomerisagoodboy") = 0).Select(Function(s) Key(s)).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub EachWorklistShowsItsAccounts()
        ' One ADMIN account fits each worklist, and B1 gives OTHER a late payment that this
        ' non-admin user must not see. A2's agreement ends in 10 days and A3's SOL in 5, both
        ' inside the 30-day settings. D8 was verified 20 days ago against VerifyDays 10. A1 also
        ' has an exam row, and A2 an inactive garnishment with DebtorExam set.
        Dim form = OpenToDo(False,
            "UPDATE PreferencesOther SET ExpiringAgreement = '30', ExpiringSOL = '30', VerifyDays = '10'",
            Account("A1", "ADMIN"), LatePayment("A1", -10),
            Account("A2", "ADMIN", "AGREEMENT_EXPIRES='" & Iso(10) & "'"),
            Account("A3", "ADMIN", "SOLDate='" & Iso(5) & "'"),
            Account("A4", "ADMIN", "ContractsOut=1"),
            Account("A5", "ADMIN", "ReviewDate1, ReviewDescription1='" & Us(-1) & "', 'Call back'"),
            Account("A6", "ADMIN", "LastWorked='" & Iso(-40) & "'"),
            "INSERT INTO Garnishments (AccountNumber, OnlineID, ActiveGarnishment, GarnisheeName) VALUES ('A6', 'local', 1, 'Acme')",
            Account("A7", "ADMIN"), Debtor("D7", "A7", "Poss_Execution=1"),
            Account("A8", "ADMIN"), Debtor("D8", "A8", "VerifiedAddress, Address_Date, Address_Verified_Date=1, '" & Us(-20) & "', '" & Us(-20) & "'"),
            "INSERT INTO DebtorExams (AccountNumber, OnlineID, FileDate, ExamDate) VALUES ('A1', 'local', '" & Us(-2) & "', '" & Us(5) & "')",
            "INSERT INTO Garnishments (AccountNumber, OnlineID, ActiveGarnishment, DebtorExam) VALUES ('A2', 'local', 0, 1)",
            Account("B1", "OTHER"), LatePayment("B1", -10))

        Assert.Equal({"A1"}, Keys(form.lstLatePayments))
        Assert.Equal({"A2"}, Keys(form.lstExpiringAgreements))
        Assert.Equal({"A3"}, Keys(form.lstExpiringSOL))
        Assert.Equal({"A4"}, Keys(form.lstContractsOut))
        Assert.Equal({"A5"}, Keys(form.lstReview))
        Assert.Equal({"A6"}, Keys(form.lstGarnishment))
        Assert.Equal({"D7"}, Keys(form.lstPossGarnishments))
        Assert.Equal({"D8"}, Keys(form.lstVerifyAddresses))
        Assert.Equal({"A1"}, Keys(form.lstDebtorExams))
        Assert.Equal({"A2"}, Keys(form.lstPossDebtorExams))
        ' Contains rather than Equal, because every ADMIN account lacking a recent LastWorked can
        ' land on this list. A6's was 40 days ago.
        Assert.Contains("A6", Keys(form.lstWIP))
        Assert.Equal("1", form.lblLatePayments.Text)
        Assert.Equal("1", form.lblReviewsDue.Text)
        ' Panel3 is the loading panel, which shows while loading (see
        ' CancelLoadingClosesTheScreen) and must be hidden once the lists are built.
        Assert.False(form.Panel3.Visible)

        ' Each button shows its own list under its header, the others hidden.
        For Each pair In {Tuple.Create(form.cmdLatePayments, form.lstLatePayments, "Late Payments"),
                          Tuple.Create(form.cmdExpiringAgreements, form.lstExpiringAgreements, "Expiring Agreements"),
                          Tuple.Create(form.cmdExpiringSOL, form.lstExpiringSOL, "Expiring SOL"),
                          Tuple.Create(form.cmdContractsOut, form.lstContractsOut, "Contracts Out"),
                          Tuple.Create(form.cmdGetReview, form.lstReview, "Reviews Due"),
                          Tuple.Create(form.cmdWIP, form.lstWIP, "Last Date Worked"),
                          Tuple.Create(form.cmdGarnishments, form.lstGarnishment, "Garnishments"),
                          Tuple.Create(form.cmdPossGarnishments, form.lstPossGarnishments, "Possible Garnishments"),
                          Tuple.Create(form.cmdVerifyAddresses, form.lstVerifyAddresses, "Verify Addresses Due"),
                          Tuple.Create(form.cmdDebtorExams, form.lstDebtorExams, "Debtor Exams"),
                          Tuple.Create(form.cmdPossDebtorExams, form.lstPossDebtorExams, "Possible Debtor Exams")}
            ' Each button must bring up its own list under the header text paired with it, and
            ' keep the Marked Records list hidden. The header text also serves as the failure
            ' message naming the pair.
            pair.Item1.PerformClick()
            Assert.True(pair.Item2.Visible, pair.Item3)
            Assert.Equal(pair.Item3, form.lblHeader.Text)
            Assert.False(form.lstMarked.Visible)
        Next
    End Sub

    ''' <summary>Answers the print dialog (a form of Mono's PrintDialog) with OK once it shows.</summary>
    Private Class PrintDialogAnswer
        Implements IDisposable
        ''' <summary>
        ''' Counts every print dialog answered while this object lives, across all the clicks in its
        ''' Using block.
        ''' </summary>
        Public Shown As Integer
        ''' <summary>
        ''' A Windows Forms timer ticks through the UI message loop. It therefore still fires while
        ''' a modal dialog's own loop is running, which is what lets the test click through.
        ''' </summary>
        Private WithEvents m_Timer As New Timer With {.Interval = 50}
        Public Sub New()
            m_Timer.Start()
        End Sub
        Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
            ' Picks out the print dialog by its type name "DialogForm" and caption "Print". ToList
            ' copies the open forms first, because answering a dialog closes it and changes
            ' Application.OpenForms during the loop.
            For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.GetType().Name = "DialogForm" AndAlso f.Text = "Print").ToList()
                Shown += 1
                ' Setting DialogResult on a modal form ends its ShowDialog with OK.
                dialog.DialogResult = DialogResult.OK
            Next
        End Sub
        ''' <summary>
        ''' Stops polling so that dialogs after the Using block, such as message boxes, are not
        ''' answered here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            m_Timer.Stop()
            m_Timer.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub PrintsTheDueLettersOfEachPaperAndStampsThemPrinted()
        ' Each letter number has its own paper: 1 is regular with 2 copies, 2 is perforated and 3
        ' is other. Due letters are A1 #1 and #3 today, A1 #2 yesterday and A2 #1 today. A2 #2 is
        ' five days ahead. That gives regular 2 (A1 and A2 #1), perforated 1 and other 1.
        Dim form = OpenToDo(False,
            "UPDATE PreferencesJudgments SET Path1_J = 'Letter1.rpt', CopiesJ1 = '2', Path2_J = 'Letter2.rpt', PerforatedJ_2 = 1, Path3_J = 'Letter3.rpt', OtherPaperJ_3 = 1",
            Account("A1", "ADMIN"), Letter("A1", 1, 0), Letter("A1", 2, -1), Letter("A1", 3, 0),
            Account("A2", "ADMIN"), Letter("A2", 1, 0), Letter("A2", 2, 5))
        Assert.Equal("2", form.lblRegularPaper.Text)
        Assert.Equal("1", form.lblPerforatedPaper.Text)
        Assert.Equal("1", form.lblOtherPaper.Text)

        Using dialog As New PrintDialogAnswer()
            form.cmdPrintRegularPaper.PerformClick()
            form.cmdPrintPerforatedPaper.PerformClick()
            form.cmdPrintOtherPaper.PerformClick()
        End Using
        ' Each print log line holds the report and copy count separated by a tab, reduced here to
        ' "report xN". Each paper prints its report once with its copy count, whatever the number
        ' of letters.
        Dim log = File.ReadAllLines("PrintLog.txt").Select(Function(l) l.Split(vbTab(0))(0) & " x" & l.Split(vbTab(0))(1)).ToArray()
        Assert.Equal({"Letter1.rpt x2", "Letter2.rpt x1", "Letter3.rpt x1"}, log)
        ' The printed rows are stamped; the letter not yet due is left alone.
        Assert.Equal({"A1 1 X", "A1 2 X", "A1 3 X", "A2 1 X", "A2 2 "},
                     Query("DraraFenData.mdb", "SELECT AccountNumber || ' ' || LetterNumber || ' ' || IFNULL(PrintTag, '') FROM LetterTable ORDER BY 1").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString).ToArray())
        ' After printing, the regular count is back to 0, Panel2 is hidden and Exit is enabled
        ' again.
        Assert.Equal("0", form.lblRegularPaper.Text)
        Assert.False(form.Panel2.Visible)
        Assert.True(form.cmdExit.Enabled)

        ' Nothing left to print says so.
        Using answers As New MessageAnswers("OK")
            ' MessageAnswers answers message boxes with OK and keeps their texts. The only message
            ' expected is the one saying nothing is left on that paper.
            form.cmdPrintRegularPaper.PerformClick()
            Assert.Equal({"There are no letters to print on this paper."}, answers.Messages.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub EnvelopesAndLabelsPrintForTheDueLetters()
        ' One due letter is enough for both the envelope and the label report.
        Dim form = OpenToDo(False, Account("A1", "ADMIN"), Letter("A1", 1, 0))
        Using dialog As New PrintDialogAnswer()
            form.cmdPrintE.PerformClick()
            form.cmdPrintL.PerformClick()
        End Using
        ' Compares file names only, because the log holds report paths.
        Assert.Equal({"Envelopes.rpt", "Labels.rpt"}, File.ReadAllLines("PrintLog.txt").Select(Function(l) Path.GetFileName(l.Split(vbTab(0))(0))).ToArray())
        ' The letter itself is still to print, and no row is left tagged.
        Assert.Equal("", Query("DraraFenData.mdb", "SELECT IFNULL(PrintTag, '') || IFNULL(Tagged, '') FROM LetterTable").Rows(0)(0).ToString)
    End Sub

    <Fact>
    Public Sub LatePaymentAndExpiringAgreementDatesAndTheUserFilter()
        ' A1 was due yesterday and counts. A2 is due today and does not. A3 expires in exactly 30
        ' days and is inside the 30-day window, while A4 at 31 days is not. A5 is closed. B1
        ' belongs to OTHER.
        Dim form = OpenToDo(True,
            "UPDATE PreferencesOther SET ExpiringAgreement = '30'",
            Account("A1", "ADMIN"), LatePayment("A1", -1),
            Account("A2", "ADMIN"), LatePayment("A2", 0),
            Account("A3", "ADMIN", "AGREEMENT_EXPIRES='" & Iso(30) & "'"),
            Account("A4", "ADMIN", "AGREEMENT_EXPIRES='" & Iso(31) & "'"),
            Account("A5", "ADMIN", "AGREEMENT_EXPIRES, Closed='" & Iso(-5) & "', 1"),
            Account("B1", "OTHER"), LatePayment("B1", -3))
        ' Due before today only; an agreement from 30 days before it expires; closed accounts never.
        Assert.Equal({"A1"}, Keys(form.lstLatePayments))
        ' Expected late payments: A1 only.
        Assert.Equal({"A3"}, Keys(form.lstExpiringAgreements))

        ' The admin sees every user's accounts, or the user picked.
        form.chkAdmin.Checked = True
        ' Reset rebuilds the lists under the current filters. With chkAdmin checked, the ADMIN
        ' user sees B1 as well.
        form.cmdReset.PerformClick()
        Assert.Equal({"A1", "B1"}, Keys(form.lstLatePayments))
        ' The user list is filled by hand so that "OTHER" can be picked. The next Reset then shows
        ' only that user's accounts: B1 alone, and no expiring agreement, since OTHER has none.
        form.lstWhoAssigned.Items.Add("OTHER")
        form.lstWhoAssigned.SelectedItem = "OTHER"
        form.cmdReset.PerformClick()
        Assert.Equal({"B1"}, Keys(form.lstLatePayments))
        Assert.Equal(0, form.lstExpiringAgreements.Items.Count)
    End Sub

    <Fact>
    Public Sub ReviewsAndLastWorkedFollowTheUserFilterOfTheSameBuild()
        ' Each user has one account with a review due yesterday and one plain account. The plain
        ' ones show on the last-worked list, since they have no LastWorked date.
        Dim form = OpenToDo(True,
            Account("A1", "ADMIN", "ReviewDate1, ReviewDescription1='" & Us(-1) & "', 'Call back'"),
            Account("B1", "OTHER", "ReviewDate1, ReviewDescription1='" & Us(-1) & "', 'Call back'"),
            Account("A2", "ADMIN"), Account("B2", "OTHER"))
        Assert.Equal({"A1"}, Keys(form.lstReview))
        Assert.Equal({"A2"}, Keys(form.lstWIP))
        form.lstWhoAssigned.Items.Add("OTHER")
        form.lstWhoAssigned.SelectedItem = "OTHER"
        ' One Reset must rebuild both the review list and the last-worked list for the picked
        ' user.
        form.cmdReset.PerformClick()
        Assert.Equal({"B1"}, Keys(form.lstReview))
        Assert.Equal({"B2"}, Keys(form.lstWIP))
    End Sub

    <Fact>
    Public Sub EmptyWorklistsShowNothingWithoutAnError()
        ' Opens with no fixture rows at all, so every worklist query comes back empty.
        Dim form = OpenToDo(False)
        For Each list In {form.lstLatePayments, form.lstReview, form.lstWIP, form.lstGarnishment, form.lstPossGarnishments, form.lstDebtorExams,
                          form.lstPossDebtorExams, form.lstExpiringAgreements, form.lstVerifyAddresses, form.lstContractsOut, form.lstExpiringSOL}
            Assert.Equal(0, list.Items.Count)
        Next
        Assert.Equal("0", form.lblLatePayments.Text)
        ' Showing an empty list must leave Mark All hidden and the screen open.
        form.cmdVerifyAddresses.PerformClick()
        Assert.False(form.cmdMarkAllDebtors.Visible)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheAccountAndItsClosingRefreshesTheList()
        ' Each account that gets opened has a Payment1 row, read by the account screen. A2's row
        ' is there ahead of the account added later in the test.
        Dim form = OpenToDo(False, Account("A1", "ADMIN"), LatePayment("A1", -10),
                            Account("A7", "ADMIN"), Debtor("D7", "A7", "Poss_Execution=1"),
                            "INSERT INTO Payment1 (AccountNumber, OnlineID) VALUES ('A1', 'local'), ('A2', 'local'), ('A7', 'local')")
        form.cmdLatePayments.PerformClick()
        form.lstLatePayments.SelectedIndex = 0
        ' A double click can't be raised by PerformClick, so the private handler is called with a
        ' two-click left-button event. Index 0 is A1's line.
        CallPrivate(form, "Lists_MouseDoubleClick", form.lstLatePayments, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        ' Opening an account records the account, database 1 and the list's name in p_strLastToDo.
        ' The to-do list stays shown behind the account screen.
        Assert.Equal("A1", p_strAccountNumber)
        Assert.Equal(1, p_shoDataBase)
        Assert.Equal("latepayments", p_strLastToDo)
        Dim frmAccount = DefaultInstance("frmRPAccount")
        Assert.True(frmAccount.Visible)
        Assert.True(form.Visible)

        ' Meanwhile a second account fell behind: closing the account screen rebuilds and shows the list.
        Run("DraraFenData.mdb", Account("A2", "ADMIN"), LatePayment("A2", -3))
        ' Switches to another list first. After the account screen closes, the late list reappears
        ' only because of p_strLastToDo, which is then cleared.
        form.cmdGetReview.PerformClick()
        frmAccount.Close()
        Application.DoEvents()
        Assert.Equal({"A1", "A2"}, Keys(form.lstLatePayments))
        Assert.True(form.lstLatePayments.Visible)
        Assert.Equal("", p_strLastToDo)

        ' A debtor's line opens the debtor's account.
        form.cmdPossGarnishments.PerformClick()
        ' This list's line is keyed by debtor D7, yet the account opened is A7, found through the
        ' debtor's account link.
        form.lstPossGarnishments.SelectedIndex = 0
        CallPrivate(form, "Lists_MouseDoubleClick", form.lstPossGarnishments, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.Equal("A7", p_strAccountNumber)
        Assert.Equal("possgarnishments", p_strLastToDo)
    End Sub

    <Fact>
    Public Sub MarkAllDebtorsMarksTheDebtorsOfTheListForTheUser()
        ' D1 and D2 belong to A1, which is on the late list. D3 belongs to A2, which is not.
        Dim form = OpenToDo(False, Account("A1", "ADMIN"), LatePayment("A1", -10), Debtor("D1", "A1"), Debtor("D2", "A1"),
                            Account("A2", "ADMIN"), Debtor("D3", "A2"))
        form.cmdLatePayments.PerformClick()
        Assert.True(form.cmdMarkAllDebtors.Visible)
        form.cmdMarkAllDebtors.PerformClick()
        ' Only debtors of the shown list get Marked 1 and WhoMarked set to the user. D3 keeps 0
        ' and no name. The || operator turns the values into text.
        Assert.Equal({"D1 1 ADMIN", "D2 1 ADMIN", "D3 0 "},
                     Query("DraraFenData.mdb", "SELECT IdNumber || ' ' || Marked || ' ' || IFNULL(WhoMarked, '') FROM Debtors ORDER BY 1").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString).ToArray())
        ' When the run ends, the cancel button is hidden and Exit is enabled again.
        Assert.False(form.cmdMarkCancel.Visible)
        Assert.True(form.cmdExit.Enabled)

        ' The marked debtors are listed under Marked Records.
        form.rdoDebtors.Checked = True
        ' rdoDebtors makes Marked Records list debtors rather than accounts.
        form.cmdGetMarked.PerformClick()
        Assert.Equal({"D1", "D2"}, Keys(form.lstMarked))
        Assert.True(form.lstMarked.Visible)
        Assert.Equal("Marked Records", form.lblHeader.Text)
    End Sub

    <Fact>
    Public Sub CancelMarksStopsTheMarking()
        Dim form = OpenToDo(False, Account("A1", "ADMIN"), LatePayment("A1", -10), Debtor("D1", "A1"))
        form.cmdLatePayments.PerformClick()
        ' Cancel is pressed as soon as the run offers it.
        AddHandler form.cmdMarkCancel.EnabledChanged, Sub()
                                                          If form.cmdMarkCancel.Enabled Then form.cmdMarkCancel.PerformClick()
                                                      End Sub
        ' The EnabledChanged handler clicks Cancel the moment marking enables it, so the run stops
        ' before D1 is marked and Marked stays 0.
        form.cmdMarkAllDebtors.PerformClick()
        Assert.Equal("0", Query("DraraFenData.mdb", "SELECT Marked || '' FROM Debtors").Rows(0)(0).ToString)
    End Sub

    <Fact>
    Public Sub CloseGoesBackToTheMenu()
        Dim form = OpenToDo(False)
        ' Set just before closing to show that Exit clears it.
        p_strLastToDo = "latepayments"
        form.cmdExit.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal("todolist", p_strFromScreen)
        Assert.Equal("", p_strLastToDo)
        ' Exit clears the open flag and brings the menu's default instance back up.
        Assert.Equal(0, p_shoOpenfrmToDoList)
        Assert.True(DefaultInstance("frmRPMenu").Visible)
    End Sub

    <Fact>
    Public Sub TheAccountStatusFilterNarrowsContractsOutAndItsResetClearsIt()
        ' Both statuses have StatusType '1'. A1 is on Hold and A2 is Active, and both have
        ' contracts out.
        Dim form = OpenToDo(False,
            "INSERT INTO Status (OnlineID, StatusName, StatusType) VALUES ('local', 'Hold', '1'), ('local', 'Active', '1')",
            Account("A1", "ADMIN", "ContractsOut, OtherStatus=1, 'Hold'"),
            Account("A2", "ADMIN", "ContractsOut, OtherStatus=1, 'Active'"))
        ' The combo lists the statuses by name, Active before Hold, whatever the insert order.
        Assert.Equal({"Active", "Hold"}, form.cboAccountStatus.Items.Cast(Of String)().ToArray())
        Assert.Equal({"A1", "A2"}, Keys(form.lstContractsOut))

        ' Picking a status filters at once, with no Reset click. It sets the label and narrows
        ' both contracts out and last worked to A1.
        form.cboAccountStatus.SelectedItem = "Hold"
        Assert.Equal("Hold", form.lblAccountStatus.Text)
        Assert.Equal({"A1"}, Keys(form.lstContractsOut))
        Assert.Equal({"A1"}, Keys(form.lstWIP))
        Assert.True(form.lstContractsOut.Visible)

        ' cmdReviewReset clears the status label and filter and brings A2 back.
        form.cmdReviewReset.PerformClick()
        Assert.Equal("", form.lblAccountStatus.Text)
        Assert.Equal({"A1", "A2"}, Keys(form.lstContractsOut))
    End Sub

    <Fact>
    Public Sub VerifyAddressesMergeDataAndAddressDatesOnClose()
        ' D8 is linked to A8 and A9, so it is listed once per account. It was verified 20 days
        ' ago, past VerifyDays 10. D1's address dates back 20 days but was verified 5 days ago,
        ' inside the 10 days, so it is not due.
        Dim form = OpenToDo(False, "UPDATE PreferencesOther SET VerifyDays = '10'",
            Account("A8", "ADMIN"), Account("A9", "ADMIN"),
            Debtor("D8", "A8", "VerifiedAddress, D_MAILNAME, Address_Date, Address_Verified_Date=1, 'Vera Verify', '" & Us(-20) & "', '" & Us(-20) & "'"),
            "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('A9', 'D8', 'local')",
            Account("A1", "ADMIN"), Debtor("D1", "A1", "VerifiedAddress, Address_Date, Address_Verified_Date=1, '" & Us(-20) & "', '" & Us(-5) & "'"))
        form.cmdVerifyAddresses.PerformClick()
        Assert.Equal({"D8", "D8"}, Keys(form.lstVerifyAddresses))

        ' The mail-merge data in W.mdb holds one row per debtor, even though D8 is listed twice,
        ' with the name and full address.
        form.cmdGetData.PerformClick()
        Assert.Equal({"D8 Vera Verify 1 Main St Town CA 90000"},
                     Query("W.mdb", "SELECT IdNumber || ' ' || D_MAILNAME || ' ' || D_ADDRESS || ' ' || D_CITY || ' ' || D_State || ' ' || D_Zip FROM Debtors").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString).ToArray())

        ' With chkVerifyLeave checked, closing stamps today as the verified date of the listed
        ' debtors only. D1 keeps its date from 5 days ago.
        Assert.True(form.chkVerifyLeave.Enabled)
        form.chkVerifyLeave.Checked = True
        form.cmdExit.PerformClick()
        Assert.Equal(Today, CDate(Query("DraraFenData.mdb", "SELECT Address_Verified_Date || '' FROM Debtors WHERE IdNumber = 'D8'").Rows(0)(0)))
        Assert.Equal(Today.AddDays(-5), CDate(Query("DraraFenData.mdb", "SELECT Address_Verified_Date || '' FROM Debtors WHERE IdNumber = 'D1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub CancelLoadingClosesTheScreen()
        ' Sets only the globals the loading reaches before cancel, with slots 2 to 5 cleared so no
        ' database picker shows.
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        p_strOnlineID(1) = "local"
        p_strUserID(1) = "ADMIN"
        For i = 2 To 5
            p_strOnlineID(i) = ""
        Next
        Dim form As frmRPToDoList = DefaultInstance("frmRPToDoList")
        ' Cancel is pressed as soon as the loading panel shows.
        AddHandler form.Panel3.VisibleChanged, Sub()
                                                   If form.Panel3.Visible Then form.cmdCancel1.PerformClick()
                                               End Sub
        form.Show()
        Application.DoEvents()
        ' Cancelling during load closes and disposes the screen, stops TimerUser and records the
        ' to-do list as the screen left.
        Assert.True(form.IsDisposed)
        Assert.False(form.TimerUser.Enabled)
        Assert.Equal("todolist", p_strFromScreen)
    End Sub

    <Fact>
    Public Sub WithTwoDatabasesTheUserPicksOne()
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        Run("DraraFenData.mdb", Account("A1", "ADMIN"), LatePayment("A1", -10))
        p_strOnlineID(1) = "local"
        ' A second non-empty slot makes the screen offer a choice, with the second entry named
        ' from p_strOnlineName1.
        p_strOnlineID(2) = "co2"
        p_strOnlineName1 = "Company Two"
        p_strUserID(1) = "ADMIN"
        For i = 3 To 5
            p_strOnlineID(i) = ""
        Next
        Dim form As frmRPToDoList = DefaultInstance("frmRPToDoList")
        form.Show()
        Application.DoEvents()
        ' Cleared once the picker is built. The picker still holds both entries, as the count
        ' below shows.
        p_strOnlineID(2) = ""
        Assert.True(form.Panel1.Visible)
        Assert.Equal(2, form.lstDB.Items.Count)
        Assert.StartsWith("Company Two", CStr(form.lstDB.Items(1)))
        ' No worklist is filled until a database is picked.
        Assert.Equal(0, form.lstLatePayments.Items.Count)

        form.lstDB.SelectedIndex = 0
        ' Double-clicking the first entry hides the picker, sets database 1 and loads that
        ' database's lists.
        CallPrivate(form, "lstDB_DoubleClick", form.lstDB, EventArgs.Empty)
        Assert.False(form.Panel1.Visible)
        Assert.Equal(1, p_shoDataBase)
        Assert.Equal({"A1"}, Keys(form.lstLatePayments))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Copies the open forms first, because disposing a form removes it from
        ' Application.OpenForms. Disposed default instances are replaced by new ones on their next
        ' use, so each test starts with fresh screens.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
