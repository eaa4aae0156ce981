Imports Mono.Data.Sqlite

''' <summary>The garnishees screen, opened as the menu's cmdGarnishees does: globals set, default instance shown.</summary>
Public Class GarnisheesTests
    Implements IDisposable

    ''' <summary>A fresh main database with the given statements run on it, then the screen opened from the menu.</summary>
    Private Function OpenGarnishees(ParamArray strSQL() As String) As frmRPGarnishees
        ' File.Copy without the overwrite flag throws if DraraFenData.mdb already exists, so the
        ' copy depends on that name being free once TestData.Fresh has run.
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        ' Each statement runs in turn on its own command over one connection, and the connection
        ' closes before the form opens. A failing statement throws and fails the test before the
        ' screen exists. With no statements the loop is skipped.
        Using con As New SqliteConnection("Data Source=" & DataFile("DraraFenData.mdb"))
            con.Open()
            For Each strStatement In strSQL
                Using cmd = con.CreateCommand()
                    cmd.CommandText = strStatement
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        ' Slots 1 to 5 are cleared before slot 1 is set, because these globals are shared across
        ' tests and a value left by an earlier test would otherwise remain.
        For i = 1 To 5
            p_strOnlineID(i) = ""
        Next
        ' 'local' matches the OnlineID in the Acme and Beta rows, and ADMIN is the value a viewed
        ' garnishee's WhoOpened is later expected to hold.
        p_strOnlineID(1) = "local"
        p_strUserID(1) = "ADMIN"
        ' All three flags are zeroed whatever an earlier test left, so every test opens the screen
        ' with the same settings.
        p_shoUseBK = 0
        p_shoHasOnline = 0
        p_shoGarnisheesFrom1 = 0
        ' Showing the default instance rather than a New one gives the test the same object the
        ' menu would show. DoEvents then lets the queued load and show work finish before the
        ' first assertion.
        Dim form = DefaultInstance()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The program's default instance of the form (My.Forms.frmRPGarnishees), the one the menu shows.</summary>
    Private Function DefaultInstance() As frmRPGarnishees
        ' My.Forms is a non-public static property of My.MyProject, so it needs
        ' BindingFlags.Static Or NonPublic and GetValue(Nothing). Its frmRPGarnishees property
        ' then yields that collection's instance of the form, creating one when none exists.
        Dim forms = GetType(frmRPGarnishees).Assembly.GetType("GalteVan.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return forms.GetType().GetProperty("frmRPGarnishees").GetValue(forms)
    End Function

    ''' <summary>
    ''' G1 has a phone and an email and an empty WhoOpened, so nobody holds it. The locking test
    ''' rewrites its closing "'local', '')" to put a user into WhoOpened. Beta has no phone or
    ''' email.
    ''' </summary>
    Private Const Acme As String = "INSERT INTO Garnishees (IdNumber, ListName, FullName, Phone1, Email, OnlineID, WhoOpened) VALUES ('G1', 'Acme Payroll', 'Acme Payroll Services Inc', '555-0100', 'pay@acme.example', 'local', '')"
    Private Const Beta As String = "INSERT INTO Garnishees (IdNumber, ListName, FullName, OnlineID, WhoOpened) VALUES ('G2', 'Beta Bank', 'Beta Bank NA', 'local', '')"

    ''' <summary>Double-clicks the list item whose name starts with strName, as the user views a garnishee.</summary>
    Private Sub View(form As frmRPGarnishees, strName As String)
        ' StartsWith is used because list lines hold more than the name. If nothing matches,
        ' FindIndex gives -1, which clears the selection instead of picking a garnishee.
        form.lstOtherNames.SelectedIndex = form.lstOtherNames.Items.Cast(Of String)().ToList().FindIndex(Function(s) s.StartsWith(strName))
        ' The handler is called directly with a left-button, two-click argument, since a list has
        ' no PerformClick. It acts on the selection set on the line above, so the two lines must
        ' stay in this order.
        CallPrivate(form, "lstOtherNames_MouseDoubleClick", form.lstOtherNames, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
    End Sub

    <Fact>
    Public Sub OpensListsTheGarnisheesAndShowsOne()
        Dim form = OpenGarnishees(Acme, Beta)

        ' Each line is cut just before its first "#" and trimmed, then sorted so list order
        ' doesn't matter. A line without "#" would give InStr 0 and a Left length of -1, which
        ' throws.
        Assert.Equal({"Acme Payroll", "Beta Bank"}, form.lstOtherNames.Items.Cast(Of String)().Select(Function(s) Trim(Strings.Left(s, InStr(s, "#") - 1))).OrderBy(Function(s) s).ToArray())
        Assert.True(form.cmdNew.Enabled)
        ' After the view, LinkLabel1 is on because G1 has an email, and Save stays off until
        ' something changes.
        View(form, "Acme")

        Assert.Equal("G1", form.txtIdNumber.Text)
        Assert.Equal("Acme Payroll Services Inc", form.txtFullName.Text)
        Assert.Equal("555-0100", form.txtPhone1.Text)
        Assert.True(form.LinkLabel1.Enabled)
        Assert.False(form.LinkLabel3.Enabled)
        Assert.False(form.cmdSave.Enabled)
        ' The user now holds the garnishee; closing the screen lets it go.
        Assert.Equal("ADMIN", Query("DraraFenData.mdb", "SELECT WhoOpened FROM Garnishees WHERE IdNumber = 'G1'").Rows(0)(0))
        ' PerformClick runs the close handler synchronously, so the query right after already sees
        ' WhoOpened emptied.
        form.cmdClose.PerformClick()
        Assert.Equal("", Query("DraraFenData.mdb", "SELECT WhoOpened FROM Garnishees WHERE IdNumber = 'G1'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub NewGarnisheeIsSavedAndListed()
        Dim form = OpenGarnishees(Acme)
        ' A new garnishee starts with Upper/Lower ticked, which the leave handler below relies on.
        form.cmdNew.PerformClick()
        Assert.True(form.chkUpLow.Checked)

        form.txtListName.Text = "o'neil garnishee"
        ' Leaving the box with Upper/Lower ticked re-cases it.
        CallPrivate(form, "NameFields_Leave", form.txtListName, EventArgs.Empty)
        ' Each word gets a capital and the rest lower case, so "o'neil garnishee" becomes "O'neil
        ' Garnishee", with the letter after the apostrophe kept lower.
        Assert.Equal("O'neil Garnishee", form.txtListName.Text)
        form.txtAddress1.Text = "12 Main St"
        form.chkGroup2.Checked = True
        Assert.True(form.cmdSave.Enabled)
        form.cmdSave.PerformClick()

        ' The row is found by Address1 because the new IdNumber is produced by the save; the test
        ' only checks that it isn't empty.
        Dim row = Query("DraraFenData.mdb", "SELECT * FROM Garnishees WHERE Address1 = '12 Main St'").Rows(0)
        ' The apostrophe CheckGarnishees doubled for SQL text is stored once.
        Assert.Equal("O'neil Garnishee", row("ListName"))
        Assert.True(CBool(row("Group2")))
        Assert.False(CBool(row("Group1")))
        Assert.True(CBool(row("UpLow")))
        Assert.Equal("local", row("OnlineID"))
        Assert.NotEqual("", row("IdNumber").ToString)
        ' The list now holds G1 and the new garnishee.
        Assert.Equal(2, form.lstOtherNames.Items.Count)
        ' After a save the fields are emptied and the name box is disabled until New or another
        ' view.
        Assert.Equal("", form.txtListName.Text)
        Assert.False(form.txtListName.Enabled)
    End Sub

    <Fact>
    Public Sub EditedGarnisheeIsSaved()
        Dim form = OpenGarnishees(Acme, Beta)
        View(form, "Beta")
        ' Phone2 and Notes were empty in the Beta row, so the stored values can only come from
        ' this save.
        form.txtPhone2.Text = "555-0199"
        form.txtNotes.Text = "Call before noon"
        form.cmdSave.PerformClick()

        Dim row = Query("DraraFenData.mdb", "SELECT * FROM Garnishees WHERE IdNumber = 'G2'").Rows(0)
        Assert.Equal("555-0199", row("Phone2"))
        Assert.Equal("Call before noon", row("Notes"))
        ' The save also empties WhoOpened while the screen is still open.
        Assert.Equal("", row("WhoOpened"))
        ' Still two rows: saving a viewed garnishee updates its row and inserts nothing.
        Assert.Equal(2, CInt(Query("DraraFenData.mdb", "SELECT COUNT(*) FROM Garnishees").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ChangesAreOfferedForSavingBeforeAnotherGarnisheeIsShown()
        Dim form = OpenGarnishees(Acme, Beta)
        View(form, "Acme")
        ' Changing a field after the view makes G1 dirty, which makes the next view prompt.
        form.txtContact.Text = "Dana"
        ' The single "Yes" answers the save prompt. The assertion shows exactly one message was
        ' raised before Beta was shown.
        Using answers As New MessageAnswers("Yes")
            View(form, "Beta")
            Assert.Equal({"Do you want to save changes to Acme Payroll?"}, answers.Messages.ToArray())
        End Using
        ' The G1 change is stored even though the user moved on, and the requested garnishee is
        ' shown after it.
        Assert.Equal("Dana", Query("DraraFenData.mdb", "SELECT Contact FROM Garnishees WHERE IdNumber = 'G1'").Rows(0)(0))
        Assert.Equal("G2", form.txtIdNumber.Text)
    End Sub

    <Fact>
    Public Sub SavingWithoutAListNameIsRefused()
        Dim form = OpenGarnishees()
        form.cmdNew.PerformClick()
        form.txtFullName.Text = "Nameless Co"
        Using answers As New MessageAnswers("OK")
            form.cmdSave.PerformClick()
            Assert.Equal({"You need to fill in the field 'What this Garnishee is known by in list' in order to save!"}, answers.Messages.ToArray())
        End Using
        ' The refusal comes before any insert, so the empty table stays empty.
        Assert.Equal(0, Query("DraraFenData.mdb", "SELECT * FROM Garnishees").Rows.Count)
    End Sub

    <Fact>
    Public Sub GarnisheeIsDeletedAfterConfirming()
        Dim form = OpenGarnishees(Acme, Beta)
        form.lstOtherNames.SelectedIndex = form.lstOtherNames.Items.Cast(Of String)().ToList().FindIndex(Function(s) s.StartsWith("Acme"))
        ' A single click selects the item and enables Delete. A double click would view the
        ' garnishee instead.
        CallPrivate(form, "lstOtherNames_MouseClick", form.lstOtherNames, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.True(form.cmdDelete.Enabled)

        ' Answering "No" leaves both rows in place.
        Using answers As New MessageAnswers("No")
            form.cmdDelete.PerformClick()
        End Using
        Assert.Equal(2, Query("DraraFenData.mdb", "SELECT * FROM Garnishees").Rows.Count)

        ' Delete is disabled again after the refusal, so the item has to be clicked again before a
        ' second attempt.
        Assert.False(form.cmdDelete.Enabled)
        CallPrivate(form, "lstOtherNames_MouseClick", form.lstOtherNames, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Using answers As New MessageAnswers("Yes")
            form.cmdDelete.PerformClick()
            Assert.Equal({"Are you sure you want to delete Acme Payroll?"}, answers.Messages.ToArray())
        End Using
        ' Single() throws unless exactly one row remains, so this proves only G2 is left.
        Assert.Equal("G2", Query("DraraFenData.mdb", "SELECT IdNumber FROM Garnishees").Rows.Cast(Of DataRow)().Single()(0))
        Assert.Equal(1, form.lstOtherNames.Items.Count)
    End Sub

    <Fact>
    Public Sub GarnisheeLockedByAnotherUserIsShownButNotSaved()
        ' The Replace must match the tail of the Acme statement exactly; otherwise nothing changes
        ' and the row would not be locked.
        Dim form = OpenGarnishees(Acme.Replace("'local', '')", "'local', 'PAT')"))
        Using answers As New MessageAnswers("OK")
            View(form, "Acme")
            Assert.Equal({"This Garnishee is locked by: PAT   You will not be able to save any changes."}, answers.Messages.ToArray())
        End Using
        ' The edit and save run after the warning, and Close is the form's own Close rather than
        ' cmdClose.
        form.txtPhone1.Text = "555-0111"
        form.cmdSave.PerformClick()
        form.Close()

        Dim row = Query("DraraFenData.mdb", "SELECT Phone1, WhoOpened FROM Garnishees").Rows(0)
        ' Neither the save nor the close touches a row held by another user: the phone is
        ' unchanged and the holder stays.
        Assert.Equal("555-0100", row("Phone1"))
        Assert.Equal("PAT", row("WhoOpened"))
    End Sub

    <Fact>
    Public Sub GarnisheeLettersAreListedAndOpened()
        ' Only the letter with Garnishees = 1 should be listed; the one flagged Account is left
        ' out.
        Dim form = OpenGarnishees(Acme,
            "INSERT INTO NonScheduledLetters (LetterName, LetterPath, Garnishees) VALUES ('Garnishee Notice', 'C:\DraraFen\Letters\GarnNotice.rpt', 1)",
            "INSERT INTO NonScheduledLetters (LetterName, LetterPath, Account) VALUES ('Account Letter', 'C:\DraraFen\Letters\Acc.rpt', 1)")

        Assert.Equal(1, form.lstLetters.Items.Count)
        form.lstLetters.SelectedIndex = 0
        Using answers As New MessageAnswers("OK")
            CallPrivate(form, "lstLetters_MouseDoubleClick", form.lstLetters, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
            ' No letter file exists here: opening it fails with the screen's own message.
            Assert.Equal({"Unable to open link that was clicked."}, answers.Messages.ToArray())
        End Using
        ' Even though the open failed, the double click filled the name and path labels and
        ' enabled cmdOpenLetter3.
        Assert.Equal("Garnishee Notice", form.lblLetterName.Text)
        Assert.Equal("C:\DraraFen\Letters\GarnNotice.rpt", form.lblPathName.Text)
        Assert.True(form.cmdOpenLetter3.Enabled)
    End Sub

    <Fact>
    Public Sub EmailLinkThatCannotBeOpenedGivesItsMessage()
        Dim form = OpenGarnishees(Acme)
        View(form, "Acme")
        form.txtEmail.Text = "pay@@acme example"
        ' Any non-empty text enables the link on leave; the malformed address is not checked until
        ' it is clicked.
        CallPrivate(form, "txtEmail_Leave", form.txtEmail, EventArgs.Empty)
        Assert.True(form.LinkLabel1.Enabled)
        Using answers As New MessageAnswers("OK")
            ' The argument carries no Link, so the handler is expected to use only the email text.
            CallPrivate(form, "LinkLabel1_LinkClicked", form.LinkLabel1, New LinkLabelLinkClickedEventArgs(Nothing))
            Assert.Equal({"Unable to open link that was clicked."}, answers.Messages.ToArray())
        End Using
        form.txtEmail.Text = ""
        CallPrivate(form, "txtEmail_Leave", form.txtEmail, EventArgs.Empty)
        ' Emptying the box and leaving it disables the link again.
        Assert.False(form.LinkLabel1.Enabled)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot because disposing a form removes it from OpenForms, and changing
        ' the live collection during the loop would throw.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
