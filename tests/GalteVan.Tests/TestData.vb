Imports Mono.Data.Sqlite

''' <summary>
''' A fresh data folder for each test, laid out as ./start lays it out (the program's C:\DraraFen\Path.mdb is
''' the file of that name in the folder: Mono takes the backslashes as part of the name), with every database
''' made from src/Data/*.sql, and the working folder set to it as the program runs.
''' </summary>
Module TestData

    Public ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))

    Private m_StartGlobals As Dictionary(Of FieldInfo, Object)

    ''' <summary>The program's globals as its start leaves them: each test begins from them, whatever the one before set.</summary>
    Private Sub ResetGlobals()
        Dim fields = GetType(RecoveryModule).GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
        If m_StartGlobals Is Nothing Then
            m_StartGlobals = fields.ToDictionary(Function(f) f, Function(f) CopyOf(f.GetValue(Nothing)))
        End If
        For Each pair In m_StartGlobals
            pair.Key.SetValue(Nothing, CopyOf(pair.Value))
        Next
        ' Today and tomorrow, as the splash sets them (the payment screen checks the system date against them).
        p_strTodaysDate(1) = CStr(Today)
        p_strTodaysDate(2) = CStr(Today.AddDays(1))
        p_strTodaysDate(3) = CStr(Today.AddDays(2))
    End Sub

    Private Function CopyOf(value As Object) As Object
        Return If(TypeOf value Is Array, DirectCast(value, Array).Clone(), value)
    End Function

    Public Function Fresh() As String
        ' What the last test left is finalized here, while the test's thread waits: native crashes (libgdiplus's
        ' Font finalizer, SQLite's close) were seen with the finalizer thread at work beside it.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        ResetGlobals()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "galtevan-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(strFolder, "c:\drarafen\application\application files"))
        Environment.CurrentDirectory = strFolder
        For Each pair In {"Path:Path", "Users:Users", "Main:DraraFenT1", "Main:DraraFenT2", "Main:DraraFenH",
                          "W:W", "M:M", "Contact1:Contact1", "Contact2:Contact2"}
            Dim parts = pair.Split(":"c)
            Using con As New SqliteConnection("Data Source=" & DataFile(parts(1) & ".mdb"))
                con.Open()
                Using cmd = con.CreateCommand()
                    cmd.CommandText = File.ReadAllText(Path.Combine(Repo, "src", "Data", parts(0) & ".sql"))
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Next
        Return strFolder
    End Function

    ''' <summary>The full name of a database file the program calls C:\DraraFen\strFile.</summary>
    Public Function DataFile(strFile As String) As String
        Return Path.Combine(Environment.CurrentDirectory, "C:\DraraFen\" & strFile)
    End Function

    ''' <summary>Rows of a query on one of the folder's databases, read with SQLite itself.</summary>
    Public Function Query(strFile As String, strSQL As String) As DataTable
        Dim table As New DataTable
        Using con As New SqliteConnection("Data Source=" & DataFile(strFile))
            con.Open()
            ' The command is disposed here, before its connection closes: Mono's adapter leaves it to the finalizer.
            Using cmd As New SqliteCommand(strSQL, con), da As New SqliteDataAdapter(cmd)
                da.Fill(table)
            End Using
        End Using
        Return table
    End Function

    ''' <summary>Calls a form's own private method, as its event handler or caller would.</summary>
    Public Function CallPrivate(target As Object, strName As String, ParamArray args() As Object) As Object
        Dim method = target.GetType().GetMethod(strName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            Return method.Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>
    ''' Answers the message boxes the program shows while it is alive: each box's text goes into Messages and the
    ''' next of the given buttons ("OK", "Yes", "No", ...) is clicked, the last one again once they run out.
    ''' Under Mono a message box is a MessageBox+MessageBoxForm in Application.OpenForms, its text in msgbox_text.
    ''' </summary>
    Public Class MessageAnswers
        Implements IDisposable
        Public ReadOnly Messages As New List(Of String)
        Private ReadOnly m_Buttons As New Queue(Of String)
        Private m_strLast As String = "OK"
        Private WithEvents m_Timer As New Timer With {.Interval = 50}

        Public Sub New(ParamArray strButtons() As String)
            For Each strButton In strButtons
                m_Buttons.Enqueue(strButton)
            Next
            m_Timer.Start()
        End Sub

        Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
            For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible).ToList()
                Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                If m_Buttons.Count > 0 Then m_strLast = m_Buttons.Dequeue()
                Dim button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = m_strLast)
                If button Is Nothing Then button = box.Controls.OfType(Of Button)().First()
                button.PerformClick()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Timer.Stop()
            m_Timer.Dispose()
        End Sub
    End Class

End Module
