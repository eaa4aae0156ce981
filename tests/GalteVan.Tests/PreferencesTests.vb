Imports Mono.Data.Sqlite

''' <summary>
''' The preferences screen as the menu's Preferences button opens it: the admin and password gate, and the
''' settings of each tab saved and read back.
''' </summary>
Public Class PreferencesTests
    Implements IDisposable

    Friend Shared Sub Execute(strFile As String, strSQL As String)
        Using con As New SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = strSQL
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A fresh data folder as the splash leaves it; the signed-in user administers the local database.</summary>
    Friend Shared Sub LocalAdmin()
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        File.Copy(DataFile("DraraFenT2.mdb"), DataFile("DraraFenBK.mdb"))
        Execute("Users.mdb", "INSERT INTO Users (UserName, UserPassword, LoggedIn, Admin, OnlineID) VALUES ('admin', 'a', 'Yes', 1, 'local')")
        p_strOnlineID(1) = "local"
        p_strCompanyID = "local"
        p_shoIsAdmin(1) = 1
        p_strUserID(1) = "admin"
        p_strPassword(1) = ""
        p_shoUseBK = 0
        p_shoDontCloseMain = 0
    End Sub

    ''' <summary>Opens the screen as the menu does and lets its Shown run the loader.</summary>
    Friend Shared Function Open() As frmRPPreferences
        Dim prefs As New frmRPPreferences
        prefs.Show()
        Application.DoEvents()
        Return prefs
    End Function

    <Fact>
    Public Sub CompanyInformationIsSavedAndShownAgain()
        LocalAdmin()
        Dim prefs = Open()
        Assert.True(prefs.cmdSave.Enabled)
        prefs.txtCompanyName.Text = "Acme Recovery"
        prefs.txtCompanyContact.Text = "Ann O'Hara"
        prefs.cmdSave.PerformClick()
        Assert.True(prefs.IsDisposed)
        Dim row = Query("DraraFenData.mdb", "SELECT Company_Name, Company_Contact FROM CompanyInfo").Rows(0)
        Assert.Equal("Acme Recovery", row("Company_Name"))
        Assert.Equal("Ann O'Hara", row("Company_Contact"))
        prefs = Open()
        Assert.Equal("Ann O'Hara", prefs.txtCompanyContact.Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        For i = 1 To 5
            p_strOnlineID(i) = Nothing
            p_shoIsAdmin(i) = 0
            p_strUserID(i) = Nothing
            p_strPassword(i) = Nothing
        Next
        p_strCompanyID = Nothing
        p_shoDataBase = 0
        p_shoDontCloseMain = 0
        p_shoUseBK = 0
        p_strFromScreen = Nothing
    End Sub

End Class
