''' <summary>
''' The preferences screen reached from the menu after a sign-in: the menu's Preferences button, and a user made
''' there signing in with the rights given.
''' </summary>
Public Class PreferencesMenuTests
    Implements IDisposable

    <Fact>
    Public Sub AUserMadeInPreferencesSignsInWithTheRightsGiven()
        TestData.Fresh()
        Dim menu = LoginTests.SignIn(LoginTests.StartedLogin(), "admin", "admin")
        CallPrivate(menu, "cmdPreferences_Click", menu.cmdPreferences, EventArgs.Empty)
        LoginTests.Pump()
        Assert.True(menu.IsDisposed)
        Dim prefs = Application.OpenForms.OfType(Of frmRPPreferences)().Single()
        CallPrivate(prefs, "cmdNewUser_Click", prefs.cmdNewUser, EventArgs.Empty)
        prefs.txtUserName.Text = "carol"
        prefs.txtUserPassword.Text = "c1"
        prefs.chkAddAcc.Checked = True
        CallPrivate(prefs, "cmdSaveUser_Click", prefs.cmdSaveUser, EventArgs.Empty)
        prefs.cmdSave.PerformClick()
        LoginTests.Pump()
        menu = Application.OpenForms.OfType(Of frmRPMenu)().Single()

        ' Switch users: carol signs in, may add accounts, and is no administrator, so Preferences refuses her.
        Using answers As New MessageAnswers("Yes")
            menu.cmdReLog.PerformClick()
            LoginTests.Pump()
        End Using
        menu = LoginTests.SignIn(Application.OpenForms.OfType(Of frmRPLogin)().Single(), "carol", "c1")
        Assert.Equal("carol", p_strUserID(1))
        Assert.Equal(1, p_shoAddAcc(1))
        Assert.Equal(0, p_shoIsAdmin(1))
        Using answers As New MessageAnswers("OK")
            CallPrivate(menu, "cmdPreferences_Click", menu.cmdPreferences, EventArgs.Empty)
            Assert.Equal({"You do not have administrative privileges to enter this screen!"}, answers.Messages)
        End Using
        Assert.False(menu.IsDisposed)
        Assert.True(menu.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MenuTests.CloseAll()
        PreferencesTests.Reset()
    End Sub

End Class
