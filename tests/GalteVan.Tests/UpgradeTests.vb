''' <summary>The sign-in upgrades of the login, on the databases the splash made.</summary>
Public Class UpgradeTests
    Implements IDisposable

    ''' <summary>A started program: the splash has run and the login form stands, as after ./start.</summary>
    Private Function StartedLogin() As frmRPLogin
        ' Refreshes the data, shows the splash and runs its timer tick once by hand, so its work
        ' finishes without waiting on the timer. It then returns a new login form that is never
        ' shown.
        TestData.Fresh()
        Dim splash As New frmRPSplashScreen
        splash.Show()
        CallPrivate(splash, "Timer_Tick", Nothing, EventArgs.Empty)
        Return New frmRPLogin
    End Function

    <Fact>
    Public Sub SignInUpgradesRunToTheEnd()
        Dim login = StartedLogin()
        ' Runs each settings, main and backup upgrade in order. The test passes if none of them
        ' throws.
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
                ' Removes the JudgmentH table and the CreateJudgmentH column, so UpdateMainData4
                ' runs on a main database that lacks both.
                cmd.CommandText = "DROP TABLE JudgmentH; ALTER TABLE DBChanges DROP COLUMN CreateJudgmentH"
                cmd.ExecuteNonQuery()
            End Using
        End Using

        CallPrivate(login, "UpdateMainData4")

        ' The program's own statements, run through the login's own helpers on the main database.
        RunMain(login, "WriteMain", "INSERT INTO Judgment (AccountNumber, Satisfied, AwardDate) VALUES ('A1', TRUE, '" & CStr(CDate("3/4/2025")) & "');")
        RunMain(login, "WriteMain", "INSERT INTO JudgmentH SELECT Judgment.* FROM Judgment WHERE AccountNumber = 'A1';")
        Dim table As DataTable = RunMain(login, "ReadMain4", "SELECT * FROM JudgmentH;")

        ' Yes/no and date values copied into JudgmentH must read back as True and as the same
        ' date.
        Assert.Equal("True", table.Rows(0).Item("Satisfied").ToString)
        Assert.Equal(CDate("3/4/2025"), CDate(table.Rows(0).Item("AwardDate")))
    End Sub

    Private Function RunMain(login As frmRPLogin, strHelper As String, strSQL As String) As DataTable
        ' Puts the statement in the private m_strSQL, runs the named helper, then returns whatever
        ' m_recSelectMain4 holds. Only the read helper's result is used.
        GetType(frmRPLogin).GetField("m_strSQL", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(login, strSQL)
        CallPrivate(login, strHelper)
        Return GetType(frmRPLogin).GetField("m_recSelectMain4", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(login)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Class
