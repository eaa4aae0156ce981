Imports System.Data.OleDb

''' <summary>The sign-in upgrades of the login, on the databases the splash made.</summary>
Public Class UpgradeTests
    Implements IDisposable

    ''' <summary>A started program: the splash has run and the login form stands, as after ./start.</summary>
    Private Function StartedLogin() As frmRPLogin
        TestData.Fresh()
        Dim splash As New frmRPSplashScreen
        splash.Show()
        CallPrivate(splash, "Timer_Tick", Nothing, EventArgs.Empty)
        Return New frmRPLogin
    End Function

    <Fact>
    Public Sub SignInUpgradesRunToTheEnd()
        Dim login = StartedLogin()
        For Each strName In {"UpdateProgramSettings", "UpdateMainData3", "UpdateMainData4", "UpdateMainData5",
                             "UpdateBKData3", "UpdateBKData4", "UpdateBKData5"}
            CallPrivate(login, strName)
        Next
    End Sub

    <Fact>
    Public Sub HistoryCopyReadsBackYesNoAndDates()
        Dim login = StartedLogin()
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile("DraraFenData.mdb"))
            con.Open()
            Using cmd = con.CreateCommand()
                cmd.CommandText = "DROP TABLE JudgmentH; ALTER TABLE DBChanges DROP COLUMN CreateJudgmentH"
                cmd.ExecuteNonQuery()
            End Using
        End Using

        CallPrivate(login, "UpdateMainData4")

        Dim conMain As New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
        conMain.Open()
        Dim cmdMain As New OleDbCommand("", conMain)
        cmdMain.CommandText = "INSERT INTO Judgment (AccountNumber, Satisfied, AwardDate) VALUES ('A1', TRUE, '" & CStr(CDate("3/4/2025")) & "');"
        cmdMain.ExecuteNonQuery()
        cmdMain.CommandText = "INSERT INTO JudgmentH SELECT Judgment.* FROM Judgment WHERE AccountNumber = 'A1';"
        cmdMain.ExecuteNonQuery()
        Dim table As New DataTable
        Call New OleDbDataAdapter("SELECT * FROM JudgmentH;", conMain).Fill(table)
        conMain.Close()

        Assert.Equal("True", table.Rows(0).Item("Satisfied").ToString)
        Assert.Equal(CDate("3/4/2025"), CDate(table.Rows(0).Item("AwardDate")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
