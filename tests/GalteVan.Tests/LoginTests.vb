''' <summary>The login: sign-in against Users, the globals it sets, the upgrades, the hand-over to the host and the menu.</summary>
Public Class LoginTests
    Implements IDisposable

    ''' <summary>The program as ./start leaves it: the splash has run and the login stands.</summary>
    Friend Shared Function StartedLogin() As frmRPLogin
        ' Timer_Tick is called directly instead of waiting for the splash timer. Pump then lets
        ' the login it opens be shown.
        Dim splash As New frmRPSplashScreen
        splash.Show()
        CallPrivate(splash, "Timer_Tick", Nothing, EventArgs.Empty)
        Pump()
        ' Single throws if no login, or more than one, is open, so a form left by an earlier test
        ' fails here.
        Return Application.OpenForms.OfType(Of frmRPLogin)().Single()
    End Function

    ''' <summary>Lets the forms' Shown events run, as the message loop of the running program would.</summary>
    Friend Shared Sub Pump()
        ' One DoEvents can leave work behind when a handler opens another form, so several passes
        ' are made.
        For i = 1 To 20
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Types the user and password and clicks OK; returns the menu when the sign-in reached it.</summary>
    Friend Shared Function SignIn(login As frmRPLogin, strUser As String, strPassword As String) As frmRPMenu
        login.txtUserName.Text = strUser
        login.txtPassword.Text = strPassword
        login.cmdOk.PerformClick()
        Pump()
        ' SingleOrDefault gives Nothing when sign-in stopped short of the menu, which the
        ' wrong-password test relies on. It throws if two menus are open.
        Return Application.OpenForms.OfType(Of frmRPMenu)().SingleOrDefault()
    End Function

    <Fact>
    Public Sub ShippedUserSignsInAndTheMenuOpens()
        TestData.Fresh()
        Dim login = StartedLogin()
        Assert.True(login.cmdOk.Enabled)

        Dim menu = SignIn(login, "admin", "admin")

        Assert.NotNull(menu)
        ' A successful sign-in disposes the login.
        Assert.True(login.IsDisposed)
        Assert.Equal("Active Debtors / Creditors", menu.LabelHeader.Text)
        ' LoggedIn is stored as the text "Yes" or "No", not as a flag.
        Assert.Equal("Yes", Query("Users.mdb", "SELECT LoggedIn FROM Users WHERE UserName = 'admin'").Rows(0)(0))
        Assert.Equal("admin", p_strUserID(1))
        Assert.Equal(1, p_shoIsAdmin(1))
        Assert.Equal(1, p_shoDataBase)
        Assert.Equal(0, p_shoMultipleLogs)
        ' The host stands hidden behind the menu.
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmRPShutDown AndAlso Not f.Visible)
        Assert.Equal("Your Local Database #1", menu.lstNewAccount.Items(0))
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        TestData.Fresh()
        Dim login = StartedLogin()
        Using answers As New MessageAnswers("OK")
            ' No menu is returned, and the refusal message is among those answered.
            Assert.Null(SignIn(login, "admin", "nimda"))
            Assert.Contains("Invalid Password", answers.Messages)
        End Using
        Assert.False(login.IsDisposed)
        Assert.True(login.cmdOk.Enabled)
        ' A refused sign-in leaves LoggedIn at "No".
        Assert.Equal("No", Query("Users.mdb", "SELECT LoggedIn FROM Users WHERE UserName = 'admin'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub CancelEndsWithoutAHost()
        TestData.Fresh()
        Dim login = StartedLogin()
        login.cmdCancel.PerformClick()
        Pump()
        Assert.True(login.IsDisposed)
        ' After Cancel no form is visible and no host exists, not even a hidden one.
        Assert.Empty(Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible OrElse TypeOf f Is frmRPShutDown))
        Assert.Equal(1, p_shoSkipShutDown)
    End Sub

    <Fact>
    Public Sub RightsComeFromTheUsersRow()
        TestData.Fresh()
        ' The clerk row is written before the login starts. It sets SeeMain and SeeFind but no
        ' admin or add right, and its PreferencePassword should land in p_strPassword(1).
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile("Users.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = "INSERT INTO Users (UserName, UserPassword, LoggedIn, SeeMain, SeeFind, PreferencePassword) VALUES ('clerk', 'pw', 'No', 1, 1, 'pref')"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim menu = SignIn(StartedLogin(), "clerk", "pw")

        Assert.Equal(0, p_shoIsAdmin(1))
        Assert.Equal(0, p_shoAddAcc(1))
        Assert.Equal(1, p_shoSeeFind(1))
        Assert.Equal("pref", p_strPassword(1))
        ' No right to add: only the find list names the database.
        Assert.Equal(0, menu.lstNewAccount.Items.Count)
        Assert.Equal("Your Local Database #1", menu.lstFindAccount.Items(0))
    End Sub

    <Fact>
    Public Sub SignInRunsTheUpgrades()
        TestData.Fresh()
        Dim login = StartedLogin()
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile("Users.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                ' The marker column is dropped after the login is up but before sign-in, so only
                ' the sign-in can put it back.
                cmd.CommandText = "ALTER TABLE ProgramSettings DROP COLUMN UpdateDone20120813A"
                cmd.ExecuteNonQuery()
            End Using
        End Using

        Assert.NotNull(SignIn(login, "admin", "admin"))

        Dim columns = Query("Users.mdb", "PRAGMA table_info(ProgramSettings)").Rows.Cast(Of DataRow)().Select(Function(r) r("name").ToString).ToList
        Assert.Contains("UpdateDone20120813A", columns)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MenuTests.CloseAll()
    End Sub

End Class
