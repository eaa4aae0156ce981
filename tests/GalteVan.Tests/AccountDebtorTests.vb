Imports Mono.Data.Sqlite

''' <summary>
''' The account screen's debtors and creditors: the slots load, edits are saved, debtors and
''' creditors are added, opened, changed and removed. The account is opened as the menu opens it.
''' </summary>
Public Class AccountDebtorTests
    Implements IDisposable

    ''' <summary>
    ''' A main database (as the splash makes it from its template) holding account A100 with two debtors
    ''' (D1, D2), two creditors (C1, C2) and a user-defined field, plus debtor D3 of account A200 and
    ''' creditor C3 of no account, changed by any statements given; then the screen opened on A100 by user TESTER.
    ''' </summary>
    Private Function OpenAccount(ParamArray strChanges() As String) As frmRPAccount
        ' TestData.Fresh runs before the copy because File.Copy is called without overwrite and
        ' throws if a main data file is already present; the copied template becomes the main
        ' database the form opens.
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        ' Only A100's judgment names creditors, C1 then C2. D3 is tied only to A200 and C3 to no
        ' judgment, so both can be picked onto A100 later. The DefinedFields row gives A100 the
        ' value 'blue' in its third user-defined field.
        Exec("INSERT INTO Judgment (AccountNumber, CreditorID, CreditorID2, DebtPool, OnlineID) VALUES ('A100', 'C1', 'C2', 'Main', 'CO1')",
             "INSERT INTO Creditors (IdNumber, C_CreditorsIDName, C_PrimaryLastName, C_PrimaryEmail, Active_Creditor, OnlineID) VALUES ('C1', 'First Bank', 'Banks', 'fb@example.com', 1, 'CO1')",
             "INSERT INTO Creditors (IdNumber, C_CreditorsIDName, C_PrimaryLastName, Active_Creditor, OnlineID) VALUES ('C2', 'Second Loans', 'Loans', 1, 'CO1')",
             "INSERT INTO Creditors (IdNumber, C_CreditorsIDName, Active_Creditor, OnlineID) VALUES ('C3', 'Third Credit', 1, 'CO1')",
             "INSERT INTO Debtors (IdNumber, D_LAST_NAME, D_FIRST_NAME, D_ADDRESS, D_CITY, D_State, D_Zip, D_DOB, Active_Debtor, OnlineID) VALUES ('D1', 'Smith', 'Ann', '1 Elm St', 'Dover', 'DE', '19901', '3/4/1970', 1, 'CO1')",
             "INSERT INTO Debtors (IdNumber, D_LAST_NAME, D_FIRST_NAME, Active_Debtor, OnlineID) VALUES ('D2', 'Smith', 'Bob', 1, 'CO1')",
             "INSERT INTO Debtors (IdNumber, D_LAST_NAME, D_FIRST_NAME, Active_Debtor, OnlineID) VALUES ('D3', 'Jones', 'Cy', 1, 'CO1')",
             "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('A100', 'D1', 'CO1')",
             "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('A100', 'D2', 'CO1')",
             "INSERT INTO Judgment (AccountNumber, DebtPool, OnlineID) VALUES ('A200', 'Main', 'CO1')",
             "INSERT INTO DebtorIndex (AccountNumber, IdNumber, OnlineID) VALUES ('A200', 'D3', 'CO1')",
             "INSERT INTO Payment1 (AccountNumber, OnlineID) VALUES ('A100', 'CO1')",
             "INSERT INTO DefinedFields (AccountNumber, UserDefinedDF3, OnlineID) VALUES ('A100', 'blue', 'CO1')")
        ' The caller's statements run after the seed rows, so they can UPDATE seeded rows, as the
        ' age and remarks tests do. An empty array runs nothing.
        Exec(strChanges)
        ' The form reads these globals when it loads. OnlineID and company 'CO1' match the seed
        ' rows. The user is set in lower case, yet the opening test expects TESTER in WhoOpened.
        p_shoDataBase = 1
        p_strOnlineID(1) = "CO1"
        p_strCompanyID = "CO1"
        p_strUserID(1) = "tester"
        p_strAccountNumber = "A100"
        p_strTodaysDate(1) = Today
        p_strTodaysDate(2) = Today.AddDays(1)
        p_shoTimer = 1
        p_shoUseBK = 0
        ' DoEvents after Show lets the form's load work and queued messages run before any control
        ' or row is read.
        Dim form As New frmRPAccount
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Opens one connection per call and runs the statements in order, each in its own command.
    ''' There is no transaction, so rows from earlier statements stay if a later one throws.
    ''' </summary>
    Private Sub Exec(ParamArray strSQL() As String)
        Using con As New SqliteConnection("Data Source=" & DataFile("DraraFenData.mdb"))
            con.Open()
            For Each strStatement In strSQL
                Using cmd = con.CreateCommand()
                    cmd.CommandText = strStatement
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Returns Nothing when no row matches. A NULL column becomes "" through DBNull's ToString, so
    ''' the checks for "" accept either a NULL or an empty string.
    ''' </summary>
    Private Function Value(strSQL As String) As String
        Dim table = Query("DraraFenData.mdb", strSQL)
        If table.Rows.Count = 0 Then Return Nothing
        Return table.Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' A VB WithEvents control is stored in a private field named with a leading underscore, which
    ''' is read here. The result is Object, so the .Text calls on it are late-bound. An unknown name
    ''' leaves GetField returning Nothing and the call throws.
    ''' </summary>
    Private Function Field(form As frmRPAccount, strName As String) As Object
        Return form.GetType().GetField("_" & strName, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
    End Function

    ''' <summary>
    ''' The form's change flags are plain fields, read by their exact name with no underscore and
    ''' converted to Short.
    ''' </summary>
    Private Function Flag(form As frmRPAccount, strName As String) As Short
        Return CShort(form.GetType().GetField(strName, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form))
    End Function

    ''' <summary>
    ''' DoEvents lets anything the click queued run before the test checks the database.
    ''' </summary>
    Private Sub Save(form As frmRPAccount)
        DirectCast(Field(form, "cmdSave"), Button).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Loading the slots must mark D1 and C2 as opened by the user, but must leave the change flags
    ''' at 0. The address combo entry joins city, state and zip as "Dover, DE 19901".
    ''' </summary>
    <Fact>
    Public Sub OpeningFillsTheSlotsAndLocksTheDebtorsWithoutMarkingThemChanged()
        Dim form = OpenAccount()

        Assert.Equal("Smith", Field(form, "txtD_LAST_NAME1").Text)
        Assert.Equal("Bob", Field(form, "txtD_FIRST_NAME2").Text)
        Assert.Equal("First Bank", Field(form, "txtC_CreditorsIDName1").Text)
        Assert.Equal("Second Loans", Field(form, "txtC_CreditorsIDName2").Text)
        Assert.Equal("blue", Field(form, "txtUserDefined3").Text)
        Dim lstDebtors = DirectCast(Field(form, "lstDebtorList"), ListBox)
        Assert.Equal(2, lstDebtors.Items.Count)
        Assert.Contains(DirectCast(Field(form, "cboDef1Address"), ComboBox).Items.Cast(Of Object), Function(o) o.ToString = "Dover, DE 19901")
        Assert.Equal("TESTER", Value("SELECT WhoOpened FROM Debtors WHERE IdNumber = 'D1'"))
        Assert.Equal("TESTER", Value("SELECT WhoOpened FROM Creditors WHERE IdNumber = 'C2'"))
        Assert.Equal(0, Flag(form, "m_shoDebtor1Changed"))
        Assert.Equal(0, Flag(form, "m_shoCreditor1Changed"))
    End Sub

    ''' <summary>
    ''' Typing sets the slot's change flag at once, and a save clears it. The history row joins
    ''' address, city, state and zip all with commas: "9 Oak Rd, Dover, DE, 19901", unlike the
    ''' combo's "Dover, DE 19901".
    ''' </summary>
    <Fact>
    Public Sub EditsOfBothDebtorsAreSavedWithTheAddressHistory()
        Dim form = OpenAccount()

        Field(form, "txtD_ADDRESS1").Text = "9 Oak Rd"
        Assert.Equal(1, Flag(form, "m_shoDebtor1Changed"))
        DirectCast(Field(form, "chkSearch02_Needed2"), CheckBox).Checked = True
        Field(form, "txtSearch02_Date2").Text = "5/6/2024"
        Field(form, "txtD_DOB2").Text = "1/2/1980"
        Save(form)

        Assert.Equal("9 Oak Rd", Value("SELECT D_ADDRESS FROM Debtors WHERE IdNumber = 'D1'"))
        Assert.Equal("1/2/1980", Value("SELECT D_DOB FROM Debtors WHERE IdNumber = 'D2'"))
        Assert.Equal("True", Value("SELECT Search02_needed FROM Debtors WHERE IdNumber = 'D2'"))
        Assert.Equal(#5/6/2024#, CDate(Value("SELECT Search02_date FROM Debtors WHERE IdNumber = 'D2'")))
        Assert.Equal("9 Oak Rd, Dover, DE, 19901", Value("SELECT Address FROM HistoryD WHERE IdNumber = 'D1'"))
        Assert.Equal(0, Flag(form, "m_shoDebtor1Changed"))
    End Sub

    ' The age of a debtor whose birthday is tomorrow has not yet gone up this year.
    <Fact>
    Public Sub TheAgeCountsOnlyTheBirthdaysPassed()
        ' Example: with today 6/10/2025, the birth date is 6/11/1985. The 40th birthday is
        ' tomorrow, so only 39 have passed.
        Dim strBirth = Today.AddDays(1).AddYears(-40).ToString("M/d/yyyy")
        ' Both debtors get the same date, so both age labels are checked against one value.
        Dim form = OpenAccount("UPDATE Debtors SET D_DOB = '" & strBirth & "' WHERE IdNumber IN ('D1', 'D2')")

        Assert.Equal("39", Field(form, "lblAge1").Text)
        Assert.Equal("39", Field(form, "lblAge2").Text)
    End Sub

    ' Remarks grown past 32,767 characters, with a quote in them, are saved with the new note on top.
    <Fact>
    Public Sub LongRemarksWithAQuoteAreSavedUnderTheNewNote()
        ' 12 characters of prefix plus 33,000 x's make 33,012, past Short's maximum of 32,767. The
        ' quote is doubled only inside the SQL literal; the stored text keeps one.
        Dim strOld = "Don't call. " & New String("x"c, 33000)
        Dim form = OpenAccount("UPDATE Debtors SET Remarks = '" & strOld.Replace("'", "''") & "' WHERE IdNumber IN ('D1', 'D2')")

        Field(form, "txtNewNotes1").Text = "Called back"
        Field(form, "txtNewNotes2").Text = "Left word"
        Save(form)

        ' Each debtor must hold its own new note, with the whole old text kept at the end.
        For Each strID In {"D1", "D2"}
            Dim strRemarks = Value("SELECT Remarks FROM Debtors WHERE IdNumber = '" & strID & "'")
            Assert.Contains(If(strID = "D1", "Called back", "Left word"), strRemarks)
            Assert.EndsWith(strOld, strRemarks)
        Next
    End Sub

    <Fact>
    Public Sub ANewDebtorIsCreatedAndTiedToTheAccount()
        Dim form = OpenAccount()

        ' The handler is called with its own button as sender. The new debtor is then typed into
        ' slot 1.
        CallPrivate(form, "cmdAddNew_Click", Field(form, "cmdAddNew"), EventArgs.Empty)
        Field(form, "txtD_LAST_NAME1").Text = "Brown"
        Field(form, "txtD_FIRST_NAME1").Text = "Dee"
        Save(form)

        Dim strID = Value("SELECT IdNumber FROM Debtors WHERE D_LAST_NAME = 'Brown'")
        Assert.False(String.IsNullOrEmpty(strID))
        Assert.Equal("A100", Value("SELECT AccountNumber FROM DebtorIndex WHERE IdNumber = '" & strID & "'"))
        Assert.Equal(3, DirectCast(Field(form, "lstDebtorList"), ListBox).Items.Count)
    End Sub

    <Fact>
    Public Sub APickedDebtorJoinsTheAccountAndADoubleClickOpensIt()
        Dim form = OpenAccount()
        Dim cboActive = DirectCast(Field(form, "cboActiveDebtor"), ComboBox)

        ' The list shows "Last, First". Selecting the entry alone writes the DebtorIndex row, with
        ' no Save. If FindString finds nothing it returns -1, which clears the selection, and the
        ' check below fails.
        cboActive.SelectedIndex = cboActive.FindString("Jones, Cy")

        Assert.Equal("D3", Value("SELECT IdNumber FROM DebtorIndex WHERE AccountNumber = 'A100' AND IdNumber = 'D3'"))
        ' Slot 2 was filled last, so the new debtor opens in slot 1 and D1 is released.
        Assert.Equal("Jones", Field(form, "txtD_LAST_NAME1").Text)
        ' A released debtor's WhoOpened reads back as "".
        Assert.Equal("", Value("SELECT WhoOpened FROM Debtors WHERE IdNumber = 'D1'"))

        Dim lstDebtors = DirectCast(Field(form, "lstDebtorList"), ListBox)
        ' Index 0 is D1 (Smith, Ann). Slot 1 now holds Jones, so the double-click opens Ann in
        ' slot 2.
        lstDebtors.SelectedIndex = 0
        CallPrivate(form, "lstDebtorList_MouseDoubleClick", lstDebtors, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.Equal("Ann", Field(form, "txtD_FIRST_NAME2").Text)
    End Sub

    <Fact>
    Public Sub RemovingDebtor1TakesItOffTheAccountAndLeavesDebtor2InItsSlot()
        Dim form = OpenAccount()
        Dim lstDebtors = DirectCast(Field(form, "lstDebtorList"), ListBox)
        ' The selected entry picks which debtor is removed; the confirmation message names it.
        lstDebtors.SelectedIndex = 0

        Using answers As New MessageAnswers("Yes")
            CallPrivate(form, "cmdRemove_Click", Field(form, "cmdRemove"), EventArgs.Empty)
            Assert.Equal("Do you want to remove Smith, Ann from this account?", answers.Messages(0))
        End Using

        ' Null means D1 has no DebtorIndex row left at all, not merely none for A100.
        Assert.Null(Value("SELECT IdNumber FROM DebtorIndex WHERE IdNumber = 'D1'"))
        Assert.Equal(1, lstDebtors.Items.Count)
        Assert.Equal("", Field(form, "txtD_LAST_NAME1").Text)
        Assert.Equal("Bob", Field(form, "txtD_FIRST_NAME2").Text)
    End Sub

    <Fact>
    Public Sub APickedEmployerFillsTheDebtorsEmployerAndIsSaved()
        Dim form = OpenAccount()
        ' The garnishee is added after the form opened. The combo is filled by the DropDown
        ' handler called below, which is how the row is seen. The expected employer address joins
        ' Address1 and Address2 with a space.
        Exec("INSERT INTO Garnishees (IdNumber, ListName, FullName, Address1, Address2, Phone1, Contact, OnlineID) VALUES ('G1', 'Acme', 'Acme Widgets Inc', '5 Mill Rd', 'Dover DE', '555-0100', 'Pat', 'CO1')")
        Dim cboEmployer = DirectCast(Field(form, "cboEmployer1"), ComboBox)

        CallPrivate(form, "EmployOrBank_DropDown", cboEmployer, EventArgs.Empty)
        ' G1 is the only garnishee, so it sits at index 0.
        cboEmployer.SelectedIndex = 0
        Save(form)

        Assert.Equal("G1", Field(form, "txtEmployID1").Text)
        Assert.Equal("Acme Widgets Inc", Value("SELECT ENAME FROM Debtors WHERE IdNumber = 'D1'"))
        Assert.Equal("5 Mill Rd Dover DE", Value("SELECT EADDRESS FROM Debtors WHERE IdNumber = 'D1'"))
        Assert.Equal("Pat", Value("SELECT EContact_Name FROM Debtors WHERE IdNumber = 'D1'"))
    End Sub

    <Fact>
    Public Sub RemovingCreditor1MovesCreditor2IntoItsSlot()
        Dim form = OpenAccount()

        ' After the removal and save, C2 moves to slot 1 and Judgment's second creditor becomes
        ' "". C1's WhoOpened is also cleared.
        CallPrivate(form, "cmdRemoveCreditor1_Click", Field(form, "cmdRemoveCreditor1"), EventArgs.Empty)
        Save(form)

        Assert.Equal("Second Loans", Field(form, "txtC_CreditorsIDName1").Text)
        Assert.Equal("", Field(form, "txtC_CreditorsIDName2").Text)
        Assert.Equal("C2", Value("SELECT CreditorID FROM Judgment WHERE AccountNumber = 'A100'"))
        Assert.Equal("", Value("SELECT CreditorID2 FROM Judgment WHERE AccountNumber = 'A100'"))
        Assert.Equal("", Value("SELECT WhoOpened FROM Creditors WHERE IdNumber = 'C1'"))
    End Sub

    <Fact>
    Public Sub CreditorsAreEditedChosenAndCreated()
        Dim form = OpenAccount()

        ' One save stores both an edit to creditor 1 and a creditor picked from the list for slot
        ' 2.
        Field(form, "txtC_PrimaryCity1").Text = "Camden"
        Dim cboCreditor2 = DirectCast(Field(form, "cboActiveCreditor2"), ComboBox)
        cboCreditor2.SelectedIndex = cboCreditor2.FindString("Third Credit")
        Save(form)

        Assert.Equal("Camden", Value("SELECT C_PrimaryCity FROM Creditors WHERE IdNumber = 'C1'"))
        Assert.Equal("C3", Value("SELECT CreditorID2 FROM Judgment WHERE AccountNumber = 'A100'"))

        ' A new creditor created in slot 2 replaces C3. Its name is also copied into Judgment's
        ' CreditorsIDName2.
        CallPrivate(form, "cmdAddNewCreditor_Click", Field(form, "cmdAddNewCreditor2"), EventArgs.Empty)
        Field(form, "txtC_CreditorsIDName2").Text = "Fourth Fund"
        Save(form)
        Dim strID = Value("SELECT IdNumber FROM Creditors WHERE C_CreditorsIDName = 'Fourth Fund'")
        Assert.False(String.IsNullOrEmpty(strID))
        Assert.Equal(strID, Value("SELECT CreditorID2 FROM Judgment WHERE AccountNumber = 'A100'"))
        Assert.Equal("Fourth Fund", Value("SELECT CreditorsIDName2 FROM Judgment WHERE AccountNumber = 'A100'"))
    End Sub

    <Fact>
    Public Sub TheEmailLinkOpensMailOnlyForACreditorWithAnAddress()
        Dim form = OpenAccount()
        ' C1 has an email address and C2 has none. Only the first link is expected to end up
        ' visited.
        Dim lnkCreditor1 = DirectCast(Field(form, "LinkLabel5"), LinkLabel)
        Dim lnkCreditor2 = DirectCast(Field(form, "LinkLabel6"), LinkLabel)

        ' Opening mailto: may fail on this machine; the program's own message is then answered.
        Using answers As New MessageAnswers("OK")
            CallPrivate(form, "LinkLabel5_LinkClicked", lnkCreditor1, New LinkLabelLinkClickedEventArgs(Nothing))
            CallPrivate(form, "LinkLabel6_LinkClicked", lnkCreditor2, New LinkLabelLinkClickedEventArgs(Nothing))
            Application.DoEvents()
            ' Assert.All passes on an empty list, so the check holds whether the mail program
            ' opened or the failure message was shown.
            Assert.All(answers.Messages, Sub(m) Assert.Equal("Unable to open link that was clicked.", m))
        End Using

        Assert.True(lnkCreditor1.LinkVisited)
        Assert.False(lnkCreditor2.LinkVisited)
    End Sub

    <Fact>
    Public Sub ADateThatIsNoDateIsRefusedAndANameIsRecased()
        Dim form = OpenAccount()
        Dim txtDOB = Field(form, "txtD_SPOUSE_DOB1")

        ' Month 31 makes the text no date in either month/day order. Leaving the box shows a
        ' message quoting the text, then empties the box.
        txtDOB.Text = "31/31/99"
        Using answers As New MessageAnswers("OK")
            CallPrivate(form, "Debtor1Date_Leave", txtDOB, EventArgs.Empty)
            Assert.Equal("""31/31/99"" is not a valid date.", answers.Messages(0))
        End Using
        Assert.Equal("", txtDOB.Text)

        ' With the up/low box ticked, leaving the last name capitalizes each word. The mail name
        ' is rebuilt as first name, space, last name.
        DirectCast(Field(form, "chkUpLowD2"), CheckBox).Checked = True
        Field(form, "txtD_LAST_NAME2").Text = "van der berg"
        CallPrivate(form, "Debtor2Name_Leave", Field(form, "txtD_LAST_NAME2"), EventArgs.Empty)
        Assert.Equal("Van Der Berg", Field(form, "txtD_LAST_NAME2").Text)
        Assert.Equal("Bob Van Der Berg", Field(form, "txtD_MAILNAME2").Text)
    End Sub

    ''' <summary>
    ''' Disposing a form removes it from Application.OpenForms, so the forms are first copied into a
    ''' list; enumerating the live collection while it changes would throw.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
