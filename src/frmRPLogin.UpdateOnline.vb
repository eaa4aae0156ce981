Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Brings the database chosen by m_shoUpdateOnline up to the current schema. Each step reads a
    ''' marker column, and any failure of that read counts as "update pending", so the matching
    ''' UpdateOnlineN routine runs. The read's rows are never looked at: an empty DBChanges table
    ''' still counts as "done" as long as the column exists. Steps run in a fixed order, and an Exit
    ''' Sub in the table-creation part skips every later step, including the uploads at the end.
    ''' </summary>
    Private Sub UpdateOnline()

        ' Advancing the bar and wrapping to 0 once past m_shoBarMax keeps Value inside the bar's
        ' range, because ProgressBar throws when Value exceeds its Maximum. The method advances
        ' the counter nine times, so it wraps when m_shoBarMax is smaller than that. For example,
        ' with m_shoBarMax = 5 and a start of 4, the values go 5, 0, 1, 2, ...
        m_shoStatusBar = m_shoStatusBar + 1
        ' The comparison is strict, so m_shoBarMax itself is a legal bar value and only the value
        ' one above it wraps. If the counter arrives at 3 with m_shoBarMax = 10, the increment
        ' above makes it 4 and no wrap happens.
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ' The counter is not a local, so it keeps its value across calls of this method and the
        ' bar continues from wherever an earlier run left it.
        ProgressBar1.Value = m_shoStatusBar
        ' Refresh repaints the bar at once. Without it the new Value would not show until paint
        ' messages are handled, and this blocking method only lets them through at the DoEvents
        ' calls.
        ProgressBar1.Refresh()
        ' Set again before every step. The work runs synchronously on the UI thread, and the
        ' DoEvents that follows pumps messages, so the wait cursor has to be reasserted each time.
        Cursor.Current = Cursors.WaitCursor

        ' Lets the form repaint the bar and handle messages between the blocking database calls.
        ' User input can also be processed here while the update is only part done.
        Application.DoEvents()


        ' Building the adapter, reopening the connection and the Fill all sit inside this Try. An
        ' exception from any of them, not only from the SELECT itself, sends control to the CREATE
        ' TABLE branch below.
        Try
            ' First probe for the tracking table. If this select fails for any reason, not only a
            ' missing table, the catch below tries to create DBChanges.
            m_strSQL = "SELECT AutoNumber FROM DBChanges;"
            ' m_shoUpdateOnline picks one of five connection/command pairs. Every block in this
            ' method repeats the same five-way switch, so a new database slot must be added to all
            ' of them.
            Select Case m_shoUpdateOnline
                ' Only the values 1 to 5 are handled. For any other value no adapter is built, the
                ' Fill below runs whatever m_daDataAdapterR already holds, and the create branch
                ' issues no command at all.
                Case (1)
                    ' A Closed or Broken connection is reopened before use. If it is still Closed
                    ' afterwards, the method stops here and nothing later runs for this database.
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        ' The reopen routine's effect is judged only by reading State again on the
                        ' next lines. Nothing it returns, if anything, is used here.
                        GetConnectionDB1()
                    End If
                    ' Only Closed ends the method. A connection in any other state, including one
                    ' still Broken, passes this test and is left for the Fill to accept or reject.
                    If m_ConnectionDB1.State = ConnectionState.Closed Then
                        ' Leaving here ends UpdateOnline with no message, no further bar ticks,
                        ' and none of the marker steps or uploads.
                        Exit Sub
                    End If
                    ' A new adapter is built for every probe with the SELECT text bound in at
                    ' construction, so later reassignments of m_strSQL do not change what this
                    ' adapter runs.
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                ' Slots 2 to 5 repeat slot 1 line for line. They differ only in the connection
                ' field and the reopen routine used.
                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    ' Same Closed test as slot 1. A Broken connection that the reopen did not
                    ' repair still goes on to the Fill.
                    If m_ConnectionDB2.State = ConnectionState.Closed Then
                        Exit Sub
                    End If
                    ' The adapter field is shared by all slots and all probes, so each assignment
                    ' replaces the previous adapter and only the most recent one is reachable
                    ' afterwards.
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                ' Slot 3 follows the same reopen, Closed exit and adapter build, using
                ' m_ConnectionDB3 and GetConnectionDB3.
                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    If m_ConnectionDB3.State = ConnectionState.Closed Then
                        Exit Sub
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    If m_ConnectionDB4.State = ConnectionState.Closed Then
                        Exit Sub
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                ' Slot 5 is the last handled value. No Case Else follows, so an unmatched slot
                ' number builds no adapter here.
                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    If m_ConnectionDB5.State = ConnectionState.Closed Then
                        Exit Sub
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            ' Fill adds rows to what is already in m_recSelectR. Clearing first stops rows from an
            ' earlier probe from building up in the shared result table.
            m_recSelectR.Clear()
            ' Throws if the table or column is missing. That exception is the only signal this
            ' method uses.
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            ' The identity column gives the table a primary key. No marker columns exist yet;
            ' later steps add them one at a time with ALTER TABLE.
            m_strSQL = "CREATE TABLE DBChanges (AutoNumber Numeric IDENTITY(1,1) PRIMARY KEY"
            ' The statement is built in two pieces. Joined, it creates the table with its single
            ' identity key column and nothing else.
            m_strSQL = m_strSQL & ");"
            ' The create runs through the slot's command object rather than an adapter. The
            ' CommandText set below stays on that object after this method moves on.
            Select Case m_shoUpdateOnline
                Case (1)
                    ' The reopen is attempted again here, but unlike the probe, a connection that
                    ' stays Closed does not end the method at this point.
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    ' CommandText is assigned before the Open test, so the command holds the
                    ' CREATE text even when the test fails. A slot 1 connection that is not Open
                    ' then skips the create silently and moves on to the DBChanges1 step with no
                    ' table made.
                    m_commandDB1.CommandText = m_strSQL
                    ' Only this slot checks for Open before executing. The other four slots
                    ' execute the create whatever state the reopen left.
                    If m_ConnectionDB1.State = ConnectionState.Open Then
                        ' The inner Try lets the failure be sorted by its message text before the
                        ' code chooses between one retry and ending the method.
                        Try
                            ' ExecuteNonQuery runs the DDL. The affected-row count it returns
                            ' means nothing for a CREATE TABLE and is discarded.
                            m_commandDB1.ExecuteNonQuery()
                        Catch ex2 As Exception
                            ' Only network, lock and timeout errors get one more attempt, matched
                            ' by text in the provider's message; UCase makes the match
                            ' case-insensitive. Any other error, such as the table already
                            ' existing, shows the message and ends the method.
                            If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' Blocks the UI thread for p_shoTimer * 7 milliseconds before the
                                ' single retry. For example, p_shoTimer = 1000 gives a 7000 ms (7
                                ' s) pause with no repainting.
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                ' The retry reuses the same command and text. Nothing is reopened
                                ' between the two attempts.
                                Try
                                    ' A successful retry leaves the Select normally, and the
                                    ' method continues to the DBChanges1 step exactly as if the
                                    ' first attempt had worked.
                                    m_commandDB1.ExecuteNonQuery()
                                Catch ex3 As Exception
                                    ' The retry also failed. The error is shown and the whole
                                    ' method ends, so the later updates and uploads are skipped
                                    ' for this login.
                                    MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    ' Exit Sub inside the nested Catch leaves the method at once.
                                    ' The bar and cursor keep whatever was last set, and no later
                                    ' Try runs.
                                    Exit Sub
                                End Try
                            Else
                                ' Err.Number reflects the exception caught by the enclosing Catch,
                                ' because VB fills the Err object on entry to a Catch block.
                                ' Trim(Str(...)) strips the leading space Str adds to a
                                ' non-negative number, so 5 becomes " 5" and then "5".
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                ' An error that matches none of the three texts gets no retry and
                                ' ends the method after the message.
                                Exit Sub
                            End If
                        End Try
                    End If
                ' Slots 2 to 5 run the create without first testing for Open. A connection the
                ' reopen left Closed therefore surfaces as an ex2 exception and goes through the
                ' same text match.
                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = m_strSQL
                    Try
                        ' Slot 2's create runs inside its own Try, so its failure can be
                        ' classified before the code decides whether to retry or stop.
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex2 As Exception
                        ' Or here does not short-circuit, so all three InStr calls run every time.
                        ' InStr returns 0 when the text is absent, which is why each test is > 0.
                        If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The pause and single retry follow the slot 1 pattern exactly, with
                            ' m_commandDB2 in place of m_commandDB1.
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                ' This is the only retry for slot 2. No further attempt follows,
                                ' whatever it returns.
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex3 As Exception
                                ' The first and second failures are reported with the same
                                ' wording. They differ only in whose message and stack trace are
                                ' shown.
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Slot 3 repeats slot 2 with m_ConnectionDB3, GetConnectionDB3 and m_commandDB3.
                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = m_strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex2 As Exception
                        If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    ' The SQL text set at the top of this Catch is shared, so every slot's command
                    ' receives the identical CREATE statement.
                    m_commandDB4.CommandText = m_strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex2 As Exception
                        If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' With no Case Else, any slot number other than 1 to 5 leaves DBChanges uncreated,
                ' and control passes on to the DBChanges1 probe.
                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = m_strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex2 As Exception
                        If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex3 As Exception
                                ' For slot 5, a failed retry ends the method just as it does for
                                ' slots 1 to 4.
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select
        End Try

        ' This block is reached whether DBChanges already existed or was just created, but only if
        ' the first block did not end the method.
        Try
            ' Same probe-then-create pattern for the second tracking table, DBChanges1. Steps that
            ' keep their markers there, such as the one probing DBChanges1 further down, need it
            ' to exist first.
            m_strSQL = "SELECT AutoNumber FROM DBChanges1;"
            Select Case m_shoUpdateOnline
                ' The DBChanges1 probe for slot 1 is built exactly like the DBChanges probe,
                ' against the same connection.
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    ' As in the DBChanges probe, a connection still Closed after the reopen ends
                    ' the method before any marker step runs.
                    If m_ConnectionDB1.State = ConnectionState.Closed Then
                        Exit Sub
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    If m_ConnectionDB2.State = ConnectionState.Closed Then
                        Exit Sub
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    If m_ConnectionDB3.State = ConnectionState.Closed Then
                        Exit Sub
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    If m_ConnectionDB4.State = ConnectionState.Closed Then
                        Exit Sub
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    If m_ConnectionDB5.State = ConnectionState.Closed Then
                        Exit Sub
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            ' The result table is cleared again, so the DBChanges probe's rows do not sit
            ' alongside this probe's rows.
            m_recSelectR.Clear()
            ' A throw here sends control to the CREATE TABLE DBChanges1 branch. Whatever rows come
            ' back are never inspected.
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            ' Failure handling matches the DBChanges creation above: one delayed retry for
            ' network, lock or timeout errors, otherwise the message is shown and the method
            ' stops.
            m_strSQL = "CREATE TABLE DBChanges1 (AutoNumber Numeric IDENTITY(1,1) PRIMARY KEY"
            ' Joined, this text differs from the DBChanges create only in the table name, so both
            ' tables start with the same identity key column.
            m_strSQL = m_strSQL & ");"
            Select Case m_shoUpdateOnline
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        ' Reopen again before the DBChanges1 create, since the failed probe may
                        ' have left the connection in any state.
                        GetConnectionDB1()
                    End If
                    m_commandDB1.CommandText = m_strSQL
                    ' As for DBChanges, only slot 1 guards the create behind an Open check. A slot
                    ' 1 connection that is not Open skips the create without any message.
                    If m_ConnectionDB1.State = ConnectionState.Open Then
                        Try
                            m_commandDB1.ExecuteNonQuery()
                        Catch ex2 As Exception
                            If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB1.ExecuteNonQuery()
                                Catch ex3 As Exception
                                    MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' Slots 2 to 5 run the DBChanges1 create unguarded, the same way they ran the
                ' DBChanges create.
                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = m_strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex2 As Exception
                        ' Same three-text match and single delayed retry as in the DBChanges
                        ' create.
                        If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = m_strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex2 As Exception
                        If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = m_strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex2 As Exception
                        If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = m_strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex2 As Exception
                        If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select
        End Try

        Try
            ' From here on, each step probes one marker column in DBChanges. A missing column runs
            ' the paired UpdateOnlineN. These steps do not check for a Closed connection after
            ' reopening, so a connection failure also lands in the catch and runs the update.
            m_strSQL = "SELECT UpdateDone20101230 FROM DBChanges;"
            Select Case m_shoUpdateOnline
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            ' Any exception here, including a connection failure, is read as "column missing". The
            ' paired update routine can therefore run against a database where its changes already
            ' exist.
            m_recSelectR.Clear()
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            ' A failure inside the update routine is shown and then ignored. Unlike the
            ' table-creation steps, processing continues with the next step.
            Try
                ' This method never adds the probed marker column for this step. Only the steps
                ' with a secondary "B" marker below write their markers here.
                UpdateOnline1()
            Catch ex5 As Exception
                ' The message carries only the routine name, not the exception text. The step is
                ' still counted on the bar below.
                MsgBox("There was an error in the UpdateOnline1 routine. Please notify support with this message!", MsgBoxStyle.Critical)
            End Try
        End Try

        ' One bar tick per completed step, whether the update ran or was skipped.
        m_shoStatusBar = m_shoStatusBar + 1
        ' Counting the tick at the top, this is the second tick. Entering at 0 with m_shoBarMax of
        ' at least 2, the bar reads 2 here.
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor

        ' DoEvents runs only between steps, never inside a probe or an update routine, so the form
        ' stays unresponsive for the full length of each one.
        Application.DoEvents()

        Try
            ' The second marker step has the same shape as the first: if the read throws,
            ' UpdateOnline2 runs, and this method adds no marker for it.
            m_strSQL = "SELECT UpdateDone20110220 FROM DBChanges;"
            Select Case m_shoUpdateOnline
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            ' Cleared for the same reason as before: Fill would otherwise add this probe's rows to
            ' the previous ones.
            m_recSelectR.Clear()
            ' A throw here, whatever its cause, runs UpdateOnline2.
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            Try
                ' If UpdateOnline2 adds no marker column of its own, the probe above keeps failing
                ' and the routine runs again on every pass.
                UpdateOnline2()
            Catch ex5 As Exception
                ' The handler reports the failure and moves on, so the third and later steps still
                ' run after a failed UpdateOnline2.
                MsgBox("There was an error in the UpdateOnline2 routine. Please notify support with this message!", MsgBoxStyle.Critical)
            End Try
        End Try

        ' Third tick. Starting from 0 with a large enough m_shoBarMax, the bar reads 3.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()

        Try
            ' Third marker step. A successful read means UpdateOnline3 is skipped for this pass.
            m_strSQL = "SELECT UpdateDone20110325 FROM DBChanges;"
            Select Case m_shoUpdateOnline
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            m_recSelectR.Clear()
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            Try
                ' The steps are strictly sequential, so UpdateOnline3 runs only after the first
                ' two markers have been probed and, where needed, their routines attempted.
                UpdateOnline3()
            Catch ex5 As Exception
                MsgBox("There was an error in the UpdateOnline3 routine. Please notify support with this message!", MsgBoxStyle.Critical)
            End Try
        End Try

        ' Fourth tick. The bar reads 4 under the same assumptions as the earlier ticks.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()

        Try
            ' The fourth marker step is identical in shape to the others. Only the column name and
            ' the routine called differ.
            m_strSQL = "SELECT UpdateDone20110421 FROM DBChanges;"
            Select Case m_shoUpdateOnline
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            m_recSelectR.Clear()
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            Try
                ' As with the earlier single-marker steps, this method does not add the column
                ' probed above. Whether it exists afterwards depends on UpdateOnline4.
                UpdateOnline4()
            Catch ex5 As Exception
                MsgBox("There was an error in the UpdateOnline4 routine. Please notify support with this message!", MsgBoxStyle.Critical)
            End Try
        End Try

        ' Fifth tick. A counter starting at 0 with m_shoBarMax = 4 reaches 5 here, which exceeds 4
        ' and wraps to 0.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()

        Try
            ' This is the fifth marker step and the last one with a single marker. The three steps
            ' after it record their own markers in two stages.
            m_strSQL = "SELECT UpdateDone20110516 FROM DBChanges;"
            Select Case m_shoUpdateOnline
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            m_recSelectR.Clear()
            ' A throw here runs UpdateOnline5. Its failure is only reported, like the steps before
            ' it.
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            Try
                UpdateOnline5()
            Catch ex5 As Exception
                MsgBox("There was an error in the UpdateOnline5 routine. Please notify support with this message!", MsgBoxStyle.Critical)
            End Try
        End Try

        ' Sixth tick, placed after the fifth step whether or not UpdateOnline5 ran.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()

        Try
            ' Sixth step. The primary marker is probed here, and the B column is probed only after
            ' UpdateOnline6 returns normally.
            m_strSQL = "SELECT UpdateDone20110726 FROM DBChanges;"
            Select Case m_shoUpdateOnline
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            m_recSelectR.Clear()
            ' Any failure of this read, including a connection problem, starts the two-stage
            ' update below.
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            ' Declared inside the Catch, the flag starts False on every pass through this step,
            ' and only a failure of the update sets it.
            Dim blnUpdate6Failed As Boolean = False
            Try
                ' After the update runs, the secondary "B" column decides which marker is written.
                ' On the first pending login only the "B" column is added. On the next login the
                ' primary is still missing, so the update runs again, finds "B", and only then
                ' adds the primary marker. The update routine therefore runs on two logins before
                ' this step stops firing.
                UpdateOnline6()
            Catch ex5 As Exception
                MsgBox("There was an error in the UpdateOnline6 routine. Please notify support with this message!", MsgBoxStyle.Critical)
                ' Setting the flag stops either marker from being written. A failed UpdateOnline6
                ' leaves the database at the same stage, and the next login repeats this pass.
                blnUpdate6Failed = True
            End Try
            ' A successful read of the "B" column means the update has already run once before.
            If Not blnUpdate6Failed Then
            Try
                ' The B probe reuses the shared adapter field and result table, replacing the
                ' adapter from the primary probe.
                m_strSQL = "SELECT UpdateDone20110726B FROM DBChanges;"
                ' The B probe uses the same five-way choice of connection as the primary probe, so
                ' the B column is read from the same database.
                Select Case m_shoUpdateOnline
                    Case (1)
                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                            GetConnectionDB1()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                    Case (2)
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                    Case (3)
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                    Case (4)
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                    Case (5)
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

                End Select
                m_recSelectR.Clear()
                ' Getting past this Fill means the B column exists, which marks the second pending
                ' pass.
                m_daDataAdapterR.Fill(m_recSelectR)

                ' m_strSQL is shared state. It is set right before each WriteOnline call, which
                ' follows it.
                m_strSQL = "ALTER TABLE DBChanges ADD UpdateDone20110726 varchar(1);"
                ' WriteOnline takes its statement from m_strSQL. If it throws, the Catch below
                ' runs and tries to add the B column instead, even though B already exists on this
                ' pass.
                WriteOnline()
            Catch ex2 As Exception
                ' Reached when the "B" column is missing, which is the first pass for this update.
                ' Only the "B" marker is recorded, so the primary probe fails again next login.
                m_strSQL = "ALTER TABLE DBChanges ADD UpdateDone20110726B varchar(1);"
                ' No handler in this method covers this WriteOnline. An exception from it leaves
                ' UpdateOnline and skips every later step and the uploads.
                WriteOnline()
            End Try
            End If
        End Try

        ' Seventh tick. A counter starting at 0 with m_shoBarMax = 6 reaches 7 here, which exceeds
        ' 6 and wraps to 0.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()

        Try
            ' The seventh step uses the same primary-then-B scheme as the sixth, with both of its
            ' marker columns in DBChanges.
            m_strSQL = "SELECT UpdateDone20120127 FROM DBChanges;"
            Select Case m_shoUpdateOnline
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            m_recSelectR.Clear()
            ' Any failure of this read sends the step into the two-stage update below.
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            ' A fresh flag for each pass, as in the sixth step.
            Dim blnUpdate7Failed As Boolean = False
            Try
                ' Same two-login pattern as the step above: the update runs, then the "B" column
                ' decides whether the primary marker or the "B" marker is added.
                UpdateOnline7()
            Catch ex5 As Exception
                MsgBox("There was an error in the UpdateOnline7 routine. Please notify support with this message!", MsgBoxStyle.Critical)
                ' A failure leaves both markers untouched, so this stage repeats on the next
                ' login.
                blnUpdate7Failed = True
            End Try
            ' The B probe runs only after UpdateOnline7 has returned normally.
            If Not blnUpdate7Failed Then
            Try
                m_strSQL = "SELECT UpdateDone20120127B FROM DBChanges;"
                Select Case m_shoUpdateOnline
                    Case (1)
                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                            GetConnectionDB1()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                    Case (2)
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                    Case (3)
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                    Case (4)
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                    Case (5)
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

                End Select
                m_recSelectR.Clear()
                ' Reaching the line after this Fill means the B column exists, so the primary
                ' marker is added next.
                m_daDataAdapterR.Fill(m_recSelectR)

                m_strSQL = "ALTER TABLE DBChanges ADD UpdateDone20120127 varchar(1);"
                ' A throw from this WriteOnline falls into the Catch below, which then tries to
                ' add the B column.
                WriteOnline()
            Catch ex2 As Exception
                m_strSQL = "ALTER TABLE DBChanges ADD UpdateDone20120127B varchar(1);"
                ' An exception from this WriteOnline is not caught in this method. It ends
                ' UpdateOnline, skipping the eighth and ninth steps and the uploads.
                WriteOnline()
            End Try
            End If
        End Try

        ' Eighth tick, marking the end of the seventh step.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()

        Try
            ' This step keeps both of its markers in DBChanges1, not DBChanges, so it depends on
            ' the DBChanges1 creation near the top having succeeded.
            m_strSQL = "SELECT UpdateDone20120813A FROM DBChanges1;"
            Select Case m_shoUpdateOnline
                Case (1)
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                Case (2)
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                Case (3)
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                Case (4)
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                Case (5)
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

            End Select
            m_recSelectR.Clear()
            ' Any failure of this read, including a missing DBChanges1 table, runs UpdateOnline8.
            m_daDataAdapterR.Fill(m_recSelectR)
        Catch ex As Exception
            ' A fresh flag for each pass. Only a failure of UpdateOnline8 sets it.
            Dim blnUpdate8Failed As Boolean = False
            Try
                ' Same two-login pattern: a missing "B" column gets "B" added, and a present one
                ' gets the primary marker added, both in DBChanges1.
                UpdateOnline8()
            Catch ex5 As Exception
                MsgBox("There was an error in the UpdateOnline8 routine. Please notify support with this message!", MsgBoxStyle.Critical)
                ' As in the steps above, a failed update writes no marker, and this stage repeats
                ' on the next login.
                blnUpdate8Failed = True
            End Try
            If Not blnUpdate8Failed Then
            Try
                ' The B probe also targets DBChanges1, so both of this step's markers live outside
                ' DBChanges.
                m_strSQL = "SELECT UpdateDone20120813B FROM DBChanges1;"
                Select Case m_shoUpdateOnline
                    Case (1)
                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                            GetConnectionDB1()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)

                    Case (2)
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB2)

                    Case (3)
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB3)

                    Case (4)
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB4)

                    Case (5)
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterR = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB5)

                End Select
                m_recSelectR.Clear()
                ' A successful read means B exists in DBChanges1, and the A marker is added next.
                m_daDataAdapterR.Fill(m_recSelectR)

                ' The A column added here is the one probed at the start of the step, so once it
                ' exists the step no longer fires.
                m_strSQL = "ALTER TABLE DBChanges1 ADD UpdateDone20120813A varchar(1);"
                WriteOnline()
            Catch ex2 As Exception
                ' On the first pending pass for this step, only the B column is added to
                ' DBChanges1. An exception from this WriteOnline is not handled in this method.
                m_strSQL = "ALTER TABLE DBChanges1 ADD UpdateDone20120813B varchar(1);"
                WriteOnline()
            End Try
            End If
        End Try

        ' Ninth and last tick, marking the end of the eighth step. Neither UpdateOnline9 nor the
        ' uploads advance the bar.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()

        Try
            ' No marker is probed for this step. The routine is called on every pass that gets
            ' this far, and its failure is only reported.
            UpdateOnline9()
        Catch ex As Exception
            ' A failure in UpdateOnline9 is reported, and the uploads still run afterwards.
            MsgBox("There was an error in the UpdateOnline9 routine. Please notify support with this message!", MsgBoxStyle.Critical)
        End Try

        ' Letter headers and company details go up only for database slot 1. Slots 2 to 5 get
        ' schema updates only. An earlier Exit Sub skips these uploads even for slot 1.
        If m_shoUpdateOnline = 1 Then
            ' The uploads run after every schema step, so they see whatever tables and columns
            ' those steps added on this pass.
            Try
                ' Each upload has its own handler, so a failure in the header upload still lets
                ' the company details upload run.
                UploadLetterHeaders()
            Catch ex As Exception
                ' The message leaves out the exception text. Execution continues with the company
                ' details upload.
                MsgBox("There was an error in the UploadLetterHeaders routine. Please notify support with this message!", MsgBoxStyle.Critical)
            End Try
            Try
                UploadCompanyInfo()
            Catch ex As Exception
                ' After this last handler the method ends normally. No further bar tick or cursor
                ' change follows.
                MsgBox("There was an error in the UploadCompanyInfo routine. Please notify support with this message!", MsgBoxStyle.Critical)
            End Try
        End If


    End Sub

End Class
