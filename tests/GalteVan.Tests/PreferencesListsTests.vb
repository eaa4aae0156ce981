''' <summary>
''' The lists kept on the preferences screen: statuses of four kinds, letter headers, debt pools and the
''' non-scheduled letters.
''' </summary>
Public Class PreferencesListsTests
    Implements IDisposable

    ''' <summary>
    ''' Flattens a query on DraraFenData.mdb into one string per row, with the fields joined by
    ''' colons in column order, so a whole table can be checked with one Assert.Equal. Rows come in
    ''' the query's own order, which is why callers that compare several rows add ORDER BY.
    ''' </summary>
    Private Shared Function Names(strSQL As String) As String()
        ' String.Join calls ToString on each field, so a Null becomes an empty string and a Yes/No
        ' field becomes True or False. For example, the row Main, Acme, Null reads "Main:Acme:".
        Return Query("DraraFenData.mdb", strSQL).Rows.Cast(Of DataRow)().Select(Function(r) String.Join(":", r.ItemArray)).ToArray()
    End Function

    <Fact>
    Public Sub StatusesOfEachKindAreAddedRenamedAndDeleted()
        PreferencesTests.LocalAdmin()
        Dim prefs = PreferencesTests.Open()
        ' Each pair holds the status kind and the name typed for it. The kind is both the suffix
        ' of that panel's control names and the StatusType the row is stored with.
        For Each pair In {"1:Skip", "2:No Answer", "3:Default", "4:Medical"}
            Dim n = pair.Split(":"c)(0)
            ' Passing True to Controls.Find also searches nested containers. Indexing with (0)
            ' throws if no control has that name.
            CallPrivate(prefs, "cmdStatusNew_Click", prefs.Controls.Find("cmdStatusNew" & n, True)(0), EventArgs.Empty)
            Dim box = prefs.Controls.Find("txtStatusName" & n, True)(0)
            box.Text = pair.Split(":"c)(1)
            ' The save button must be enabled once a name is in the box.
            Assert.True(prefs.Controls.Find("cmdStatusSave" & n, True)(0).Enabled)
            CallPrivate(prefs, "cmdStatusSave_Click", prefs.Controls.Find("cmdStatusSave" & n, True)(0), EventArgs.Empty)
        Next
        ' Ordering by StatusType lists kinds 1 to 4 in turn, so each name must have been stored
        ' with the kind of the panel it was typed in.
        Assert.Equal({"Skip:1", "No Answer:2", "Default:3", "Medical:4"}, Names("SELECT StatusName, StatusType FROM Status ORDER BY StatusType"))
        Assert.Equal({"Default"}, prefs.lstStatus3.Items.Cast(Of String)())

        ' Clicking the existing entry loads it into panel 2, so the save that follows renames that
        ' row instead of adding another.
        PreferencesTests.ClickItem(prefs, prefs.lstStatus2, "No Answer", "lstStatus_MouseClick")
        prefs.txtStatusName2.Text = "No Answer - Message Left"
        CallPrivate(prefs, "cmdStatusSave_Click", prefs.cmdStatusSave2, EventArgs.Empty)
        PreferencesTests.ClickItem(prefs, prefs.lstStatus4, "Medical", "lstStatus_MouseClick")
        Using answers As New MessageAnswers("Yes")
            ' The delete asks before it acts. The Yes answer lets it go ahead, and the recorded
            ' prompt names the status.
            CallPrivate(prefs, "cmdStatusDelete_Click", prefs.cmdStatusDelete4, EventArgs.Empty)
            Assert.Equal({"Do you want to delete Medical?"}, answers.Messages)
        End Using
        Assert.Equal({"Skip:1", "No Answer - Message Left:2", "Default:3"}, Names("SELECT StatusName, StatusType FROM Status ORDER BY StatusType"))
        Assert.Empty(prefs.lstStatus4.Items)

        ' The account screen's pickers list them.
        prefs.cmdCancel.PerformClick()
        ' One account, A1, is seeded with its judgment, debtor, index, payment and creditor rows,
        ' so the account screen has a full record to open.
        PreferencesTests.Execute("DraraFenData.mdb", "INSERT INTO Judgment (AccountNumber, CreditorID, DebtPool, Judgment) VALUES ('A1', 'C1', 'Main', 1);" &
            "INSERT INTO Debtors (IdNumber, D_LAST_NAME, Active_Debtor, WhoOpened) VALUES ('D1', 'Doe', 1, '');" &
            "INSERT INTO DebtorIndex (AccountNumber, IdNumber, ActiveDebtor) VALUES ('A1', 'D1', 1);" &
            "INSERT INTO Payment1 (AccountNumber) VALUES ('A1');" &
            "INSERT INTO Creditors (IdNumber, C_CreditorsIDName, Active_Creditor) VALUES ('C1', 'Acme Lending', 1)")
        ' These three globals are set before the account screen is shown. Dispose clears them so
        ' later tests start without them.
        p_strTodaysDate(1) = CStr(Today)
        p_strTodaysDate(2) = CStr(DateAdd(DateInterval.Day, 1, Today))
        p_strAccountNumber = "A1"
        Dim account As New frmRPAccount
        account.Show()
        Application.DoEvents()
        ' Kind 1 statuses show in the account status picker, kind 2 in the last-result picker with
        ' the new name, and kind 3 in the judgment type picker.
        Assert.Contains("Skip", account.cboAccountStatus.Items.Cast(Of String)())
        Assert.Contains("No Answer - Message Left", account.cboLastResult1.Items.Cast(Of String)())
        Assert.Contains("Default", account.cboJudgeType.Items.Cast(Of String)())
        Assert.DoesNotContain("Medical", account.cboCollectionType.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub LetterHeadersAreAddedRenamedAndDeletedAndTheirPoolsFollow()
        PreferencesTests.LocalAdmin()
        ' Main is already in the fresh data. Giving it a company name shows that opening the
        ' screen loads Main into the header fields.
        PreferencesTests.Execute("DraraFenData.mdb", "UPDATE LetterHeaders SET CoNameLH = 'Acme' WHERE HeaderName = 'Main'")
        Dim prefs = PreferencesTests.Open()
        Assert.Equal("Acme", prefs.txtCoNameLH.Text)
        CallPrivate(prefs, "cmdNewHeader_Click", prefs.cmdNewHeader, EventArgs.Empty)
        prefs.txtHeaderName.Text = "Bank"
        prefs.txtCoNameLH.Text = "Acme for First Bank"
        prefs.txtPhoneLH.Text = "555-0100"
        CallPrivate(prefs, "cmdSaveHeader_Click", prefs.cmdSaveHeader, EventArgs.Empty)
        ' Main has no phone, so its row ends in an empty field. The header picker takes the new
        ' name at once.
        Assert.Equal({"Bank:Acme for First Bank:555-0100", "Main:Acme:"}, Names("SELECT HeaderName, CoNameLH, PhoneLH FROM LetterHeaders ORDER BY HeaderName"))
        Assert.Equal({"Bank", "Main"}, prefs.cboHeaderName.Items.Cast(Of String)())

        ' The pool is written straight into the database behind the open screen, so only the
        ' rename's own update can move it.
        PreferencesTests.Execute("DraraFenData.mdb", "INSERT INTO DebtPools (DebtPool, HeaderName) VALUES ('Portfolio A', 'Bank')")
        PreferencesTests.ClickItem(prefs, prefs.lstLetterHeaders, "Bank")
        ' A click selects the header and a double click opens it for editing, so the save renames
        ' Bank instead of adding a header.
        CallPrivate(prefs, "lstLetterHeaders_MouseDoubleClick", prefs.lstLetterHeaders, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        prefs.txtHeaderName.Text = "First Bank"
        CallPrivate(prefs, "cmdSaveHeader_Click", prefs.cmdSaveHeader, EventArgs.Empty)
        ' Renaming a header carries every pool that pointed to it over to the new name. Main's
        ' pool is left as it was.
        Assert.Equal({"Main:Main", "Portfolio A:First Bank"}, Names("SELECT DebtPool, HeaderName FROM DebtPools ORDER BY DebtPool"))

        PreferencesTests.ClickItem(prefs, prefs.lstLetterHeaders, "First Bank")
        Using answers As New MessageAnswers("Yes")
            CallPrivate(prefs, "cmdDeleteHeader_Click", prefs.cmdDeleteHeader, EventArgs.Empty)
        End Using
        Assert.Equal({"Main:Acme:"}, Names("SELECT HeaderName, CoNameLH, PhoneLH FROM LetterHeaders"))
        ' Deleting a header keeps its pools and moves them to the Main header.
        Assert.Equal({"Main:Main", "Portfolio A:Main"}, Names("SELECT DebtPool, HeaderName FROM DebtPools ORDER BY DebtPool"))

        ' The company's letterhead, which the reports print, is the Main letter head.
        prefs.cmdSave.PerformClick()
        ' Saving the screen copies the Main header's company name into CompanyInfo in both
        ' DraraFenData.mdb and W.mdb.
        Assert.Equal("Acme", Query("DraraFenData.mdb", "SELECT CoNameLH FROM CompanyInfo").Rows(0)(0))
        Assert.Equal("Acme", Query("W.mdb", "SELECT CoNameLH FROM CompanyInfo").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub TheMainLetterHeadOfAFreshInstallIsSavedAndIsTheCompanysLetterhead()
        PreferencesTests.LocalAdmin()
        Dim prefs = PreferencesTests.Open()
        ' On a fresh install Main is loaded already, so typing a company name and saving edits
        ' Main without pressing New Header.
        prefs.txtCoNameLH.Text = "Acme Recovery"
        CallPrivate(prefs, "cmdSaveHeader_Click", prefs.cmdSaveHeader, EventArgs.Empty)
        prefs.cmdSave.PerformClick()
        Assert.Equal({"Main:Acme Recovery"}, Names("SELECT HeaderName, CoNameLH FROM LetterHeaders"))
        Assert.Equal("Acme Recovery", Query("DraraFenData.mdb", "SELECT CoNameLH FROM CompanyInfo").Rows(0)(0))
        Assert.Equal("Acme Recovery", PreferencesTests.Open().txtCoNameLH.Text)
    End Sub

    <Fact>
    Public Sub TheMainDebtPoolOfAFreshInstallTakesAnotherLetterHead()
        PreferencesTests.LocalAdmin()
        PreferencesTests.Execute("DraraFenData.mdb", "INSERT INTO LetterHeaders (HeaderName) VALUES ('Bank')")
        Dim prefs = PreferencesTests.Open()
        ' A fresh install lists only the Main pool, and choosing another header is enough to
        ' enable its save.
        Assert.Equal({"Main"}, prefs.lstDebtPools.Items.Cast(Of String)())
        prefs.cboHeaderName.Text = "Bank"
        Assert.True(prefs.cmdSavePool.Enabled)
        CallPrivate(prefs, "cmdSavePool_Click", prefs.cmdSavePool, EventArgs.Empty)
        ' The save changes Main in place rather than adding a second pool.
        Assert.Equal({"Main:Bank"}, Names("SELECT DebtPool, HeaderName FROM DebtPools"))
    End Sub

    <Fact>
    Public Sub TheSavedDefaultHeaderAndPoolAreShownAndCanNotBeDeleted()
        PreferencesTests.LocalAdmin()
        ' CompanyInfo names Bank and West as the defaults, which the screen must show and refuse
        ' to delete.
        PreferencesTests.Execute("DraraFenData.mdb", "INSERT INTO LetterHeaders (HeaderName) VALUES ('Bank'); INSERT INTO DebtPools (DebtPool, HeaderName) VALUES ('West', 'Bank');" &
            "UPDATE CompanyInfo SET DefaultHeader = 'Bank', DefaultPool = 'West'")
        Dim prefs = PreferencesTests.Open()
        Assert.Equal("Bank", prefs.cboDefaultHeader.Text)
        Assert.Equal("West", prefs.cboDefaultPool.Text)
        PreferencesTests.ClickItem(prefs, prefs.lstLetterHeaders, "Bank")
        PreferencesTests.ClickItem(prefs, prefs.lstDebtPools, "West")
        ' Each refusal is a single OK message. Both are recorded in order, and the tables below
        ' show that neither delete changed anything.
        Using answers As New MessageAnswers("OK")
            CallPrivate(prefs, "cmdDeleteHeader_Click", prefs.cmdDeleteHeader, EventArgs.Empty)
            CallPrivate(prefs, "cmdDeletePool_Click", prefs.cmdDeletePool, EventArgs.Empty)
            Assert.Equal({"You can not delete the default header!", "You can not delete the default debt pool!"}, answers.Messages)
        End Using
        Assert.Equal({"Main:Main", "West:Bank"}, Names("SELECT DebtPool, HeaderName FROM DebtPools ORDER BY DebtPool"))
        Assert.Equal({"Bank", "Main"}, Names("SELECT HeaderName FROM LetterHeaders ORDER BY HeaderName"))
    End Sub

    <Fact>
    Public Sub ADeletedDebtPoolsUsersAndAccountsGoToTheDefaultPool()
        PreferencesTests.LocalAdmin()
        PreferencesTests.Execute("DraraFenData.mdb", "INSERT INTO LetterHeaders (HeaderName) VALUES ('Bank')")
        Dim prefs = PreferencesTests.Open()
        CallPrivate(prefs, "cmdNewPool_Click", prefs.cmdNewPool, EventArgs.Empty)
        prefs.txtDebtPool.Text = "Portfolio B"
        prefs.cboHeaderName.Text = "Bank"
        CallPrivate(prefs, "cmdSavePool_Click", prefs.cmdSavePool, EventArgs.Empty)
        Assert.Equal({"Main:Main", "Portfolio B:Bank"}, Names("SELECT DebtPool, HeaderName FROM DebtPools ORDER BY DebtPool"))
        Assert.Equal({"Main", "Portfolio B"}, prefs.cboDefaultPool.Items.Cast(Of String)())

        ' A judgment and a user's pool assignment are tied to Portfolio B before it is deleted.
        PreferencesTests.Execute("DraraFenData.mdb", "INSERT INTO Judgment (AccountNumber, DebtPool) VALUES ('B1', 'Portfolio B'); INSERT INTO UserDebtPools (UserName, DebtPool) VALUES ('admin', 'Portfolio B')")
        PreferencesTests.ClickItem(prefs, prefs.lstDebtPools, "Portfolio B")
        Assert.Equal("Bank", prefs.cboHeaderName.Text)
        Using answers As New MessageAnswers("Yes")
            CallPrivate(prefs, "cmdDeletePool_Click", prefs.cmdDeletePool, EventArgs.Empty)
        End Using
        Assert.Equal({"Main:Main"}, Names("SELECT DebtPool, HeaderName FROM DebtPools"))
        ' After the delete, the judgment and the user's assignment both point to Main, not to the
        ' removed pool.
        Assert.Equal({"B1:Main"}, Names("SELECT AccountNumber, DebtPool FROM Judgment"))
        Assert.Equal({"admin:Main"}, Names("SELECT UserName, DebtPool FROM UserDebtPools"))
    End Sub

    <Fact>
    Public Sub ANonScheduledLetterIsAddedChangedAndRemoved()
        PreferencesTests.LocalAdmin()
        Dim prefs = PreferencesTests.Open()
        CallPrivate(prefs, "cmdNew_Click", prefs.cmdNew, EventArgs.Empty)
        prefs.txtLetterName.Text = "Final notice"
        prefs.lblLetterPath.Text = "C:\DraraFen\Letters\Final notice.doc"
        prefs.chkAccount.Checked = True
        CallPrivate(prefs, "cmdLetterSave_Click", prefs.cmdLetterSave, EventArgs.Empty)
        ' The two flags read True and False. The colon inside the path does no harm, because only
        ' the joined strings are compared.
        Assert.Equal({"Final notice:C:\DraraFen\Letters\Final notice.doc:True:False"}, Names("SELECT LetterName, LetterPath, Account, Garnishees FROM NonScheduledLetters"))

        ' The list shows letters by path, so the item is found by its path. Clicking it loads the
        ' letter's name back into the form.
        PreferencesTests.ClickItem(prefs, prefs.lstNameList, "C:\DraraFen\Letters\Final notice.doc")
        Assert.Equal("Final notice", prefs.txtLetterName.Text)
        ' The double click opens the letter for editing, so the save updates the same row: one row
        ' remains, with Garnishees now True.
        CallPrivate(prefs, "lstNameList_MouseDoubleClick", prefs.lstNameList, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        prefs.chkGarnishees.Checked = True
        CallPrivate(prefs, "cmdLetterSave_Click", prefs.cmdLetterSave, EventArgs.Empty)
        Assert.Equal({"Final notice:C:\DraraFen\Letters\Final notice.doc:True:True"}, Names("SELECT LetterName, LetterPath, Account, Garnishees FROM NonScheduledLetters"))

        PreferencesTests.ClickItem(prefs, prefs.lstNameList, "C:\DraraFen\Letters\Final notice.doc")
        Using answers As New MessageAnswers("Yes")
            CallPrivate(prefs, "cmdDelete_Click", prefs.cmdDelete, EventArgs.Empty)
        End Using
        Assert.Empty(Names("SELECT LetterName FROM NonScheduledLetters"))
        Assert.Empty(prefs.lstNameList.Items)
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so this runs after
    ''' every test. Reset restores the shared data, and the globals set by the status test are
    ''' cleared.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        PreferencesTests.Reset()
        p_strAccountNumber = Nothing
        p_strTodaysDate(1) = Nothing
        p_strTodaysDate(2) = Nothing
    End Sub

End Class
