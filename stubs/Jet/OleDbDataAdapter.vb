' Stand-in for the Jet OLE DB provider (System.Data.OleDb): an adapter fills a DataTable from SQLite
' through Mono.Data.Sqlite, with the column types Jet gives (Yes/No as Boolean, Date/Time as Date).
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>
        ''' Adds the rows of the query to the table, adding the columns it lacks, and returns the number of
        ''' rows added. A closed connection is opened for the call and closed again, as the adapter does.
        ''' </summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim cnn As OleDbConnection = SelectCommand.Connection
            Dim blnOpened As Boolean = False
            If cnn IsNot Nothing AndAlso cnn.State = ConnectionState.Closed Then
                cnn.Open()
                blnOpened = True
            End If
            Try
                Using cmd As SqliteCommand = SelectCommand.MakeCommand("Fill"), rdr As SqliteDataReader = cmd.ExecuteReader()
                    Dim aryColumns(rdr.FieldCount - 1) As DataColumn
                    Dim setNames As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                    For intI As Integer = 0 To rdr.FieldCount - 1
                        ' A name met twice in one result gets a number, as the adapter does (OnlineID, OnlineID1).
                        Dim strName As String = rdr.GetName(intI)
                        Dim intN As Integer = 0
                        While setNames.Contains(If(intN = 0, strName, strName & intN))
                            intN += 1
                        End While
                        If intN > 0 Then strName = strName & intN
                        setNames.Add(strName)
                        If Not dataTable.Columns.Contains(strName) Then dataTable.Columns.Add(strName, rdr.GetFieldType(intI))
                        aryColumns(intI) = dataTable.Columns(strName)
                    Next
                    Dim intRows As Integer = 0
                    While rdr.Read()
                        Dim row As DataRow = dataTable.NewRow()
                        For intI As Integer = 0 To aryColumns.Length - 1
                            row(aryColumns(intI)) = ReadValue(rdr, intI)
                        Next
                        dataTable.Rows.Add(row)
                        row.AcceptChanges()
                        intRows += 1
                    End While
                    Return intRows
                End Using
            Catch ex As SqliteException
                Throw JetSql.Failure(ex)
            Finally
                If blnOpened Then cnn.Close()
            End Try
        End Function

        ' Mono.Data.Sqlite reads a Date/Time column only from ISO text; '' or other text that is no date
        ' reads as Null, and en-US text that is a date as that date.
        Private Shared Function ReadValue(ByVal rdr As SqliteDataReader, ByVal intI As Integer) As Object
            If rdr.IsDBNull(intI) Then Return DBNull.Value
            Try
                Return rdr.GetValue(intI)
            Catch ex As FormatException
                Dim datValue As Date
                If rdr.GetFieldType(intI) Is GetType(Date) AndAlso
                    Date.TryParse(rdr.GetString(intI), CultureInfo.GetCultureInfo("en-US"), DateTimeStyles.AllowWhiteSpaces, datValue) Then Return datValue
                Return DBNull.Value
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    ' Declared by the program (frmRPLicense) and never made or used.
    Public Class OleDbCommandBuilder
    End Class

End Namespace
