Imports Mono.Data.Sqlite

''' <summary>The quick-collection screen, opened as the menu's cmdQuickCollection does: globals set, default instance shown.</summary>
Public Class CollectionTests
    Implements IDisposable

    Private Shared Function Iso(intDays As Integer) As String
        ' Gives today at midnight plus intDays, formatted as yyyy-MM-dd HH:mm:ss in the invariant
        ' culture, so the text does not depend on the machine's date settings.
        Return Today.AddDays(intDays).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>An account (Judgment row) of the local database, assigned to strWho.</summary>
    Private Shared Function Account(strAccount As String, strWho As String, Optional strMore As String = "") As String
        ' strMore has the form columns=values: the text before the first '=' joins the column list
        ' and the text after it joins the values. For "ContractsOut, OtherStatus=1, 'Skip'" that
        ' gives ContractsOut = 1 and OtherStatus = 'Skip'. Only the first two pieces of the split
        ' are used, so a value may not itself contain '='.
        Return "INSERT INTO Judgment (AccountNumber, OnlineID, WhoAssigned, DebtPool" & If(strMore = "", "", ", " & strMore.Split("="c)(0)) &
               ") VALUES ('" & strAccount & "', 'local', '" & strWho & "', 'Main'" & If(strMore = "", "", ", " & strMore.Split("="c)(1)) & ")"
    End Function

    ''' <summary>A late payment: the twelfth letter is due and the due date has passed.</summary>
    Private Shared Function LatePayment(strAccount As String, intDueDays As Integer) As String
        ' LastDueDate is written as M/d/yyyy, not in the Iso form. An intDueDays of -10 is ten
        ' days overdue, while 0 (due today) is not counted late by the screen, as the first test
        ' shows.
        Return "INSERT INTO DebtorLetters (AccountNumber, OnlineID, Letter12, LastDueDate) VALUES ('" & strAccount & "', 'local', 1, '" &
               Today.AddDays(intDueDays).ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & "')"
    End Function

    ''' <summary>
    ''' Runs each statement in order on one connection to the named file.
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

    ''' <summary>A fresh main database with the given statements run on it, then the screen opened as the menu opens it.</summary>
    Private Function OpenCollection(blnAdmin As Boolean, ParamArray strSQL() As String) As frmRPCollection
        ' The main database comes from the T1 template and the backup from T2.
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        File.Copy(DataFile("DraraFenT2.mdb"), DataFile("DraraFenBK.mdb"))
        Run("DraraFenData.mdb", strSQL)
        ' Every online slot is blanked before slot 1 is set, because these shared globals keep
        ' whatever earlier tests left in them.
        For i = 1 To 5
            p_strOnlineID(i) = ""
        Next
        p_strOnlineID(1) = "local"
        p_strUserID(1) = "ADMIN"
        p_shoIsAdmin(1) = If(blnAdmin, 1, 0)
        p_shoUseBK = 0
        ' The screen is fetched by reflection through the project's non-public My.Forms property,
        ' so the test works on the same default instance the menu shows.
        Dim forms = GetType(frmRPCollection).Assembly.GetType("GalteVan.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim form As frmRPCollection = forms.GetType().GetProperty("frmRPCollection").GetValue(forms)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Keys(list As ListBox) As String()
        ' Each item's key is the text before its first '#', so "A1#ADMIN####local..." gives "A1".
        ' The keys are sorted so that list order does not matter. Every item must contain '#':
        ' without one, InStr gives 0 and Left is asked for a length of -1.
        Return list.Items.Cast(Of String)().Select(Function(s) Strings.Left(s, InStr(s, "#") - 1)).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub OpensAndTheWorklistsFillFromTheAccounts()
        Dim form = OpenCollection(True,
            "UPDATE PreferencesOther SET ExpiringAgreement = '30'",
            Account("A1", "ADMIN"), LatePayment("A1", -10),
            Account("A2", "ADMIN", "AGREEMENT_EXPIRES='" & Iso(10) & "'"),
            Account("A3", "ADMIN", "AGREEMENT_EXPIRES='" & Iso(60) & "'"),
            Account("A4", "ADMIN"), LatePayment("A4", 0))

        ' A1 is ten days overdue and listed, while A4 is due today and is not. With
        ' ExpiringAgreement at 30, A2 (expiring in 10 days) is listed and A3 (in 60) is not. There
        ' is no garnishment, so that radio is disabled.
        Assert.Equal({"A1"}, Keys(form.lstLatePayments))
        Assert.Equal("1", form.lblLatePayments.Text)
        Assert.True(form.rdoLatePayments.Enabled)
        Assert.Equal({"A2"}, Keys(form.lstExpiringAgreements))
        Assert.Equal("1", form.lblAgreementsDue.Text)
        Assert.True(form.rdoExpiringAgreements.Enabled)
        Assert.Equal("0", form.lblActiveGarnishments.Text)
        Assert.False(form.rdoGarnishments.Enabled)
        Assert.False(form.Panel4.Visible)
        ' Each item carries its user, OnlineID, database and debt pool.
        Assert.Equal("A1#ADMIN####local#####1######Main", form.lstLatePayments.Items(0))
        ' A3 is in no list, yet opening the screen stamped today's date into its CurrentDate.
        Assert.Equal(Today, CDate(Query("DraraFenData.mdb", "SELECT CurrentDate FROM Judgment WHERE AccountNumber = 'A3'").Rows(0)(0)))

        ' Checking a radio loads that worklist into lstMain and its count into Label1.
        form.rdoExpiringAgreements.Checked = True
        Assert.Equal({"A2"}, Keys(form.lstMain))
        Assert.Equal("Expiring Agreements:  1", form.Label1.Text)
    End Sub

    <Fact>
    Public Sub OnlyAdminsGetTheAdminLists()
        Dim form = OpenCollection(False,
            "UPDATE PreferencesOther SET ExpiringAgreement = '30'",
            Account("A1", "ADMIN"), LatePayment("A1", -3),
            Account("A2", "ADMIN", "AGREEMENT_EXPIRES='" & Iso(5) & "'"))

        ' A non-admin still gets late payments, but the expiring-agreement list stays empty and
        ' its radio disabled, even though A2 expires in 5 days.
        Assert.Equal("1", form.lblLatePayments.Text)
        Assert.Equal("0", form.lblAgreementsDue.Text)
        Assert.False(form.rdoExpiringAgreements.Enabled)
    End Sub

    <Fact>
    Public Sub MyAccountsLeavesOutOtherUsersAccounts()
        Dim form = OpenCollection(True,
            Account("A1", "ADMIN"), LatePayment("A1", -3),
            Account("B1", "PAT"), LatePayment("B1", -3))
        ' All accounts is the starting view, so PAT's B1 is listed beside A1. My Accounts keeps
        ' only the accounts assigned to ADMIN, and All Accounts restores the count of 2.
        Assert.Equal({"A1", "B1"}, Keys(form.lstLatePayments))

        form.rdoMyAccounts.Checked = True
        Assert.Equal({"A1"}, Keys(form.lstLatePayments))
        Assert.Equal("1", form.lblLatePayments.Text)

        form.rdoAllAccounts.Checked = True
        Assert.Equal("2", form.lblLatePayments.Text)
    End Sub

    <Fact>
    Public Sub AccountStatusPickerNarrowsContractsOut()
        ' The picker offers a blank entry plus Skip but not Called, so only the type '1' status
        ' appears. Both accounts count as contracts out until picking Skip narrows the list to C1.
        Dim form = OpenCollection(True,
            "INSERT INTO Status (StatusName, StatusType, OnlineID) VALUES ('Skip', '1', 'local'), ('Called', '2', 'local')",
            Account("C1", "ADMIN", "ContractsOut, OtherStatus=1, 'Skip'"),
            Account("C2", "ADMIN", "ContractsOut=1"))
        Assert.Equal({"", "Skip"}, form.cboAccountStatus.Items.Cast(Of String)().ToArray())
        Assert.Equal("2", form.lblContractsOut.Text)

        form.cboAccountStatus.SelectedItem = "Skip"
        Assert.Equal("Skip", form.lblAccountStatus.Text)
        Assert.Equal({"C1"}, Keys(form.lstContractsOut))
    End Sub

    <Fact>
    Public Sub VerifyAddressesListsOnlyAddressesOlderThanTheVerifyDays()
        ' Takes a debtor ID as {0} and one date as {1}, used for both the address date and its
        ' verified date. With VerifyDays at 180, D1 at 400 days old is listed and D2 at 10 days is
        ' not. The keys here are debtor IDs, not account numbers.
        Dim strDebtor = "INSERT INTO Debtors (IdNumber, OnlineID, Active_Debtor, VerifiedAddress, Judgment, D_ADDRESS, D_CITY, D_State, D_Zip, Address_Date, Address_Verified_Date) VALUES ('{0}', 'local', 1, 1, 1, '1 Elm St', 'Dover', 'DE', '19901', '{1}', '{1}')"
        Dim form = OpenCollection(True,
            "UPDATE PreferencesOther SET VerifyDays = '180'",
            Account("A1", "ADMIN"), Account("A2", "ADMIN"),
            String.Format(strDebtor, "D1", Iso(-400)), String.Format(strDebtor, "D2", Iso(-10)),
            "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('A1', 'D1', 'local'), ('A2', 'D2', 'local')")

        Assert.Equal({"D1"}, Keys(form.lstVerifyAddresses))
    End Sub

    <Fact>
    Public Sub BlankPreferencesCountAsZero()
        ' Blank settings act as 0 days: the late payment still counts, and A1's statute date of
        ' today falls inside a window of 0 days.
        Dim form = OpenCollection(True,
            "UPDATE PreferencesOther SET VerifyDays = '', ExpiringAgreement = '', ExpiringSOL = ''",
            Account("A1", "ADMIN", "SOLDate='" & Iso(0) & "'"), LatePayment("A1", -1))

        Assert.Equal("1", form.lblLatePayments.Text)
        Assert.Equal({"A1"}, Keys(form.lstExpiringSOL))
    End Sub

    <Fact>
    Public Sub ReviewsAndNeededSearchesAreCounted()
        ' Review dates are written as M/d/yyyy. R1's review was due yesterday and is listed, while
        ' R2's is five days off. The work-in-progress list holds debtor D1, whose Search04_needed
        ' is 1, and not D2.
        Dim form = OpenCollection(True,
            Account("R1", "ADMIN", "ReviewDate3='" & Today.AddDays(-1).ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & "'"),
            Account("R2", "ADMIN", "ReviewDate1='" & Today.AddDays(5).ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & "'"),
            "INSERT INTO Debtors (IdNumber, OnlineID, Judgment, Search04_needed) VALUES ('D1', 'local', 1, 1), ('D2', 'local', 1, 0)",
            "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('R1', 'D1', 'local'), ('R2', 'D2', 'local')")

        Assert.Equal({"R1"}, Keys(form.lstReview))
        Assert.Equal("1", form.lblReviewsDue.Text)
        Assert.True(form.rdoReviews.Enabled)
        Assert.Equal({"D1"}, Keys(form.lstWIP))
        Assert.True(form.rdoWIP.Enabled)
    End Sub

    <Fact>
    Public Sub ManualDialerWritesTheChosenAccountsIntoContact1()
        Dim form = OpenCollection(True,
            Account("A1", "ADMIN"), LatePayment("A1", -3), LatePayment("A1", -5),
            Account("A2", "ADMIN"), LatePayment("A2", -3))
        ' An old row is seeded first to show that the dialer replaces the Contact1 list instead of
        ' adding to it.
        Run("Contact1.mdb", "INSERT INTO Contact1 (ACCOUNTNO) VALUES ('OLD')")
        form.rdoLatePayments.Checked = True
        Assert.Equal(3, form.lstMain.Items.Count)

        form.cmdManualDialer.PerformClick()

        Dim rows = Query("Contact1.mdb", "SELECT ACCOUNTNO, strDatabase, OnlineID FROM Contact1 ORDER BY ACCOUNTNO").Rows.Cast(Of DataRow)().ToList()
        ' A1 has two late-payment rows, so lstMain shows three items, yet each account is written
        ' only once, with database 1 and OnlineID local; the OLD row is gone and the screen has
        ' closed.
        Assert.Equal({"A1|1|local", "A2|1|local"}, rows.Select(Function(r) r(0) & "|" & r(1) & "|" & r(2)).ToArray())
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ManualDialerListOpensOnItsOwnFirstAccount()
        Dim form = OpenCollection(True,
            Account("A1", "ADMIN"), LatePayment("A1", -3),
            Account("A2", "ADMIN"), LatePayment("A2", -3))
        ' An account of an earlier list was the last one open.
        p_strAccountNumber = "A9"
        form.rdoLatePayments.Checked = True

        form.cmdManualDialer.PerformClick()

        Dim screen = Application.OpenForms.OfType(Of frmRPAccount)().Single()
        ' Instead of the stale A9, the account global holds the first Contact1 row, and the
        ' account screen opens at record 1 of 2.
        Assert.Equal(Query("Contact1.mdb", "SELECT ACCOUNTNO FROM Contact1").Rows(0)(0), p_strAccountNumber)
        Assert.Equal("Record #: 1 of 2", screen.lblDebtorCount.Text)
    End Sub

    <Fact>
    Public Sub ManualDialerFromADebtorListHandsOverTheDebtorsAccounts()
        Dim form = OpenCollection(True,
            "UPDATE PreferencesOther SET VerifyDays = '180'",
            Account("A1", "ADMIN"), Account("A2", "ADMIN"),
            "INSERT INTO Debtors (IdNumber, OnlineID, Active_Debtor, VerifiedAddress, Judgment, D_ADDRESS, D_CITY, D_State, D_Zip, Address_Date, Address_Verified_Date) VALUES ('D1', 'local', 1, 1, 1, '1 Elm St', 'Dover', 'DE', '19901', '" & Iso(-400) & "', '" & Iso(-400) & "')",
            "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('A2', 'D1', 'local'), ('A1', 'D1', 'local')")
        ' D1 is indexed to A2 before A1, yet Contact1 holds A1 and then A2, and A1 is the account
        ' that opens.
        form.rdoVerifyAddresses.Checked = True

        form.cmdManualDialer.PerformClick()

        Assert.Equal({"A1", "A2"}, Query("Contact1.mdb", "SELECT ACCOUNTNO FROM Contact1").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString))
        Assert.Equal("A1", p_strAccountNumber)
        Assert.Equal("Record #: 1 of 2", Application.OpenForms.OfType(Of frmRPAccount)().Single().lblDebtorCount.Text)
    End Sub

    <Fact>
    Public Sub ManualDialerWithoutAChosenListSaysSo()
        ' No list is chosen, so the dialer only shows the message and the screen stays open.
        Dim form = OpenCollection(True)
        Using answers As New MessageAnswers("OK")
            form.cmdManualDialer.PerformClick()
            Assert.Equal({"You do not have any accounts to call for the criteria you selected! You may want to 'reset' your accounts in the event that they all have been called!"}, answers.Messages.ToArray())
        End Using
        Assert.False(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ResetRebuildsTheListsAndExitCloses()
        Dim form = OpenCollection(True, Account("A1", "ADMIN"), LatePayment("A1", -3))
        form.rdoLatePayments.Checked = True
        ' A2 is added directly in the database; Reset recounts the list to 2, clears the chosen
        ' radio and empties lstMain.
        Run("DraraFenData.mdb", Account("A2", "ADMIN"), LatePayment("A2", -3))

        form.cmdResetList.PerformClick()
        Assert.Equal("2", form.lblLatePayments.Text)
        Assert.False(form.rdoLatePayments.Checked)
        Assert.Equal(0, form.lstMain.Items.Count)

        ' Exit disposes the screen and records collection as the screen the user came from.
        form.cmdExit.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal("collection", p_strFromScreen)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms are disposed from a copy of OpenForms, because each disposed form leaves that
        ' collection during the loop.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
