''' <summary>The start: the splash reads Path and Users, makes the main and backup databases and hands over to the login.</summary>
Public Class StartTests
    Implements IDisposable

    Private Function RunSplash() As frmRPSplashScreen
        Dim splash As New frmRPSplashScreen
        splash.Show()
        Return splash
    End Function

    <Fact>
    Public Sub SplashHandsOverToTheLoginAndTheDatabasesExist()
        TestData.Fresh()
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile("DraraFenT1.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = "INSERT INTO Judgment (AccountNumber, DebtPool) VALUES ('A1', '1')"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim splash = RunSplash()
        CallPrivate(splash, "Timer_Tick", Nothing, EventArgs.Empty)

        Assert.True(splash.IsDisposed)
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmRPLogin AndAlso f.Visible)
        Assert.True(File.Exists(DataFile("DraraFenData.mdb")))
        Assert.True(File.Exists(DataFile("DraraFenBK.mdb")))
        ' The splash's upgrade of the main database (copied from its template) ran to its every-start clean-up.
        Assert.Equal("Main", Query("DraraFenData.mdb", "SELECT DebtPool FROM Judgment WHERE AccountNumber = 'A1'").Rows(0)(0))
        ' Path lacked the screen columns: the splash added them.
        Dim columns = Query("Path.mdb", "PRAGMA table_info(Path)").Rows.Cast(Of DataRow)().Select(Function(r) r("name").ToString).ToList
        Assert.Contains("WhatHeight", columns)
        Assert.Contains("WidthPer", columns)
        ' The demo start date is stamped on the first start.
        Assert.NotEqual("1/1/2000", Query("Users.mdb", "SELECT StartDate FROM ProgramSettings").Rows(0)(0).ToString)
    End Sub

    <Fact>
    Public Sub SplashCopiesTheTemplateOnlyWhenTheMainDatabaseIsMissing()
        TestData.Fresh()
        File.Copy(DataFile("DraraFenT1.mdb"), DataFile("DraraFenData.mdb"))
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile("DraraFenData.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = "CREATE TABLE KeepMe (x Integer)"
                cmd.ExecuteNonQuery()
            End Using
        End Using

        RunSplash().Close()

        Assert.Equal(0, Query("DraraFenData.mdb", "SELECT * FROM KeepMe").Rows.Count)
        Assert.True(File.Exists(DataFile("DraraFenBK.mdb")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
