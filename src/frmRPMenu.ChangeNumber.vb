Imports System.Data.OleDb
Imports System.Management
Imports System.IO
Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Renames an account number in the database selected by RecoveryModule.p_shoDataBase. It reads
    ''' a list of table names, then checks the two text boxes and asks for confirmation. It checks
    ''' that the old number exists in Judgment and that the new one does not. It then updates
    ''' AccountNumber in each listed table, may log the change to RPSyncChangeA, and opens
    ''' frmRPAccount on the new number. Every early exit for bad input or a declined prompt calls
    ''' EnableButtons so the menu works again.
    ''' </summary>
    Private Sub ChangeNumber()
        ' The table list comes from the TableName column of RPSyncChangeA and is always read over
        ' the W connection, whatever database type is selected; every later statement goes through
        ' the per-type connections instead.
        Dim strSQLNumber As String = "SELECT TableName FROM RPSyncChangeA;"

        ' The W connection is reopened only when it is closed or broken; any other state, such as
        ' already open, is used as it is.
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If

        ' A new adapter is built on each call, so the previous value of m_daDataAdapterW is
        ' replaced rather than reused.
        m_daDataAdapterW = New OleDbDataAdapter(strSQLNumber, m_ConnectionW)

        ' Fill appends to a table that already has rows, so clearing first keeps table names from
        ' an earlier call out of this list.
        m_recSelectW.Clear()
        m_daDataAdapterW.Fill(m_recSelectW)

        Dim shoTableCount As Short
        ' VB array bounds are upper bounds, so this has Rows.Count + 1 slots. Slot 0 stays unused
        ' and names go into 1 through Rows.Count, matching the 1-based loop further down. With
        ' three rows the array has indexes 0 to 3, and 1 to 3 are filled.
        Dim strTable(m_recSelectW.Rows.Count) As String 'just for sql to change account  number
        ' Kept as the upper limit of the table-update loop; with zero rows the loop body never
        ' runs and only the sync log below can still be written.
        Dim shoCount As Short = m_recSelectW.Rows.Count

        If m_recSelectW.Rows.Count > 0 Then
            For shoTableCount = 0 To m_recSelectW.Rows.Count - 1
                ' Row i lands in slot i + 1. Trim drops padding so the name can go straight into
                ' the UPDATE text without stray spaces.
                strTable(shoTableCount + 1) = Trim(m_recSelectW.Rows(shoTableCount)("TableName").ToString)
            Next shoTableCount
        End If

        ' If either box is empty the call ends quietly with no message. This check comes after the
        ' table list is read, so that read still happens on an empty submit.
        If txtOldNumber.Text = "" Or txtNewNumber.Text = "" Then
            Call EnableButtons()
            Exit Sub
        End If

        ' Both numbers are trimmed and upper-cased, so " ab12" and "AB12" are the same number in
        ' every statement below, and the new number is always stored in upper case.
        Dim strOldNumber As String = Trim(UCase(txtOldNumber.Text))
        Dim strNewNumber As String = Trim(UCase(txtNewNumber.Text))
        ' Doubling apostrophes keeps the old number valid inside a single-quoted SQL literal; for
        ' example O'NEIL becomes O''NEIL. Only the WHERE clauses and the sync log use this escaped
        ' copy, while messages show the plain one.
        Dim strOldNumberSQL As String = Replace(strOldNumber, "'", "''")

        ' The prefix test runs on the upper-cased value, so "rps12" is refused as well as "RPS12";
        ' a number shorter than three characters can never match.
        If Microsoft.VisualBasic.Left(strOldNumber, 3) = "RPS" Then
            MsgBox("You can not change a 'RPS' account number.")
            txtNewNumber.Focus()
            Call EnableButtons()
            Exit Sub
        End If
        ' The same prefix rule applies to the new number, again after upper-casing, so a new
        ' number cannot begin with the reserved prefix in any letter case.
        If Microsoft.VisualBasic.Left(strNewNumber, 3) = "RPS" Then
            MsgBox("You can not use a 'RPS' in your new account number.")
            txtNewNumber.Focus()
            Call EnableButtons()
            Exit Sub
        End If

        ' InStr returns the 1-based position or 0, so a # anywhere in the new number, first
        ' character included, ends the call.
        If InStr(strNewNumber, "#") > 0 Then
            MsgBox("You can not use a '#' sign in your new account number.")
            txtNewNumber.Focus()
            Call EnableButtons()
            Exit Sub
        End If

        ' The new number is put into every later statement without escaping. Refusing apostrophes
        ' here is what keeps its quoted literal intact in the probe, the table updates and the
        ' sync log.
        If InStr(strNewNumber, "'") > 0 Then
            MsgBox("You can not use an Apostrophe ( ' ) sign in your new account number.")
            txtNewNumber.Focus()
            Call EnableButtons()
            Exit Sub
        End If

        Dim strMessage As String
        Dim strAppName As String
        Dim shoStyle As MsgBoxStyle
        Dim ans As MsgBoxResult

        ' For old A1 and new B2 the prompt reads: Change AccountNumber  'A1'  to  'B2' ?
        strMessage = "Change AccountNumber  '" & strOldNumber & "'" & "  to  '" & strNewNumber & "'" & " ?"
        shoStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical
        strAppName = "Change AccountNumber?"

        ' Only an explicit No stops here; Yes carries on to the database work, and nothing has
        ' been written before this point.
        ans = MsgBox(strMessage, shoStyle, strAppName)
        If ans = MsgBoxResult.No Then
            Call EnableButtons()
            Exit Sub
        End If

        ' The wait cursor stays until one of the exits resets it to Default. The error-message
        ' exits further down leave without resetting it and without calling EnableButtons.
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'now update judgments 
        strSQLNumber = "UPDATE Judgment SET AccountNumber = '" & strOldNumberSQL & "'"
        ' This UPDATE sets AccountNumber to the value it already has, so it changes no data. It is
        ' run only for the affected-row count from ExecuteNonQuery, which tells whether the old
        ' number exists in Judgment.
        strSQLNumber = strSQLNumber & " WHERE AccountNumber = '" & strOldNumberSQL & "'"
        ' For database types above 1, the match is narrowed to rows with this OnlineID, and the
        ' statement gets its closing semicolon here; type 1 adds its semicolon inside its own case
        ' instead.
        If RecoveryModule.p_shoDataBase > 1 Then
            strSQLNumber = strSQLNumber & " AND OnlineID = '" & RecoveryModule.p_strID & "';"
        End If

        ' Holds the probe's affected-row count. It stays 0 when p_shoDataBase is outside 1 to 5,
        ' since no case runs, and the old number is then reported as missing.
        Dim shoRows As Short

        Select Case RecoveryModule.p_shoDataBase
            ' Type 1 runs on m_command with no Try, so an exception here is not caught in this
            ' method and none of the retry logic applies.
            Case 1
                strSQLNumber = strSQLNumber & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQLNumber
                ' ExecuteNonQuery returns the number of rows the UPDATE matched, even though their
                ' values do not change, and that count is the existence test.
                shoRows = m_command.ExecuteNonQuery()
            ' Types 2 to 5 follow one pattern, each with its own connection and command. Each
            ' reconnects if closed or broken, runs the statement, and on certain failures retries
            ' once.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQLNumber
                Try
                    shoRows = m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    ' Only exceptions whose message contains one of these three phrases are
                    ' retried. The phrases are compared after upper-casing the message. Any other
                    ' exception goes straight to the error message and exit.
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        ' Waits p_shoTimer * 7 milliseconds before the single retry. With
                        ' p_shoTimer at 500 that is 3500 ms, and the form does not respond during
                        ' the wait.
                        Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                        Try
                            ' The same CommandText is run again on the same command object. A
                            ' second failure is not checked for the three phrases, so any
                            ' exception here ends the method.
                            shoRows = m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            ' The message shows Err.Number, the exception text and its stack
                            ' trace. The method then exits with nothing more run, and the menu
                            ' buttons are not re-enabled.
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        ' Reached for failures that are not one of the three retryable kinds;
                        ' there is no second attempt.
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' Same reconnect, run and single-retry pattern as type 2, on the DB3 connection and
            ' command.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = strSQLNumber
                Try
                    shoRows = m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                        Try
                            shoRows = m_commandDB3.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' Same pattern again, on the DB4 connection and command.
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = strSQLNumber
                Try
                    shoRows = m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                        Try
                            shoRows = m_commandDB4.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' Same pattern, on the DB5 connection and command.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = strSQLNumber
                Try
                    shoRows = m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                        Try
                            shoRows = m_commandDB5.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
        End Select

        'check if old account number does not exist
        If shoRows = 0 Then
            ' Nothing has been changed at this point, because the probe left every value as it
            ' was, so stopping here is harmless. The cursor is reset before the buttons are
            ' re-enabled.
            MsgBox("Old Case Number " & strOldNumber & " Does Not Exists")
            Cursor.Current = System.Windows.Forms.Cursors.Default
            Call EnableButtons()
            Exit Sub
        End If

        'check if new account number already exists
        shoRows = 0
        ' A second no-op probe, this time on the new number. A count above 0 means the new number
        ' is already used in Judgment, and the rename is refused below. The new number is
        ' unescaped here and depends on the apostrophe check above.
        strSQLNumber = "UPDATE judgment SET AccountNumber = '" & strNewNumber & "'"
        strSQLNumber = strSQLNumber & " WHERE AccountNumber = '" & strNewNumber & "'"
        ' Uses the same OnlineID narrowing as the first probe, so for types above 1 the new number
        ' is checked only within this OnlineID.
        If RecoveryModule.p_shoDataBase > 1 Then
            strSQLNumber = strSQLNumber & " AND OnlineID = '" & RecoveryModule.p_strID & "';"
        End If

        ' This dispatch mirrors the first probe, except that type 1 also runs this probe on the
        ' m_command1 connection when p_shoUseBK is 1.
        Select Case RecoveryModule.p_shoDataBase
            Case 1
                strSQLNumber = strSQLNumber & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQLNumber
                shoRows = m_command.ExecuteNonQuery()
                ' The result from the m_command1 connection is not read. Only shoRows from the
                ' main connection decides whether the new number is taken.
                If RecoveryModule.p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQLNumber
                    Call m_command1.ExecuteNonQuery()
                End If
            ' Same reconnect, run and single-retry pattern as in the first probe, on the DB2
            ' objects.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQLNumber
                Try
                    shoRows = m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                        Try
                            shoRows = m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' Same pattern, on the DB3 connection and command.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = strSQLNumber
                Try
                    shoRows = m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                        Try
                            shoRows = m_commandDB3.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' Same pattern, on the DB4 connection and command.
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = strSQLNumber
                Try
                    shoRows = m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                        Try
                            shoRows = m_commandDB4.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' Same pattern, on the DB5 connection and command.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = strSQLNumber
                Try
                    shoRows = m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                        Try
                            shoRows = m_commandDB5.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' Getting past this check with 0 means the old number exists and the new one is free, so
        ' the table updates can start.
        If shoRows > 0 Then
            MsgBox("New Account Number " & strNewNumber & " Already Exists")
            Cursor.Current = System.Windows.Forms.Cursors.Default
            Call EnableButtons()
            Exit Sub
        End If

        ' did not already exist so now update all tbales
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' DoEvents lets the form handle pending messages, such as repainting with the wait cursor,
        ' before the loop below keeps the UI thread busy.
        System.Windows.Forms.Application.DoEvents()
        Dim shoCounter As Short

        ' Walks slots 1 to shoCount of strTable and runs one UPDATE per listed table. The table
        ' name goes into the statement unquoted, so it must be a plain table name exactly as
        ' stored in TableName.
        For shoCounter = 1 To shoCount
            strSQLNumber = "UPDATE " & strTable(shoCounter)
            ' Each listed table needs an AccountNumber column, and for types above 1 also an
            ' OnlineID column; otherwise the statement throws. For type 1 that exception is not
            ' caught here.
            strSQLNumber = strSQLNumber & " SET AccountNumber = '" & strNewNumber & "'"
            strSQLNumber = strSQLNumber & " WHERE AccountNumber = '" & strOldNumberSQL & "'"
            If RecoveryModule.p_shoDataBase > 1 Then
                strSQLNumber = strSQLNumber & " AND OnlineID = '" & RecoveryModule.p_strID & "';"
            End If
            ' No transaction is used in this method. An exit part way through the loop leaves
            ' earlier tables renamed and later ones still on the old number.
            Select Case RecoveryModule.p_shoDataBase
                ' For type 1 each update is also run on the m_command1 connection when p_shoUseBK
                ' is 1. This keeps that second database in step with the main one.
                Case 1
                    strSQLNumber = strSQLNumber & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQLNumber
                    ' Affected-row counts are ignored in this loop, so a table with no rows for
                    ' the old number is simply passed over.
                    Call m_command.ExecuteNonQuery()
                    If RecoveryModule.p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQLNumber
                        Call m_command1.ExecuteNonQuery()
                    End If
                ' Same reconnect, run and single-retry pattern, applied to each table in turn; a
                ' failed retry stops the loop at this table.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQLNumber
                    Try
                        Call m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                            Try
                                Call m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' Same per-table pattern, on the DB3 connection and command.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQLNumber
                    Try
                        Call m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                            Try
                                Call m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' Same per-table pattern, on the DB4 connection and command.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQLNumber
                    Try
                        Call m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                            Try
                                Call m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' Same per-table pattern, on the DB5 connection and command.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQLNumber
                    Try
                        Call m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                            Try
                                Call m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select
        Next shoCounter

        ' The change is logged to RPSyncChangeA when p_shoHasOnline is 1 or the type is above 1.
        ' For type 1 it is therefore logged only when p_shoHasOnline is 1.
        If RecoveryModule.p_shoHasOnline = 1 Or RecoveryModule.p_shoDataBase > 1 Then
            ' The logged row holds the escaped old number, the new number and p_strID. For A1 to
            ' B2 the values part reads ('A1','B2', followed by p_strID in quotes.
            strSQLNumber = "INSERT INTO RPSyncChangeA (OldAccountNumber, NewAccountNumber, OnlineID"
            strSQLNumber = strSQLNumber & ") VALUES ("
            strSQLNumber = strSQLNumber & "'" & strOldNumberSQL & "',"
            strSQLNumber = strSQLNumber & "'" & strNewNumber & "',"
            strSQLNumber = strSQLNumber & " '" & RecoveryModule.p_strID & "'"
            strSQLNumber = strSQLNumber & ");"

            Select Case RecoveryModule.p_shoDataBase
                ' Unlike the updates above, type 1 builds no OnlineID clause here, because the ID
                ' is an inserted column. The log goes to the main connection and, when p_shoUseBK
                ' is 1, to the m_command1 connection too.
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQLNumber
                    Call m_command.ExecuteNonQuery()
                    If RecoveryModule.p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQLNumber
                        Call m_command1.ExecuteNonQuery()
                    End If
                ' Same reconnect, run and single-retry pattern as the table updates. A failure
                ' here leaves every table already renamed but the change unlogged.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQLNumber
                    Try
                        Call m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                            Try
                                Call m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' Same logging pattern, on the DB3 connection and command.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQLNumber
                    Try
                        Call m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                            Try
                                Call m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' Same logging pattern, on the DB4 connection and command.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQLNumber
                    Try
                        Call m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                            Try
                                Call m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' Same logging pattern, on the DB5 connection and command.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQLNumber
                    Try
                        Call m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep((RecoveryModule.p_shoTimer * 7))
                            Try
                                Call m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace &
                                   "     Please contact support at support@softwarevendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select

        End If

        'done with account number change
        txtOldNumber.Text = ""
        ' Both boxes are emptied so the same pair cannot be submitted again from this form after
        ' the rename has been applied.
        txtNewNumber.Text = ""

        ' Restores the normal cursor on the success path, before the account form is opened.
        Cursor.Current = System.Windows.Forms.Cursors.Default
        ' The new, upper-cased number becomes the shared current account before frmRPAccount is
        ' shown, so that form sees the renamed account.
        RecoveryModule.p_strAccountNumber = strNewNumber


        ' Connections are closed before frmRPAccount is shown. Any exception from closing or
        ' showing is handled as a missing report runtime.
        Try
            Call CloseConnections()
            frmRPAccount.Show()
        Catch ex As Exception
            ' The user is told that a runtime download will start and how to run the saved file.
            MsgBox("There is a problem loading Crystal Reports. RecoveryPro will direct you to a Crystal Report Runtime download. Select ‘Run’ if it is one of the options given. If not, select ‘Save’ and save the CRRuntime_12_2_mlb.exe file on your computer where you can find it (like on your desktop). After the download is complete, run the program from the saved location. If you get this error more than once, please contact:  support@softwarevendor.example", MsgBoxStyle.Information)
            Try
                ' Process.Start hands the download address to the system's default handler. The
                ' next message box waits until the user confirms the install is done, then the
                ' same close-and-show is tried again.
                Call Process.Start("http://www.softwarevendor.example/downloads/CRRuntime_12_2_mlb.exe")
                MsgBox("Click 'OK' AFTER the Crystal Reports Runtime download and install is complete!", MsgBoxStyle.Information)

                Call CloseConnections()
                frmRPAccount.Show()
            Catch exc2 As Exception
                ' If starting the download or the second show attempt throws, both timers are
                ' stopped, connections closed and frmRPShutDown closed. The method then exits
                ' without reaching Me.Close below.
                MsgBox("There was an error starting the Crystal Report Runtime download. Go to http://www.softwarevendor.example/software.html and attempt to run the Crystal Reports Runtime download from there. RecoveryPro will not close!", MsgBoxStyle.Critical)
                TimerUser.Enabled = False
                TimerSync.Enabled = False
                Call CloseConnections()
                frmRPShutDown.Close()
                Exit Sub
            End Try
        End Try

        ' Only reached after frmRPAccount was shown on the first or second try. m_shoWhereToGo is
        ' set to 1 just before this form closes.
        m_shoWhereToGo = 1
        Me.Close()
    End Sub

End Class
