Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Math
Partial Public Class frmRPMenu
    Inherits Form


    ''' <summary>
    ''' Logs out users whose sessions have lapsed, in up to five Users tables. It then frees the
    ''' records those users had marked or opened. For databases 1 and 2 with the online setup, it
    ''' also clears their sync tags. Failed UPDATE and DELETE statements are retried and then
    ''' reported in a message box instead of being thrown, and processing carries on.
    ''' </summary>
    Private Sub CheckUsersLogged()

        ' The wait cursor covers the whole run, which can include several retry waits per
        ' statement.
        Cursor.Current = Cursors.WaitCursor

        ' i is the database slot, from 1 to 5, in both loop phases. It indexes p_strOnlineID and
        ' selects the connection and command pair in every Select Case i. A given slot number
        ' therefore always maps to the same database throughout one call.
        Dim i As Short
        ' b numbers the statement being built: 1 to 10 in the record release loop and 1 to 19 in
        ' the sync tag loop. Each loop's Select Case b must cover every value in its range.
        ' Otherwise strSQL would still hold the previous full statement, and the appended name and
        ' filter would follow it.
        Dim b As Short
        ' z walks the rows of m_recSelectU, the lapsed users found in the current slot, from 0 to
        ' Rows.Count - 1.
        Dim z As Short
        ' t first counts the update passes, from 1 to shoUpdateLoops. It is later reused as the
        ' row index into m_recSelectU1. The two uses never overlap, because the pass loop ends
        ' before the lapse search starts.
        Dim t As Short
        ' strUserName holds the quote-escaped user name while one lapsed user is processed. Inside
        ' the sync loop it is then overwritten with each SyncID in turn.
        Dim strUserName As String
        ' Every statement starts with a plain assignment and is then extended with &. The text
        ' left by the previous statement is therefore always discarded, and no clause carries from
        ' one statement into the next.
        Dim strSQL As String = ""

        ' Date.UtcNow is read only once, so every slot in this call gets the same TodayDate stamp.
        ' This holds even when retry waits make the run last several seconds.
        Dim dteDateNow As Date = Date.UtcNow
        ' shoMinAdd is the grace window in minutes and must stay negative so the cutoff lies in
        ' the past. With -10 instead of -5, a call at 14:00 UTC would stamp 13:50. A user who
        ' signed in at 13:52 would then not be found through CurrentSigned.
        Dim shoMinAdd As Short = -5
        ' shoLoginLoops is the number of slots visited by both loop phases. p_strOnlineID is read
        ' at indexes 1 up to this value, and each Select Case i has branches only for 1 to 5.
        Dim shoLoginLoops As Short = 5

        ' The cutoff is five minutes before the current UTC time. For example, at 14:00 UTC
        ' TodayDate becomes 13:55, so a user whose CurrentSigned is 13:50 counts as lapsed and one
        ' at 13:58 does not. The test only holds if CurrentSigned and SignOutTime are also written
        ' in UTC.
        dteDateNow = DateAdd(DateInterval.Minute, shoMinAdd, dteDateNow)

        ' Without internet only database 1 is visited, and it then always goes through
        ' m_Connection2.
        If p_shoHasInternet = 0 Then
            ' With one slot, databases 2 to 5 get no TodayDate stamp, no backfill, no lapse search
            ' and no record release on this call, whatever their OnlineID slots hold.
            shoLoginLoops = 1
        End If

        ' shoUpdateLoops counts the passes over the Users tables. Pass 1 stamps TodayDate, and
        ' passes 2 and 3 backfill NULL columns. The value 1 limits a call to the stamp alone.
        Dim shoUpdateLoops As Short = 1

        ' Passes 2 and 3, the NULL backfills, run only when the menu is reached from the splash
        ' screen. On any other call only TodayDate is stamped. A row whose CurrentSigned and
        ' SignOutTime are both NULL then cannot match the lapse test on that call.
        If p_strFromScreen = "splash" Then
            ' With 3 passes and five non-empty slots, the first phase sends fifteen UPDATE
            ' statements. A call from any other screen sends five.
            shoUpdateLoops = 3
        End If

        ' t is the outer loop, so every database gets its TodayDate stamp before any backfill
        ' runs. All passes finish before the lapse query further down reads these columns.
        For t = 1 To shoUpdateLoops
            ' Within a pass, slots are visited in order from 1 to shoLoginLoops. For example, with
            ' p_strOnlineID(1) = "local", p_strOnlineID(2) = "A7" and slots 3 to 5 empty, each
            ' pass updates only databases 1 and 2, in that order.
            For i = 1 To shoLoginLoops
                ' Slots with an empty ID are skipped. In Visual Basic a Nothing string compares as
                ' empty, so such an entry is skipped too. p_strOnlineID must have an upper bound
                ' of at least shoLoginLoops.
                If p_strOnlineID(i) > "" Then
                    ' Select Case t only chooses the statement text. The connection is chosen
                    ' separately by Select Case i below, so every pass reaches a given slot
                    ' through the same connection. Since shoUpdateLoops is only ever 1 or 3, each
                    ' value of t has a case here.
                    Select Case t

                        ' Pass 1 writes TodayDate into every row that passes the filter, whether
                        ' or not the user is logged in. The lapse query later compares each row
                        ' against its own stored copy of this value.
                        Case 1

                            ' Concatenation turns the date into text in the current culture's
                            ' format. The database must read that text back as the same moment for
                            ' the comparisons below to work.
                            strSQL = "UPDATE Users SET TodayDate = '" & dteDateNow & "'"

                            ' For database 1 without the online setup there is no OnlineID filter,
                            ' so every row in that Users table is updated. Databases 2 to 5 are
                            ' always limited to their own OnlineID.
                            If i > 1 Or p_shoHasOnline = 1 Then

                                ' The slot value is pasted between quotes exactly as it stands.
                                ' The filter therefore matches only rows whose OnlineID is that
                                ' exact text.
                                strSQL = strSQL & " WHERE OnlineID = '" & p_strOnlineID(i) & "'"

                            End If

                            ' Each statement built in this method ends with a semicolon before it
                            ' is handed to a command or adapter.
                            strSQL = strSQL & ";"

                        ' Pass 2 exists only on calls from the splash screen. It writes only into
                        ' rows whose CurrentSigned is still NULL.
                        Case 2

                            ' A NULL CurrentSigned makes the lapse test below evaluate to unknown,
                            ' so that user could never be found. Replacing it with a fixed past
                            ' date makes TodayDate > CurrentSigned true, so the user is logged out
                            ' if still marked LoggedIn = 'Yes'.
                            strSQL = "UPDATE Users SET CurrentSigned = '1/1/2012'"

                            ' Only NULL rows are touched, so a real sign-in time is never
                            ' overwritten. Repeating this pass on a later splash call changes
                            ' nothing in rows that were already filled.
                            strSQL = strSQL & " WHERE CurrentSigned IS NULL"

                            ' The same filter rule as in pass 1 applies here. It is joined with
                            ' AND because this statement already has a WHERE clause.
                            If i > 1 Or p_shoHasOnline = 1 Then

                                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(i) & "'"

                            End If

                            ' The terminator is added last, after the optional filter, so the same
                            ' statement ends correctly with or without the OnlineID condition.
                            strSQL = strSQL & ";"

                        ' Pass 3 runs only from the splash screen too. Like pass 2, it leaves
                        ' every SignOutTime that already has a value unchanged.
                        Case 3

                            ' This does the same as the CurrentSigned pass. A NULL SignOutTime
                            ' gets a fixed past date so the second half of the OR in the lapse
                            ' test can match it.
                            strSQL = "UPDATE Users SET SignOutTime = '1/1/2012'"

                            strSQL = strSQL & " WHERE SignOutTime IS NULL"

                            If i > 1 Or p_shoHasOnline = 1 Then

                                ' Without this condition, database 1 without the online setup gets
                                ' its SignOutTime backfill across the whole Users table, as in the
                                ' other two passes.
                                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(i) & "'"

                            End If

                            ' After pass 3 has run for every slot, both date columns hold a value
                            ' in every row that passes the filter, so the lapse test can evaluate
                            ' for each of them.
                            strSQL = strSQL & ";"

                    End Select

                    ' Database 1 goes to m_ConnectionDB1 only when p_shoHasOnline and
                    ' p_shoHasInternet are both 1; otherwise it goes to m_Connection2. Indexes 2
                    ' to 5 each use their own connection.
                    Select Case i
                        ' Slot 1 has two possible targets. The same flag test picks the target for
                        ' the lapse query and the logout below. Users are therefore read from and
                        ' logged out in the same table that was just stamped.
                        Case 1
                            ' When the online setup is on but there is no internet, shoLoginLoops
                            ' is already 1. This test then sends slot 1 to m_Connection2, the same
                            ' path used when the online setup is off.
                            If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then

                                ' Only Closed and Broken trigger a reconnect. A connection in any
                                ' other state, such as Open, is used as it stands.
                                If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                    ' This first GetConnectionDB1 call sits before the Try. An
                                    ' exception from it is therefore not handled by the retries
                                    ' below and leaves this method.
                                    GetConnectionDB1()
                                End If
                                Try
                                    ' m_commandDB1 is shared by every statement sent to this
                                    ' database in the method. Only its CommandText changes between
                                    ' runs.
                                    m_commandDB1.CommandText = strSQL
                                    ' The affected-row count is discarded. A statement that
                                    ' matches no rows counts as success and is not retried.
                                    m_commandDB1.ExecuteNonQuery()
                                Catch ex As Exception
                                    ' Each statement gets up to three attempts. Before the second
                                    ' and third, the code waits p_shoTimer * 3 milliseconds and
                                    ' reopens the connection only if it is Closed or Broken. For
                                    ' example, with p_shoTimer = 200 a statement that keeps
                                    ' failing waits 600 ms twice before the error box appears.
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    ' From the second attempt on, the reconnect test sits inside
                                    ' the Try. A failing reconnect then counts as a failed attempt
                                    ' and moves on to the next one.
                                    Try
                                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                            GetConnectionDB1()
                                        End If
                                        m_commandDB1.CommandText = strSQL
                                        m_commandDB1.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        ' The second wait has the same length as the first, so the
                                        ' gap between attempts does not grow. With p_shoTimer at
                                        ' 0, the attempts follow each other with no pause.
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                                GetConnectionDB1()
                                            End If
                                            m_commandDB1.CommandText = strSQL
                                            ' This is the third and last attempt. A failure here
                                            ' ends in the message box, not in another wait.
                                            m_commandDB1.ExecuteNonQuery()
                                        Catch ex3 As Exception
                                            ' After the third failure the error is only shown, not
                                            ' thrown. The statement stays unapplied and the loops
                                            ' carry on with the next one.
                                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        End Try
                                    End Try
                                End Try
                            Else
                                ' Unlike the m_ConnectionDB1 branch, the first reconnect test for
                                ' m_Connection2 is inside the Try. A failed reconnect here is
                                ' already covered by the retries.
                                Try
                                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                                        GetConnection2()
                                    End If
                                    m_command2.CommandText = strSQL
                                    ' m_command2 carries the slot 1 statement whenever the online
                                    ' route is not taken, whether through the flags or because
                                    ' there is no internet.
                                    m_command2.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    Try
                                        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                                            GetConnection2()
                                        End If
                                        m_command2.CommandText = strSQL
                                        ' The second try on m_Connection2 reuses the same
                                        ' statement text unchanged, so a retried UPDATE has the
                                        ' same effect as the first attempt would have had.
                                        m_command2.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                                                GetConnection2()
                                            End If
                                            m_command2.CommandText = strSQL
                                            m_command2.ExecuteNonQuery()
                                        Catch ex3 As Exception
                                            ' The box includes the failing statement text, so the
                                            ' slot's OnlineID and the stamped date can be read
                                            ' straight from it. The loop then carries on with the
                                            ' next slot.
                                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        End Try
                                    End Try
                                End Try
                            End If
                        ' Slots 2 to 5 each have one fixed connection and command pair, with no
                        ' alternative route. Their statements always carry the OnlineID filter.
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                ' As for m_ConnectionDB1, this first reconnect call is outside the
                                ' Try. An exception from GetConnectionDB2 therefore leaves the
                                ' method instead of being retried.
                                GetConnectionDB2()
                            End If
                            Try
                                m_commandDB2.CommandText = strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                Threading.Thread.Sleep(p_shoTimer * 3)
                                Try
                                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                        GetConnectionDB2()
                                    End If
                                    m_commandDB2.CommandText = strSQL
                                    ' The second attempt for slot 2 is the same statement on the
                                    ' same command. Nothing is rebuilt between attempts.
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    Try
                                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                            GetConnectionDB2()
                                        End If
                                        m_commandDB2.CommandText = strSQL
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex3 As Exception
                                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    End Try
                                End Try
                            End Try
                        ' Slot 3 is served only by m_ConnectionDB3 and m_commandDB3, following the
                        ' same three-attempt pattern as slot 2.
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            Try
                                m_commandDB3.CommandText = strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex As Exception
                                Threading.Thread.Sleep(p_shoTimer * 3)
                                Try
                                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                        GetConnectionDB3()
                                    End If
                                    m_commandDB3.CommandText = strSQL
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    Try
                                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                            GetConnectionDB3()
                                        End If
                                        m_commandDB3.CommandText = strSQL
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex3 As Exception
                                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    End Try
                                End Try
                            End Try
                        ' Slot 4 uses m_ConnectionDB4 with m_commandDB4. A slot added beyond 5
                        ' would need a case here, in the adapter Select Case, in the logout and
                        ' release Select Case i blocks, and a larger shoLoginLoops.
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            Try
                                m_commandDB4.CommandText = strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex As Exception
                                Threading.Thread.Sleep(p_shoTimer * 3)
                                Try
                                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                        GetConnectionDB4()
                                    End If
                                    m_commandDB4.CommandText = strSQL
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    Try
                                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                            GetConnectionDB4()
                                        End If
                                        m_commandDB4.CommandText = strSQL
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex3 As Exception
                                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    End Try
                                End Try
                            End Try
                        ' Slot 5 is the last case. shoLoginLoops is either 5 or 1, so no index
                        ' ever falls outside these cases.
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            Try
                                m_commandDB5.CommandText = strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex As Exception
                                Threading.Thread.Sleep(p_shoTimer * 3)
                                Try
                                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                        GetConnectionDB5()
                                    End If
                                    m_commandDB5.CommandText = strSQL
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    Try
                                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                            GetConnectionDB5()
                                        End If
                                        m_commandDB5.CommandText = strSQL
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex3 As Exception
                                        ' When slot 5 fails all three tries, the pass still ends
                                        ' normally. The next pass, if any, still attempts its
                                        ' backfill on the same database.
                                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    End Try
                                End Try
                            End Try
                    End Select

                End If
            Next
        Next

        ' This search starts only after every stamp and backfill pass above has run. It visits the
        ' same databases with the same routing for index 1.
        For i = 1 To shoLoginLoops

            ' This is the same non-empty test as in the pass loop, so a slot that was not stamped
            ' is also not searched.
            If p_strOnlineID(i) > "" Then

                ' A user counts as lapsed when the stamped TodayDate is later than either the
                ' sign-in time or the sign-out time while LoggedIn is still 'Yes'.
                strSQL = "SELECT UserName FROM Users WHERE"
                ' For example, with TodayDate stamped at 13:55, a row with CurrentSigned 13:58 and
                ' SignOutTime 13:40 still matches, because 13:55 is later than 13:40.
                strSQL = strSQL & " (TodayDate > CurrentSigned"
                ' The parentheses keep the OR together, so LoggedIn = 'Yes' applies to both
                ' comparisons. Without them, SQL's AND would bind first, and any row with
                ' TodayDate > CurrentSigned would match even after logout.
                strSQL = strSQL & " OR TodayDate > SignOutTime)"
                ' Once the logout below sets LoggedIn to 'No', the same user is not found again on
                ' later calls unless something sets the value back to 'Yes'.
                strSQL = strSQL & " AND LoggedIn = 'Yes'"

                If i > 1 Or p_shoHasOnline = 1 Then

                    ' The filter rule matches the stamp passes. A slot searched with a filter was
                    ' also stamped with that filter, so every row read here carries this call's
                    ' TodayDate.
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(i) & "'"

                End If

                strSQL = strSQL & ";"

                ' Each branch builds the adapter on the same connection that slot's Users
                ' statements used. The search therefore reads the table that was just stamped.
                Select Case i
                    Case 1
                        ' As in the stamp pass, slot 1 reads from m_ConnectionDB1 only when both
                        ' flags are 1.
                        If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then

                            If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                GetConnectionDB1()
                            End If
                            ' The connection is already open when the adapter is built. Fill
                            ' therefore leaves it open for the UPDATE statements that follow on
                            ' the same connection.
                            m_daDataAdapterU = New OleDbDataAdapter(strSQL, m_ConnectionDB1)
                        Else
                            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                                GetConnection2()
                            End If
                            ' The new adapter replaces the one from the previous slot.
                            ' m_daDataAdapterU only ever holds the adapter for the slot being
                            ' searched.
                            m_daDataAdapterU = New OleDbDataAdapter(strSQL, m_Connection2)

                        End If
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterU = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterU = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterU = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        ' Every slot gets a fresh adapter bound to its own connection. The SELECT
                        ' text differs between slots only in the OnlineID value.
                        m_daDataAdapterU = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select

                ' Fill adds to whatever rows the table already holds. Clearing it first keeps
                ' users found in the previous database from being processed again against this
                ' one.
                m_recSelectU.Clear()
                ' Fill has no Try or retry around it. An error here leaves the method at once,
                ' skipping the remaining slots and the cursor reset at the end.
                m_daDataAdapterU.Fill(m_recSelectU)

                ' With no lapsed users, nothing more is done for this slot, and the loop moves on
                ' to the next one.
                If m_recSelectU.Rows.Count > 0 Then

                    ' z is Short, so the loop bound is converted to Short. More than 32,768 lapsed
                    ' rows would overflow it.
                    For z = 0 To m_recSelectU.Rows.Count - 1

                        ' Single quotes are doubled because the name is pasted into quoted SQL
                        ' literals; for example, O'Neil becomes O''Neil. This escaped form is used
                        ' in every statement for this user, including the record releases below.
                        strUserName = Replace(Trim(m_recSelectU.Rows(z).Item("UserName").ToString), "'", "''")

                        ' Only LoggedIn changes. TodayDate, CurrentSigned and SignOutTime keep
                        ' their values, so the row still satisfies the date test but fails the
                        ' LoggedIn test next time.
                        strSQL = "UPDATE Users SET LoggedIn = 'No'"

                        ' Every row in this table with that user name is logged out, not only the
                        ' row the search returned. If the search returns the same name twice, the
                        ' statements run twice with the same result.
                        strSQL = strSQL & " WHERE UserName = '" & strUserName & "'"

                        If i > 1 Or p_shoHasOnline = 1 Then

                            ' With the filter, the logout touches only rows carrying this slot's
                            ' OnlineID. Database 1 without the online setup is logged out by name
                            ' across the whole table.
                            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(i) & "'"

                        End If

                        strSQL = strSQL & ";"

                        ' The logout follows the same routing as the stamp and the search. Slot 1
                        ' therefore uses m_ConnectionDB1 or m_Connection2 under the same flags.
                        Select Case i

                            Case 1
                                If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then

                                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                        GetConnectionDB1()
                                    End If
                                    Try
                                        m_commandDB1.CommandText = strSQL
                                        ' A logout that still fails after three attempts leaves
                                        ' LoggedIn = 'Yes'. The record releases below still run
                                        ' for this user, so the user is found again on the next
                                        ' call.
                                        m_commandDB1.ExecuteNonQuery()
                                    Catch ex As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                                GetConnectionDB1()
                                            End If
                                            m_commandDB1.CommandText = strSQL
                                            m_commandDB1.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            Try
                                                If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                                    GetConnectionDB1()
                                                End If
                                                m_commandDB1.CommandText = strSQL
                                                m_commandDB1.ExecuteNonQuery()
                                            Catch ex3 As Exception
                                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            End Try
                                        End Try
                                    End Try
                                Else
                                    Try
                                        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                                            GetConnection2()
                                        End If
                                        m_command2.CommandText = strSQL
                                        ' This is the offline and non-online path for slot 1, the
                                        ' same connection that served the stamp and the search for
                                        ' this slot.
                                        m_command2.ExecuteNonQuery()
                                    Catch ex As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                                                GetConnection2()
                                            End If
                                            m_command2.CommandText = strSQL
                                            m_command2.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            Try
                                                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                                                    GetConnection2()
                                                End If
                                                m_command2.CommandText = strSQL
                                                m_command2.ExecuteNonQuery()
                                            Catch ex3 As Exception
                                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            End Try
                                        End Try
                                    End Try
                                End If
                            ' For slots 2 to 5, the logout goes to the slot's own connection, the
                            ' one whose Users table the search just read.
                            Case 2
                                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                    GetConnectionDB2()
                                End If
                                Try
                                    m_commandDB2.CommandText = strSQL
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    Try
                                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                            GetConnectionDB2()
                                        End If
                                        m_commandDB2.CommandText = strSQL
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                                GetConnectionDB2()
                                            End If
                                            m_commandDB2.CommandText = strSQL
                                            m_commandDB2.ExecuteNonQuery()
                                        Catch ex3 As Exception
                                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        End Try
                                    End Try
                                End Try
                            Case 3
                                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                    GetConnectionDB3()
                                End If
                                Try
                                    m_commandDB3.CommandText = strSQL
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    Try
                                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                            GetConnectionDB3()
                                        End If
                                        m_commandDB3.CommandText = strSQL
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                                GetConnectionDB3()
                                            End If
                                            m_commandDB3.CommandText = strSQL
                                            m_commandDB3.ExecuteNonQuery()
                                        Catch ex3 As Exception
                                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        End Try
                                    End Try
                                End Try
                            Case 4
                                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                    GetConnectionDB4()
                                End If
                                Try
                                    m_commandDB4.CommandText = strSQL
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    Try
                                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                            GetConnectionDB4()
                                        End If
                                        m_commandDB4.CommandText = strSQL
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                                GetConnectionDB4()
                                            End If
                                            m_commandDB4.CommandText = strSQL
                                            m_commandDB4.ExecuteNonQuery()
                                        Catch ex3 As Exception
                                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        End Try
                                    End Try
                                End Try
                            Case 5
                                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                    GetConnectionDB5()
                                End If
                                Try
                                    m_commandDB5.CommandText = strSQL
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    Try
                                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                            GetConnectionDB5()
                                        End If
                                        m_commandDB5.CommandText = strSQL
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                                GetConnectionDB5()
                                            End If
                                            m_commandDB5.CommandText = strSQL
                                            m_commandDB5.ExecuteNonQuery()
                                        Catch ex3 As Exception
                                            ' After slot 5's logout, control reaches the release
                                            ' loop even if every attempt failed. The b loop runs
                                            ' no matter how the logout ended.
                                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        End Try
                                    End Try
                                End Try
                        End Select

                        ' These are ten release statements for this user. Cases 1 to 3, 7 and 8
                        ' clear Marked where this user marked the record. Cases 4 to 6, 9 and 10
                        ' blank WhoOpened where this user opened it.
                        For b = 1 To 10

                            ' Each pass of b builds exactly one statement. Every one ends with the
                            ' opening quote of the user name comparison.
                            Select Case b

                                Case 1

                                    ' Marked is set with the literal FALSE, so this database's SQL
                                    ' must accept a boolean literal for that column.
                                    strSQL = "UPDATE Creditors SET Marked = FALSE WHERE WhoMarked = '"

                                Case 2

                                    ' Debtors is released the same way as Creditors, matched on
                                    ' WhoMarked against the escaped user name.
                                    strSQL = "UPDATE Debtors SET Marked = FALSE WHERE WhoMarked = '"

                                Case 3

                                    strSQL = "UPDATE Judgment SET Marked = FALSE WHERE WhoMarked = '"

                                Case 4

                                    ' WhoOpened is set to an empty string rather than NULL, the
                                    ' same value written by every WhoOpened release in this
                                    ' method.
                                    strSQL = "UPDATE Creditors SET WhoOpened = '' WHERE WhoOpened = '"

                                Case 5

                                    strSQL = "UPDATE Debtors SET WhoOpened = '' WHERE WhoOpened = '"

                                Case 6

                                    strSQL = "UPDATE Judgment SET WhoOpened = '' WHERE WhoOpened = '"

                                Case 7

                                    ' DebtorExams and Garnishments use the Marked and WhoMarked
                                    ' pair, like cases 1 to 3, so they only release marks.
                                    strSQL = "UPDATE DebtorExams SET Marked = FALSE WHERE WhoMarked = '"

                                Case 8

                                    strSQL = "UPDATE Garnishments SET Marked = FALSE WHERE WhoMarked = '"

                                Case 9

                                    ' Courts_Sheriffs and Garnishees only have WhoOpened cleared.
                                    ' No Marked statement is built for them here.
                                    strSQL = "UPDATE Courts_Sheriffs SET WhoOpened = '' WHERE WhoOpened = '"

                                Case 10

                                    strSQL = "UPDATE Garnishees SET WhoOpened = '' WHERE WhoOpened = '"

                            End Select

                            ' Every case above ends with an open quote, which is closed here after
                            ' the name. A new case must end with "= '" because the name, closing
                            ' quote, OnlineID filter and semicolon are all appended after it.
                            strSQL = strSQL & strUserName & "'"

                            ' Database 1 without the online setup releases records across the
                            ' whole table, whatever OnlineID they carry, just like its Users
                            ' statements.
                            If i > 1 Or p_shoHasOnline = 1 Then

                                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(i) & "'"

                            End If

                            strSQL = strSQL & ";"

                            ' For databases 2 to 5, OnlineSQL processes the statement before it
                            ' runs. m_strSQL carries the text in and the result back, so the
                            ' assignments before and after the call must stay paired.
                            If i > 1 Then

                                m_strSQL = strSQL
                                ' OnlineSQL runs once per statement for slots 2 to 5. strSQL is
                                ' rebuilt at the next b, so the rewritten text never reaches
                                ' another statement.
                                OnlineSQL()
                                strSQL = m_strSQL

                            End If

                            ' The release statements for index 1 do not follow the Users routing.
                            ' They always run on m_Connection, then on m_Connection1 and
                            ' m_ConnectionDB1 depending on the flags.
                            Select Case i
                                ' With p_shoUseBK = 1 and both online flags on, each of the ten
                                ' statements runs three times. That makes thirty release runs per
                                ' lapsed user in slot 1, before OtherAddresses is counted.
                                Case 1
                                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                        ' This reconnect is outside every Try. An exception from
                                        ' GetConnection is not retried and leaves the method.
                                        GetConnection()
                                    End If
                                    Try
                                        m_command.CommandText = strSQL
                                        m_command.ExecuteNonQuery()
                                    Catch ex As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        ' In this group the retry reconnect sits in the Catch
                                        ' block, before the inner Try, so a reconnect failure is
                                        ' not caught either. The m_ConnectionDB1 groups place it
                                        ' inside the Try instead.
                                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                            GetConnection()
                                        End If
                                        Try
                                            m_command.CommandText = strSQL
                                            m_command.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                                GetConnection()
                                            End If
                                            Try
                                                m_command.CommandText = strSQL
                                                m_command.ExecuteNonQuery()
                                            Catch ex3 As Exception
                                                ' After a third failure on m_Connection, the same
                                                ' statement is still sent to m_Connection1 and
                                                ' m_ConnectionDB1 when their flags allow.
                                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            End Try
                                        End Try
                                    End Try
                                    ' With p_shoUseBK = 1 the same unchanged statement is repeated
                                    ' on m_Connection1.
                                    If p_shoUseBK = 1 Then
                                        ' The m_Connection1 copy uses the same retry layout as
                                        ' m_Connection, with each reconnect outside its Try.
                                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                            GetConnection1()
                                        End If
                                        Try
                                            m_command1.CommandText = strSQL
                                            m_command1.ExecuteNonQuery()
                                        Catch ex As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                                GetConnection1()
                                            End If
                                            Try
                                                m_command1.CommandText = strSQL
                                                m_command1.ExecuteNonQuery()
                                            Catch ex2 As Exception
                                                Threading.Thread.Sleep(p_shoTimer * 3)
                                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                                    GetConnection1()
                                                End If
                                                Try
                                                    m_command1.CommandText = strSQL
                                                    m_command1.ExecuteNonQuery()
                                                Catch ex3 As Exception
                                                    MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                                End Try
                                            End Try
                                        End Try
                                    End If
                                    ' Only the copy sent to m_ConnectionDB1 goes through
                                    ' OnlineSQL. The rewrite happens after the m_Connection and
                                    ' m_Connection1 runs, so those two receive the original text.
                                    If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then

                                        ' After this rewrite strSQL holds the online form. It is
                                        ' not reused, because OtherAddresses below and the next b
                                        ' both start with a fresh assignment.
                                        m_strSQL = strSQL
                                        OnlineSQL()
                                        strSQL = m_strSQL

                                        ' The m_ConnectionDB1 copy uses the layout in which the
                                        ' second and third reconnects are inside their Try blocks.
                                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                            GetConnectionDB1()
                                        End If
                                        Try
                                            m_commandDB1.CommandText = strSQL
                                            m_commandDB1.ExecuteNonQuery()
                                        Catch ex As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            Try
                                                If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                                    GetConnectionDB1()
                                                End If
                                                m_commandDB1.CommandText = strSQL
                                                m_commandDB1.ExecuteNonQuery()
                                            Catch ex2 As Exception
                                                Threading.Thread.Sleep(p_shoTimer * 3)
                                                Try
                                                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                                        GetConnectionDB1()
                                                    End If
                                                    m_commandDB1.CommandText = strSQL
                                                    m_commandDB1.ExecuteNonQuery()
                                                Catch ex3 As Exception
                                                    MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                                End Try
                                            End Try
                                        End Try
                                    End If
                                ' Slot 2 sends each release statement only to m_ConnectionDB2,
                                ' already rewritten by OnlineSQL, with no backup copy.
                                Case 2
                                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                        GetConnectionDB2()
                                    End If
                                    Try
                                        m_commandDB2.CommandText = strSQL
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                                GetConnectionDB2()
                                            End If
                                            m_commandDB2.CommandText = strSQL
                                            m_commandDB2.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            Try
                                                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                                    GetConnectionDB2()
                                                End If
                                                m_commandDB2.CommandText = strSQL
                                                m_commandDB2.ExecuteNonQuery()
                                            Catch ex3 As Exception
                                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            End Try
                                        End Try
                                    End Try
                                ' Slots 3 to 5 follow the slot 2 pattern with their own
                                ' connections. No copy goes to m_Connection or m_Connection1.
                                Case 3
                                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                        GetConnectionDB3()
                                    End If
                                    Try
                                        m_commandDB3.CommandText = strSQL
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                                GetConnectionDB3()
                                            End If
                                            m_commandDB3.CommandText = strSQL
                                            m_commandDB3.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            Try
                                                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                                    GetConnectionDB3()
                                                End If
                                                m_commandDB3.CommandText = strSQL
                                                m_commandDB3.ExecuteNonQuery()
                                            Catch ex3 As Exception
                                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            End Try
                                        End Try
                                    End Try
                                Case 4
                                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                        GetConnectionDB4()
                                    End If
                                    Try
                                        m_commandDB4.CommandText = strSQL
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                                GetConnectionDB4()
                                            End If
                                            m_commandDB4.CommandText = strSQL
                                            m_commandDB4.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            Try
                                                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                                    GetConnectionDB4()
                                                End If
                                                m_commandDB4.CommandText = strSQL
                                                m_commandDB4.ExecuteNonQuery()
                                            Catch ex3 As Exception
                                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            End Try
                                        End Try
                                    End Try
                                Case 5
                                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                        GetConnectionDB5()
                                    End If
                                    Try
                                        m_commandDB5.CommandText = strSQL
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        Try
                                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                                GetConnectionDB5()
                                            End If
                                            m_commandDB5.CommandText = strSQL
                                            m_commandDB5.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            Try
                                                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                                    GetConnectionDB5()
                                                End If
                                                m_commandDB5.CommandText = strSQL
                                                m_commandDB5.ExecuteNonQuery()
                                            Catch ex3 As Exception
                                                ' When the last retry fails, processing goes on with
                                                ' the next b. The remaining tables are still
                                                ' released for this user.
                                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            End Try
                                        End Try
                                    End Try
                            End Select

                            ' OtherAddresses is released only for database 1. It is always
                            ' filtered by p_strCompanyID, not by p_strOnlineID(1), and it is never
                            ' sent to m_ConnectionDB1. Because it sits inside the b loop, it runs
                            ' on each of the ten passes, and the repeats leave the same result.
                            If i = 1 Then

                                ' OtherAddresses is handled only here, outside the ten-case table,
                                ' so it gets no OnlineSQL rewrite and no copy on m_ConnectionDB1.
                                strSQL = "UPDATE OtherAddresses SET WhoOpened = '' WHERE WhoOpened = '"
                                strSQL = strSQL & strUserName & "'"

                                ' The filter uses p_strCompanyID even when p_shoHasOnline is 0.
                                ' This statement is therefore limited to one OnlineID, while the
                                ' other slot 1 releases may cover the whole table.
                                strSQL = strSQL & " AND OnlineID = '" & p_strCompanyID & "';"

                                ' It runs on m_Connection first, then on m_Connection1 when
                                ' p_shoUseBK = 1. Over the ten passes of b, that makes twenty runs
                                ' per lapsed user with the backup on.
                                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                    GetConnection()
                                End If
                                Try
                                    m_command.CommandText = strSQL
                                    m_command.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                        GetConnection()
                                    End If
                                    Try
                                        m_command.CommandText = strSQL
                                        m_command.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                            GetConnection()
                                        End If
                                        Try
                                            m_command.CommandText = strSQL
                                            m_command.ExecuteNonQuery()
                                        Catch ex3 As Exception
                                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        End Try
                                    End Try
                                End Try
                                ' The backup copy of OtherAddresses is the same text as the
                                ' m_Connection copy, with the same company filter.
                                If p_shoUseBK = 1 Then
                                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                        GetConnection1()
                                    End If
                                    Try
                                        m_command1.CommandText = strSQL
                                        m_command1.ExecuteNonQuery()
                                    Catch ex As Exception
                                        Threading.Thread.Sleep(p_shoTimer * 3)
                                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                            GetConnection1()
                                        End If
                                        Try
                                            m_command1.CommandText = strSQL
                                            m_command1.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                                GetConnection1()
                                            End If
                                            Try
                                                m_command1.CommandText = strSQL
                                                m_command1.ExecuteNonQuery()
                                            Catch ex3 As Exception
                                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            End Try
                                        End Try
                                    End Try
                                End If

                            End If

                        Next

                        ' Sync tags are cleared only for users found in databases 1 and 2, and
                        ' only when the online setup is on.
                        If i < 3 And p_shoHasOnline = 1 Then

                            ' UserSync is always read from m_Connection, whichever database the
                            ' user came from. This query has no OnlineID filter, unlike the
                            ' statements that follow.
                            strSQL = "SELECT SyncID FROM UserSync"

                            ' The SELECT has no OnlineID condition, so it returns this user name's
                            ' SyncID rows for every company in UserSync.
                            strSQL = strSQL & " WHERE UserName = '" & strUserName & "';"

                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            ' UserSync is read through m_daDataAdapterU1 and m_recSelectU1,
                            ' separate from the adapter and table holding the lapsed users. The z
                            ' loop's rows stay intact while this query runs.
                            m_daDataAdapterU1 = New OleDbDataAdapter(strSQL, m_Connection)

                            ' Clearing first means only the current user's SyncID rows are
                            ' processed, not rows left from the previous lapsed user.
                            m_recSelectU1.Clear()
                            ' As with the lapse search, this Fill has no retry. An error here
                            ' leaves the method.
                            m_daDataAdapterU1.Fill(m_recSelectU1)

                            ' With no SyncID rows, no sync statements run for this user, and the z
                            ' loop moves on to the next lapsed user.
                            If m_recSelectU1.Rows.Count > 0 Then

                                ' t is reused as the row index; the pass loop that also used t has
                                ' already finished. Like z, it is Short, so more than 32,768
                                ' SyncID rows would overflow it.
                                For t = 0 To m_recSelectU1.Rows.Count - 1

                                    ' From here on strUserName holds a SyncID, not the user name.
                                    ' Anything that needs the name must run before this loop. The
                                    ' next lapsed user's row reassigns the variable at the top of
                                    ' the z loop.
                                    strUserName = Replace(Trim(m_recSelectU1.Rows(t).Item("SyncID").ToString), "'", "''")

                                    ' Cases 1 to 16, 18 and 19 blank Tagged where it holds this
                                    ' SyncID. Case 17 deletes the UserSync row itself.
                                    For b = 1 To 19

                                        ' Each pass builds one statement. Each statement then goes
                                        ' to m_Connection, and to m_Connection1 and
                                        ' m_ConnectionDB1 as the flags allow.
                                        Select Case b

                                            Case 1

                                                strSQL = "UPDATE RPSyncChangeA SET Tagged = ''"

                                                ' Tagged is cleared only where it equals this SyncID
                                                ' exactly. Tags held by other SyncIDs in the same
                                                ' table stay set.
                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 2

                                                strSQL = "UPDATE RPSyncDeleteA SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 3

                                                strSQL = "UPDATE RPSyncA SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 4

                                                strSQL = "UPDATE RPSyncJPA SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 5

                                                strSQL = "UPDATE RPSyncMA SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 6

                                                strSQL = "UPDATE RPSyncMultA SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 7

                                                strSQL = "UPDATE RPSyncDeleteC SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 8

                                                strSQL = "UPDATE RPSyncC SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 9

                                                strSQL = "UPDATE RPSyncMC SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 10

                                                strSQL = "UPDATE RPSyncDeleteD SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 11

                                                strSQL = "UPDATE RPSyncD SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 12

                                                strSQL = "UPDATE RPSyncMD SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 13

                                                strSQL = "UPDATE RPSyncCourts SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 14

                                                strSQL = "UPDATE RPSyncGarnishees SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 15

                                                strSQL = "UPDATE RPSyncLockAcc SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 16

                                                strSQL = "UPDATE RPSyncLockID SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 17

                                                ' Deleting the UserSync row before cases 18 and 19
                                                ' does not stop them. The SyncID stays in
                                                ' strUserName and is not read from that table again.
                                                strSQL = "DELETE FROM UserSync"

                                                ' The company filter added below also applies to
                                                ' this DELETE. A UserSync row with the same user
                                                ' name under another OnlineID therefore stays, even
                                                ' though the SELECT may have returned its SyncID.
                                                strSQL = strSQL & " WHERE SyncID = '" & strUserName & "'"

                                            Case 18

                                                strSQL = "UPDATE RPSyncDocs SET Tagged = ''"

                                                ' Cases 18 and 19 run after the delete but still use
                                                ' the SyncID held in strUserName.
                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                            Case 19

                                                strSQL = "UPDATE RPSyncDeleteDocs SET Tagged = ''"

                                                strSQL = strSQL & " WHERE Tagged = '" & strUserName & "'"

                                        End Select

                                        ' Every case leaves its statement open for this company
                                        ' filter, so a new case must not end with a semicolon.
                                        strSQL = strSQL & " AND OnlineID = '" & p_strCompanyID & "';"

                                        ' Sync statements go to m_Connection whichever slot the
                                        ' user came from. A user found in slot 2 has tags cleared
                                        ' through m_Connection, not through m_ConnectionDB2.
                                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                            GetConnection()
                                        End If
                                        Try
                                            m_command.CommandText = strSQL
                                            m_command.ExecuteNonQuery()
                                        Catch ex As Exception
                                            ' With p_shoTimer = 100 and all three targets failing,
                                            ' one sync statement waits 300 ms six times, 1.8 s in
                                            ' all. It shows three error boxes before the next b.
                                            Threading.Thread.Sleep(p_shoTimer * 3)
                                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                                GetConnection()
                                            End If
                                            Try
                                                m_command.CommandText = strSQL
                                                m_command.ExecuteNonQuery()
                                            Catch ex2 As Exception
                                                Threading.Thread.Sleep(p_shoTimer * 3)
                                                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                                    GetConnection()
                                                End If
                                                Try
                                                    m_command.CommandText = strSQL
                                                    m_command.ExecuteNonQuery()
                                                Catch ex3 As Exception
                                                    MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                                End Try
                                            End Try
                                        End Try
                                        ' The backup copy receives exactly the statement sent to
                                        ' m_Connection, including the company filter.
                                        If p_shoUseBK = 1 Then
                                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                                GetConnection1()
                                            End If
                                            Try
                                                m_command1.CommandText = strSQL
                                                m_command1.ExecuteNonQuery()
                                            Catch ex As Exception
                                                Threading.Thread.Sleep(p_shoTimer * 3)
                                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                                    GetConnection1()
                                                End If
                                                Try
                                                    m_command1.CommandText = strSQL
                                                    m_command1.ExecuteNonQuery()
                                                Catch ex2 As Exception
                                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                                        GetConnection1()
                                                    End If
                                                    Try
                                                        m_command1.CommandText = strSQL
                                                        m_command1.ExecuteNonQuery()
                                                    Catch ex3 As Exception
                                                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                                    End Try
                                                End Try
                                            End Try
                                        End If
                                        ' m_ConnectionDB1 receives the same text as the local
                                        ' copies. Unlike the release statements above, it is not
                                        ' passed through OnlineSQL.
                                        If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                                            ' With p_shoUseBK = 1 and both online flags on, one
                                            ' SyncID produces 57 statement runs: 19 on each of the
                                            ' three connections.
                                            If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                                GetConnectionDB1()
                                            End If
                                            Try
                                                m_commandDB1.CommandText = strSQL
                                                m_commandDB1.ExecuteNonQuery()
                                            Catch ex As Exception
                                                Threading.Thread.Sleep(p_shoTimer * 3)
                                                Try
                                                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                                        GetConnectionDB1()
                                                    End If
                                                    m_commandDB1.CommandText = strSQL
                                                    m_commandDB1.ExecuteNonQuery()
                                                Catch ex2 As Exception
                                                    Threading.Thread.Sleep(p_shoTimer * 3)
                                                    Try
                                                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                                                            GetConnectionDB1()
                                                        End If
                                                        m_commandDB1.CommandText = strSQL
                                                        m_commandDB1.ExecuteNonQuery()
                                                    Catch ex3 As Exception
                                                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "    Please contact support at support@supportdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                                    End Try
                                                End Try
                                            End Try
                                        End If

                                    Next

                                Next

                            End If

                        End If

                    Next

                End If

            End If

        Next

        ' This line is reached only when no exception has left the method. The message boxes shown
        ' after third failures do not stop the run.
        Cursor.Current = Cursors.Default

    End Sub

End Class
