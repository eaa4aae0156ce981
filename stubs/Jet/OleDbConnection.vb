' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not have: a connection opens
' the file named by "Data Source=" in its connection string as an SQLite database (Mono.Data.Sqlite).
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private m_strConnectionString As String
        Friend Sqlite As SqliteConnection
        Friend FilePath As String

        ' Mono.Data.Sqlite closes a connection nobody closed from the finalizer thread, and SQLite's close there
        ' has corrupted the heap while the program ran on. So each open connection is held here, and the next
        ' Open closes, on the program's own thread, those whose OleDbConnection is gone.
        Private Shared ReadOnly s_Opened As New List(Of KeyValuePair(Of WeakReference, SqliteConnection))

        Public Sub New(ByVal connectionString As String)
            m_strConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String
            Get
                Return If(m_strConnectionString, "")
            End Get
            Set(ByVal value As String)
                m_strConnectionString = value
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return Sqlite.State
            End Get
        End Property

        ''' <summary>
        ''' Opens the database file as Jet does: a missing file, an empty connection string or a Data Source
        ''' that is no local file (a server, as for the licence server) throws.
        ''' </summary>
        Public Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            If ConnectionString = "" Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            Dim strSource As String = DataSource(ConnectionString)
            CloseDropped()
            Dim strFile As String = FindFile(strSource)
            If strFile Is Nothing Then Throw New Exception("Could not find file '" & strSource & "'.")
            ' A statement on a locked database waits up to 5 seconds (the commands' timeout) before it fails.
            Dim cnn As New SqliteConnection("Data Source=" & strFile & ";FailIfMissing=True;Default Timeout=5")
            Try
                cnn.Open()
            Catch ex As SqliteException
                cnn.Dispose()
                Throw JetSql.Failure(ex)
            End Try
            Sqlite = cnn
            FilePath = strFile
            SyncLock s_Opened
                s_Opened.Add(New KeyValuePair(Of WeakReference, SqliteConnection)(New WeakReference(Me), cnn))
            End SyncLock
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then
                SyncLock s_Opened
                    s_Opened.RemoveAll(Function(pair) pair.Value Is Sqlite)
                End SyncLock
                Sqlite.Dispose()
            End If
            Sqlite = Nothing
        End Sub

        Private Shared Sub CloseDropped()
            SyncLock s_Opened
                For Each pair As KeyValuePair(Of WeakReference, SqliteConnection) In s_Opened.FindAll(Function(p) Not p.Key.IsAlive)
                    pair.Value.Dispose()
                    s_Opened.Remove(pair)
                Next
            End SyncLock
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ' The value of the "Data Source" key; the other keys (provider, passwords) mean nothing here.
        Private Shared Function DataSource(ByVal strConnection As String) As String
            For Each strPart As String In strConnection.Split(";"c)
                Dim intEquals As Integer = strPart.IndexOf("="c)
                If intEquals > 0 AndAlso String.Equals(strPart.Substring(0, intEquals).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Return strPart.Substring(intEquals + 1).Trim()
                End If
            Next
            Return ""
        End Function

        ' The file is found as the program's own File and Dir calls find it under Mono: relative to the working
        ' folder, a backslash being part of the name (C:\DraraFen\Path.mdb is one file name there); where the
        ' exact name is missing each part of the path is matched without case, as Jet on Windows does.
        Private Shared Function FindFile(ByVal strSource As String) As String
            If strSource = "" Then Return Nothing
            Dim strPath As String = Path.Combine(Environment.CurrentDirectory, strSource)
            If File.Exists(strPath) Then Return strPath
            Dim strFound As String = "/"
            For Each strName As String In strPath.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
                If Not Directory.Exists(strFound) Then Return Nothing
                Dim strNext As String = Nothing
                For Each strEntry As String In Directory.GetFileSystemEntries(strFound)
                    If String.Equals(Path.GetFileName(strEntry), strName, StringComparison.OrdinalIgnoreCase) Then strNext = strEntry : Exit For
                Next
                If strNext Is Nothing Then Return Nothing
                strFound = strNext
            Next
            If File.Exists(strFound) Then Return strFound
            Return Nothing
        End Function

    End Class

End Namespace
