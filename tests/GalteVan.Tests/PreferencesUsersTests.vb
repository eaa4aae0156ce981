''' <summary>
''' The users tab of the preferences screen: users and their rights, a stuck sign-in, deleting a user whose
''' records go to another, and the clients' ClientWatch sign-ins.
''' </summary>
Public Class PreferencesUsersTests
    Implements IDisposable

    ''' <summary>
    ''' Rows(0) fails when the user is absent, so tests check a deletion with Query directly.
    ''' </summary>
    Private Shared Function User(strName As String) As DataRow
        Return Query("Users.mdb", "SELECT * FROM Users WHERE UserName = '" & strName & "'").Rows(0)
    End Function

    <Fact>
    Public Sub ANewUserIsSavedWithRightsAndTheRightsCanBeChanged()
        PreferencesTests.LocalAdmin()
        Dim prefs = PreferencesTests.Open()
        ' The new user is saved with each unchecked right as "False" and LoggedIn "No". A
        ' UserDebtPools row for the Main pool is written in the main database.
        CallPrivate(prefs, "cmdNewUser_Click", prefs.cmdNewUser, EventArgs.Empty)
        prefs.txtUserName.Text = "carol"
        prefs.txtUserPassword.Text = "c1"
        prefs.chkSeeMain.Checked = True
        prefs.chkAddAcc.Checked = True
        CallPrivate(prefs, "cmdSaveUser_Click", prefs.cmdSaveUser, EventArgs.Empty)
        Dim carol = User("carol")
        Assert.Equal({"c1", "No", "False", "True", "True", "False"}, {carol("UserPassword"), carol("LoggedIn"), carol("Admin"), carol("SeeMain"), carol("AddAcc"), carol("DeleteRecord")}.Select(Function(o) o.ToString()))
        Assert.Equal("Main", Query("DraraFenData.mdb", "SELECT DebtPool FROM UserDebtPools WHERE UserName = 'carol'").Rows(0)(0))
        ' A second save straight after the first changes the saved user.
        prefs.chkAssignAcc.Checked = True
        CallPrivate(prefs, "cmdSaveUser_Click", prefs.cmdSaveUser, EventArgs.Empty)
        Assert.Equal("True", User("carol")("AssignAcc").ToString())

        ' Clicking the user loads the saved rights back. Assert.Single then shows the change
        ' updated her row rather than adding a second one.
        PreferencesTests.ClickItem(prefs, prefs.lstUsers, "carol")
        Assert.True(prefs.chkAddAcc.Checked)
        prefs.chkAddAcc.Checked = False
        prefs.chkDeleteRecord.Checked = True
        prefs.txtUserPassword.Text = "c2"
        CallPrivate(prefs, "cmdSaveUser_Click", prefs.cmdSaveUser, EventArgs.Empty)
        carol = User("carol")
        Assert.Equal({"c2", "False", "True"}, {carol("UserPassword"), carol("AddAcc"), carol("DeleteRecord")}.Select(Function(o) o.ToString()))
        Assert.Single(Query("Users.mdb", "SELECT * FROM Users WHERE UserName = 'carol'").Rows)

        ' A save the database refuses: the error shown names the statement, not the password.
        p_shoTimer = 1
        ' The trigger aborts every update on Users, so the save fails. The message shown must
        ' contain the statement with its ? placeholder, not the password typed.
        PreferencesTests.Execute("Users.mdb", "CREATE TRIGGER Refuse BEFORE UPDATE ON Users BEGIN SELECT RAISE(ABORT, 'refused'); END")
        PreferencesTests.ClickItem(prefs, prefs.lstUsers, "carol")
        prefs.txtUserPassword.Text = "Secret7"
        Using answers As New MessageAnswers("OK")
            CallPrivate(prefs, "cmdSaveUser_Click", prefs.cmdSaveUser, EventArgs.Empty)
            Assert.Contains("UserPassword = ?", answers.Messages.Single())
            Assert.DoesNotContain("Secret7", answers.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub ChangingOnesOwnRightsChangesThemForTheDatabasesOfThatCompanyOnly()
        PreferencesTests.LocalAdmin()
        p_strOnlineID(3) = "elsewhere"
        p_shoSeeRates(1) = 1
        p_shoSeeRates(3) = 1
        Dim prefs = PreferencesTests.Open()
        PreferencesTests.ClickItem(prefs, prefs.lstUsers, "admin")
        ' The signed-in user cannot be deleted.
        Assert.False(prefs.cmdDeleteUser.Enabled)
        ' Saving one's own rights updates the global for slot 1, which has this company's ID. Slot
        ' 3, with another ID, keeps 1, and the admin flag is unchanged.
        prefs.chkSeeRates.Checked = False
        CallPrivate(prefs, "cmdSaveUser_Click", prefs.cmdSaveUser, EventArgs.Empty)
        Assert.Equal("False", User("admin")("SeeRates").ToString())
        Assert.Equal(0, p_shoSeeRates(1))
        Assert.Equal(1, p_shoSeeRates(3))
        Assert.Equal(1, p_shoIsAdmin(1))
    End Sub

    <Fact>
    Public Sub AStuckUserIsLoggedOut()
        PreferencesTests.LocalAdmin()
        ' Dave is inserted as signed in, so Log Out is enabled for him.
        PreferencesTests.Execute("Users.mdb", "INSERT INTO Users (UserName, UserPassword, LoggedIn, OnlineID) VALUES ('dave', 'd', 'Yes', 'local')")
        Dim prefs = PreferencesTests.Open()
        PreferencesTests.ClickItem(prefs, prefs.lstUsers, "dave")
        Assert.True(prefs.cmdLogOut.Enabled)
        Using answers As New MessageAnswers("OK")
            CallPrivate(prefs, "cmdLogOut_Click", prefs.cmdLogOut, EventArgs.Empty)
            Assert.Equal({"dave has been logged out."}, answers.Messages)
        End Using
        ' Only the chosen user is logged out; the admin stays "Yes".
        Assert.Equal("No", User("dave")("LoggedIn"))
        Assert.Equal("Yes", User("admin")("LoggedIn"))
    End Sub

    <Fact>
    Public Sub ADeletedUsersAccountsGoToTheChosenUser()
        PreferencesTests.LocalAdmin()
        PreferencesTests.Execute("Users.mdb", "INSERT INTO Users (UserName, UserPassword, LoggedIn, OnlineID) VALUES ('erin', 'e', 'No', 'local')")
        ' E1 is assigned to erin, E2 names her as third reviewer, and A1 is not hers.
        PreferencesTests.Execute("DraraFenData.mdb", "INSERT INTO Judgment (AccountNumber, WhoAssigned, ReviewAssigned3) VALUES ('E1', 'erin', ''), ('E2', 'admin', 'erin'), ('A1', 'admin', '')")
        Dim prefs = PreferencesTests.Open()
        prefs.lstAssignDeleted.SelectedItem = "admin"
        ' A double-click takes the selected user as the one who receives the deleted user's
        ' records, shown in lblAssignDeleted.
        CallPrivate(prefs, "lstAssignDeleted_MouseDoubleClick", prefs.lstAssignDeleted, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.Equal("admin", prefs.lblAssignDeleted.Text)
        PreferencesTests.ClickItem(prefs, prefs.lstUsers, "erin")
        Using answers As New MessageAnswers("Yes")
            CallPrivate(prefs, "cmdDeleteUser_Click", prefs.cmdDeleteUser, EventArgs.Empty)
            Assert.Equal("Do you want to delete:  erin ?", answers.Messages(0))
        End Using
        Assert.Empty(Query("Users.mdb", "SELECT * FROM Users WHERE UserName = 'erin'").Rows)
        Dim rows = Query("DraraFenData.mdb", "SELECT AccountNumber, WhoAssigned, ReviewAssigned3 FROM Judgment ORDER BY AccountNumber")
        ' After the deletion both of erin's references point to admin: E1 becomes "E1:admin:" and
        ' E2 "E2:admin:admin". A1 is unchanged, and erin leaves the users list.
        Assert.Equal({"A1:admin:", "E1:admin:", "E2:admin:admin"}, rows.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(":", r.ItemArray)))
        Assert.DoesNotContain(prefs.lstUsers.Items.Cast(Of String)(), Function(s) s.EndsWith("#erin"))
    End Sub

    ' A client's ClientWatch sign-in: edits a save refuses stay on screen when another client is picked, to be saved
    ' once put right.
    <Fact>
    Public Sub ClientWatchEditsTheSaveRefusesAreKeptAndSavedOnceRight()
        PreferencesTests.LocalAdmin()
        PreferencesTests.Execute("DraraFenData.mdb", "UPDATE PreferencesOther SET CompanyUser = 'acme'; INSERT INTO Creditors (C_CreditorsIDName, IDNUMBER, OnlineID, UserName, CPassword) VALUES ('First', 'C1', 'local', 'first', 'pw1'), ('Second', 'C2', 'local', 'second', 'pw2')")
        Dim prefs = PreferencesTests.Open()
        ' The internet flag is set after opening, before the clients list is loaded.
        p_shoHasInternet = 1
        CallPrivate(prefs, "cmdCreditorsWith_Click", prefs.cmdCreditorsWith, EventArgs.Empty)
        PreferencesTests.ClickItem(prefs, prefs.lstAccess, "C1")
        prefs.txtClientPass.Text = "new pw"
        ' Picking C2 with an unsaved edit asks to save, answered Yes. The space in "new pw" is
        ' then refused, answered OK, and the screen stays on C1 with the edit kept, while the
        ' stored password is unchanged.
        Using answers As New MessageAnswers("Yes", "OK")
            PreferencesTests.ClickItem(prefs, prefs.lstAccess, "C2")
            Assert.Equal({"Do you want to save changes to first?", "You can only use A - Z and 0 - 9 in these fields!"}, answers.Messages)
        End Using
        Assert.Equal({"C1", "new pw"}, {prefs.txtCNumber.Text, prefs.txtClientPass.Text})
        Assert.True(prefs.lstAccess.Enabled And prefs.cmdCreditorsWith.Enabled)
        Assert.Equal("pw1", Query("DraraFenData.mdb", "SELECT CPassword FROM Creditors WHERE IDNUMBER = 'C1'").Rows(0)(0))
        prefs.txtClientPass.Text = "newpw1"
        ' Once corrected, the same edit saves through the client Save button.
        CallPrivate(prefs, "cmdSave1_Click", prefs.cmdSave1, EventArgs.Empty)
        Assert.Equal("newpw1", Query("DraraFenData.mdb", "SELECT CPassword FROM Creditors WHERE IDNUMBER = 'C1'").Rows(0)(0))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        PreferencesTests.Reset()
        ' Reset leaves p_shoTimer and p_shoSeeRates alone, so they are put back here.
        p_shoTimer = 1000
        For i = 1 To 5
            p_shoSeeRates(i) = 0
        Next
    End Sub

End Class
