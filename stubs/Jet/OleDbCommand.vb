' Stand-in for the Jet OLE DB provider (System.Data.OleDb): a command hands its statement, translated by
' JetSql, to SQLite through Mono.Data.Sqlite. Parameters are bound by position, as OLE DB binds them.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ''' <summary>Runs the statement and returns the number of rows it changed.</summary>
        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = MakeCommand("ExecuteNonQuery")
                If cmd Is Nothing Then Return 0
                Try
                    Dim intRows As Integer = cmd.ExecuteNonQuery()
                    ' A change to a table reports no rows, and the column types read so far are old.
                    If JetSql.IsDdl(cmd.CommandText) Then intRows = 0
                    Return intRows
                Catch ex As SqliteException
                    Throw JetSql.Failure(ex)
                Finally
                    If JetSql.IsDdl(cmd.CommandText) Then JetSql.ForgetColumns()
                End Try
            End Using
        End Function

        ' The SQLite command for this statement, or Nothing for a statement that has nothing to do here.
        Friend Function MakeCommand(ByVal strMethod As String) As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(strMethod & " requires an open and available Connection. The connection's current state is closed.")
            End If
            Try
                Return JetSql.MakeCommand(Connection, CommandText, Parameters.Values)
            Catch ex As SqliteException
                Throw JetSql.Failure(ex)
            End Try
        End Function

    End Class

    Public Class OleDbParameterCollection

        Friend ReadOnly Values As New List(Of Object)

        ' OLE DB ignores the name: the values fill the ? marks in the order they were added.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub

    End Class

End Namespace
