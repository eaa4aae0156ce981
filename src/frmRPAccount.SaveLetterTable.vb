Imports System.Data.SqlClient
Imports CrystalDecisions
Imports Microsoft.Win32
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.Threading
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Saves the account's letter settings by running a fixed sequence of SQL statements against
    ''' the database chosen by p_shoDataBase. When no letter type is chosen, all of the account's
    ''' LetterTable rows are deleted. Otherwise the solicitation rows may be removed, then
    ''' LetterTable and DebtorLetters are updated and, for online setups, an RPSyncMA row is
    ''' refreshed. Each statement is plain text run with ExecuteNonQuery. When a failure shows the
    ''' error box, the method returns at once: every earlier statement stays applied and no later
    ''' one runs.
    ''' </summary>
    Private Sub SaveLetterTable()

        ' Holds one statement at a time. Every phase starts it with a fresh assignment, and the
        ' error boxes print it in full, so the exact text that failed is visible to the user.
        Dim strSQL As String
        ' Counter for the final loop, where 1 builds the RPSyncMA delete and 2 builds the insert.
        ' Short is enough for the range 1 To 2.
        Dim i As Short

        ' Shows the wait cursor while the statements run. It is set back to Default at the end of
        ' the no-letter delete and at the last line of the method. The other Exit Sub paths return
        ' without reaching either of those lines.
        Cursor.Current = Cursors.WaitCursor

        ' Guard used before each phase. A p_shoDataBase above 1 selects one of the DB2 to DB5
        ' connections; if p_shoHasInternet is 0 at the same time, Panel8 is hidden and nothing is
        ' written. With p_shoDataBase = 1 the internet flag plays no part. This method never
        ' changes either flag.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' The full-account delete is built here but runs only when the radio test below passes. On
        ' the other path strSQL is overwritten before it is ever executed.
        strSQL = "DELETE FROM LetterTable"
        strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
        ' When none of the six letter-type radio buttons is checked, the account has no letter
        ' selected. Its LetterTable rows are deleted and the method ends at the Exit Sub after the
        ' Select, so none of the later deletes, updates or sync rows are written. With any one
        ' button checked, this whole block is skipped.
        If rdoJudgment.Checked = False And rdoCollection.Checked = False And rdoSolicitation.Checked = False _
                    And rdoUserDefined1.Checked = False And rdoUserDefined2.Checked = False _
                    And rdoUserDefined3.Checked = False Then
            ' For DB2 to DB5 the delete is narrowed to rows whose OnlineID equals this database's
            ' entry in p_strOnlineID. That clause carries the closing semicolon, which is why only
            ' Case 1 adds one.
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                ' m_strSQL is the hand-off to OnlineSQL. The statement is stored before the call
                ' and read back afterwards, so whatever OnlineSQL leaves in m_strSQL is what gets
                ' executed. Only this first delete goes through OnlineSQL.
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If
            ' Picks the connection by p_shoDataBase. Value 1 uses m_command, plus m_command1 as a
            ' backup copy; values 2 to 5 use m_commandDB2 to m_commandDB5. A value outside 1 to 5
            ' matches no Case, so nothing is executed and no error is raised; the cursor is then
            ' reset and the method returns.
            Select Case p_shoDataBase
                Case 1
                    ' Case 1 had no OnlineID clause, so the terminator is added here, and either
                    ' way the statement ends in exactly one semicolon. For account A100 the text
                    ' run is DELETE FROM LetterTable WHERE AccountNumber = 'A100';
                    strSQL = strSQL & ";"
                    ' Reconnects only when the connection is Closed or Broken; any other state,
                    ' such as Open, keeps the existing connection. The reconnect has to come
                    ' before the command runs, since m_command is used right after.
                    If m_Connection.State = ConnectionState.Closed Or
                              m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' m_command is shared by every statement in this method, so its CommandText is
                    ' reassigned before each execute and always holds the most recent text.
                    m_command.CommandText = strSQL
                    ' The primary local execute is not inside a Try. An exception here is not
                    ' handled by this method and passes to its caller, unlike the backup and DB2
                    ' to DB5 executes, which get the retry and message below.
                    m_command.ExecuteNonQuery()
                    ' With p_shoUseBK = 1 the identical text is run again on the second local
                    ' connection, so both copies receive the same change. The primary has already
                    ' run by now, so a failure below does not undo it.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or
                              m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        ' Reuses strSQL unchanged, including its terminator, so the backup runs
                        ' the same statement the primary just ran.
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception

                            ' Upper-casing the message and testing InStr > 0 makes each check a
                            ' case-insensitive substring match. Only messages containing one of
                            ' these three fragments are retried: a network error, a lock conflict
                            ' or a timeout. Any other failure goes straight to the error box.
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' Thread.Sleep counts milliseconds, so the pause is seven times
                                ' p_shoTimer: p_shoTimer = 100 waits 700 ms, and 0 retries at
                                ' once. The thread running this method is blocked for the whole
                                ' pause. A Short times the Integer literal 7 gives an Integer, so
                                ' even the largest Short timer value does not overflow here.
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    ' One retry only, with the same CommandText. If it throws
                                    ' again, whatever the message, the method reports and stops.
                                    m_command1.ExecuteNonQuery()
                                Catch excf As Exception

                                    ' Reports the retry's exception. Err.Number, the message, the
                                    ' stack trace and the full SQL text all appear in one critical
                                    ' box, and the method then returns, skipping every statement
                                    ' after this one.
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                ' Failures whose message matched none of the three fragments are
                                ' reported without a retry. This box uses the first exception ex
                                ' rather than excf, and the method then returns the same way.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' DB2 has no backup mirror. Its single execute is wrapped in the same one-retry
                ' handling that the local backup uses.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or
                              m_ConnectionDB2.State = ConnectionState.Broken Then
                        ' GetConnectionDB2 is called only for a Closed or Broken m_ConnectionDB2,
                        ' and before m_commandDB2 gets its text.
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The pause before the DB2 retry uses the same p_shoTimer * 7 as every
                            ' other retry in this method, so changing p_shoTimer changes all of
                            ' them together.
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' Case 3 repeats the DB2 pattern on m_ConnectionDB3 and m_commandDB3: reconnect if
                ' needed, run, and retry once on a matching message.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or
                              m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' Case 4 uses m_ConnectionDB4 and m_commandDB4 under the same reconnect and retry
                ' rules. The statement text already carries the OnlineID filter for this database.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or
                              m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' Case 5 uses m_ConnectionDB5 and m_commandDB5. p_strOnlineID is indexed by
                ' p_shoDataBase, so its entry 5 supplied the OnlineID above.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or
                              m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select
            ' Normal end of the no-letter path. The cursor is restored, and the Exit Sub keeps the
            ' later phases, which run only with a letter type checked, from executing.
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' Reached only with some letter type checked. If solicitation is not the one checked, the
        ' account's solicitation1 rows are removed from LetterTable and then from DebtorLetters.
        ' When solicitation is checked, this block is skipped and those rows stay.
        If rdoSolicitation.Checked = False Then

            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            ' Unlike the first delete, this one is not passed through OnlineSQL; the text built
            ' here is run as it stands.
            strSQL = "DELETE FROM LetterTable"
            ' The quote opened after the account number is closed at the start of the next line.
            ' For account A100 this gives ... WHERE AccountNumber = 'A100' AND IDNumber =
            ' 'solicitation1'. Rows with any other IDNumber are left alone.
            strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber
            strSQL = strSQL & "' AND IDNumber = 'solicitation1'"
            If p_shoDataBase > 1 Then
                ' Same OnlineID narrowing as the first delete, semicolon included, applied for DB2
                ' to DB5 only.
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
            End If
            Select Case p_shoDataBase
                Case 1
                    ' Terminator for the local database, where no OnlineID clause was added.
                    strSQL = strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or
                              m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQL
                    m_command.ExecuteNonQuery()
                    ' Backup copy of the solicitation delete, run only when p_shoUseBK = 1. If it
                    ' fails in a way that shows the error box, the DebtorLetters delete after this
                    ' Select is never reached.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or
                              m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception

                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' Retry pause for the backup solicitation delete; with p_shoTimer
                                ' = 50 it lasts 350 ms.
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch excf As Exception

                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' DB2 branch of the solicitation delete. A reported failure here returns before
                ' DebtorLetters is touched.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or
                              m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' DB3 branch with the same handling. The OnlineID clause keeps the delete to this
                ' database's rows for the account.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or
                              m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' DB4 branch of the LetterTable solicitation delete. The command and connection
                ' pair belongs to slot 4, matching the p_strOnlineID entry used in the text.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or
                              m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' DB5 branch. After this Select, the DebtorLetters half of the solicitation
                ' cleanup follows.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or
                              m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select
            ' Connectivity guard again, placed between the LetterTable and DebtorLetters halves of
            ' the solicitation cleanup.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            ' Second half of the cleanup: the same account and solicitation1 filter applied to
            ' DebtorLetters. It runs only after the LetterTable delete above has finished, so both
            ' tables lose these rows unless an error box stopped the method in between.
            strSQL = "DELETE FROM DebtorLetters"
            strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber
            strSQL = strSQL & "' AND IDNumber = 'solicitation1'"
            ' On DB2 to DB5 the OnlineID filter matches the one used on LetterTable, so both
            ' deletes cover the same database's rows.
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
            End If
            Select Case p_shoDataBase
                Case 1
                    strSQL = strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or
                              m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQL
                    m_command.ExecuteNonQuery()
                    ' The DebtorLetters delete is mirrored to the backup local connection like the
                    ' LetterTable one, under the same p_shoUseBK = 1 condition.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or
                              m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception

                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' A backup delete that failed with a timeout, for example, waits
                                ' here once and is run a second time before any message is shown.
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch excf As Exception

                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' DB2 branch of the DebtorLetters delete. A lock-conflict message, for instance,
                ' gets one pause and one retry before the error box.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or
                              m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' DB3 branch of the DebtorLetters delete, reconnecting through GetConnectionDB3
                ' first when needed.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or
                              m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' DB4 branch. Its error boxes show the DebtorLetters text, so the user can tell
                ' which half of the cleanup failed.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or
                              m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                ' DB5 branch, the last of the DebtorLetters delete.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or
                              m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select
            ' Guard at the end of the solicitation block, before the flow joins the updates that
            ' run for every checked letter type.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
        End If

        ' From here on the code runs whenever at least one letter type is checked, whether or not
        ' the solicitation cleanup ran.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If
        ' Copies the primary mailing name and address held in the m_strTxtC_Primary fields into
        ' the account's LetterTable rows of Type 'S' only; rows of other types keep their stored
        ' address. If no row matches, ExecuteNonQuery affects none and the method carries on,
        ' since the returned count is not checked.
        strSQL = "UPDATE LetterTable SET"
        ' These values are placed between single quotes exactly as held in the fields; no Replace
        ' is applied to them here.
        strSQL = strSQL & " MailingName = '" & m_strTxtC_PrimaryMailname11 & "'"
        strSQL = strSQL & ", MailingName2 = '" & m_strTxtC_PrimaryMailname21 & "'"
        strSQL = strSQL & ", Address = '" & m_strTxtC_PrimaryAddress11 & "'"
        strSQL = strSQL & ", Address2 = '" & m_strTxtC_PrimaryAddress21 & "'"
        strSQL = strSQL & ", City = '" & m_strTxtC_PrimaryCity & "'"
        strSQL = strSQL & ", State = '" & m_strTxtC_PrimaryState & "'"
        strSQL = strSQL & ", Zip = '" & m_strTxtC_PrimaryZip & "'"
        ' Both conditions must hold: Type 'S' and this account. For account A100 on the local
        ' database the clause ends ... WHERE Type = 'S' AND AccountNumber = 'A100';
        strSQL = strSQL & " WHERE Type = 'S' AND AccountNumber = '" & m_strAccountNumber & "'"
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' Same five-way dispatch as the deletes. The address update goes only to the database
        ' chosen by p_shoDataBase, plus the local backup when p_shoUseBK = 1.
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or
                              m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                ' Executed without a Try, like the other primary local statements. An exception
                ' leaves the later updates unrun and reaches the caller.
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                              m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' Retry pause for the backup copy of the address update.
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                End If
            ' DB2 branch of the address update. A failure reported here also stops the
            ' case-details and DebtorLetters updates that follow.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                              m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' DB3 branch of the address update.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                              m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = strSQL
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' DB4 branch of the address update, using the same Closed or Broken test before
            ' running.
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                              m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' DB5 branch, the last slot for the address update.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                              m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
        End Select
        ' Guard before the case-details update.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If
        ' Writes the case details into every LetterTable row of the account, without a Type
        ' filter, so the Type 'S' rows just readdressed receive them too.
        strSQL = "UPDATE LetterTable SET"
        ' Sets AccountNumber to the same value the WHERE clause matches on, so the key of the
        ' updated rows does not change.
        strSQL = strSQL & " AccountNumber = '" & m_strAccountNumber & "'"
        ' Text read straight from a control has each single quote doubled. A case number typed as
        ' 12'B is sent as '12''B', which the database reads back as 12'B.
        strSQL = strSQL & ", CaseNumber = '" & Replace(txtCaseNumber.Text, "'", "''") & "'"
        ' The m_str values in this statement are concatenated as held; only the txtCaseNumber and
        ' txtAwardDate texts go through Replace here.
        strSQL = strSQL & ", CreditorName = '" & m_strTxtC_CreditorsIDName1 & "'"
        strSQL = strSQL & ", JCAgreementName = '" & m_strTxtJCAgreementName1 & "'"
        strSQL = strSQL & ", DebtorName = '" & m_strTxtJDAgreementName1 & "'"
        ' CDec converts while the string is being built. Empty or non-numeric txtAmount text
        ' throws InvalidCastException before any statement of this phase runs. The result is
        ' inserted without quotes, as a number.
        strSQL = strSQL & ", AwardAmount = " & CDec(txtAmount.Text)
        strSQL = strSQL & ", AwardDate = '" & Replace(txtAwardDate.Text, "'", "''") & "'"
        strSQL = strSQL & ", Court = '" & m_strTxtCourt1 & "'"
        strSQL = strSQL & ", CourtAddress = '" & m_strTxtCourtAddress1 & "'"
        strSQL = strSQL & ", County = '" & m_strTxtCounty1 & "'"
        strSQL = strSQL & ", CourtState = '" & m_strTxtState1 & "'"
        ' Val reads the leading number and stops at the first character it cannot use, so
        ' Val("12.5%") is 12.5 and Val("abc") is 0; APR therefore never throws here. Val always
        ' takes a period as the decimal point.
        strSQL = strSQL & ", APR = " & Val(txtAPR1.Text)
        ' The balance comes from the lblBalance label and goes through CDec, so this update
        ' depends on the label holding text that converts to Decimal.
        strSQL = strSQL & ", BalanceDue = " & CDec(lblBalance.Text)
        ' Only the account, and on DB2 to DB5 the OnlineID, select the rows, so every letter type
        ' stored for the account gets the same case values.
        strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' Dispatch for the case-details update. The CDec and Val conversions above are finished by
        ' now, so the handlers below see only errors from running the statement.
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or
                              m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.ExecuteNonQuery()
                ' When p_shoUseBK = 1, the backup local connection receives the case details too.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                              m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' One-time pause before retrying the backup copy of the case update.
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                End If
            ' DB2 branch of the case-details update.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                              m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' DB3 branch of the case-details update. A retry runs the exact same text, so amounts
            ' converted once above are not recomputed.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                              m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = strSQL
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' DB4 branch of the case-details update.
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                              m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' DB5 branch of the case-details update. This is the last LetterTable write of the
            ' method.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                              m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
        End Select
        ' Guard before the DebtorLetters update.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If
        ' Updates every DebtorLetters row of the account with both agreement names and a LastDate2
        ' value chosen from the payment fields below.
        strSQL = "UPDATE DebtorLetters SET"
        strSQL = strSQL & " JCAgreementName = '" & m_strTxtJCAgreementName1 & "'"
        strSQL = strSQL & ", JDAgreementName = '" & m_strTxtJDAgreementName1 & "'"
        ' The payment text is compared as a string with "$0.00". Any other text, including "0.00"
        ' or "$0", counts as a payment and takes the txtDate1 branch. Exactly one of this If and
        ' the next runs, because they test the same comparison in opposite ways.
        If txtPayment1.Text <> "$0.00" Then
            ' A string comparison with > "" is true for any non-empty text, even a single space.
            ' The date text is quoted after its single quotes are doubled; empty text writes an
            ' unquoted NULL.
            If txtDate1.Text > "" Then
                strSQL = strSQL & ", LastDate2 = '" & Replace(txtDate1.Text, "'", "''") & "'"
            Else
                strSQL = strSQL & ", LastDate2 = NULL"
            End If
        End If
        ' With txtPayment1 showing exactly "$0.00", LastDate2 comes from txtDate2 instead. For
        ' example, a zero payment and an empty txtDate2 produce LastDate2 = NULL.
        If txtPayment1.Text = "$0.00" Then
            If txtDate2.Text > "" Then
                strSQL = strSQL & ", LastDate2 = '" & Replace(txtDate2.Text, "'", "''") & "'"
            Else
                strSQL = strSQL & ", LastDate2 = NULL"
            End If
        End If
        ' No IDNumber or Type filter, so all DebtorLetters rows of the account get the names and
        ' the date.
        strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' Dispatch for the DebtorLetters update. Case 1 adds the terminator because no OnlineID
        ' clause was appended.
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or
                              m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.ExecuteNonQuery()
                ' Mirrors the DebtorLetters update to the backup local connection when p_shoUseBK
                ' = 1.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                              m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch excf As Exception

                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                End If
            ' DB2 branch of the DebtorLetters update.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                              m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' DB3 branch of the DebtorLetters update.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                              m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = strSQL
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' DB4 branch of the DebtorLetters update.
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                              m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
            ' DB5 branch of the DebtorLetters update. After it, only the sync phase remains.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                              m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception

                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch excf As Exception

                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                        Exit Sub
                    End If
                End Try
        End Select
        ' Sync phase: runs when p_shoHasOnline = 1, even on the local database, or whenever
        ' p_shoDataBase is above 1. With p_shoDataBase = 1 and p_shoHasOnline not 1, it is skipped
        ' and the method just restores the cursor.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' Connectivity guard repeated inside the sync phase, before the loop starts.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            ' Two passes in fixed order: pass 1 removes the account's RPSyncMA rows that meet the
            ' Tagged condition, and pass 2 inserts one new row. If pass 1 stops on an error box,
            ' pass 2 never runs, so no row is inserted.
            For i = 1 To 2
                Select Case i
                    Case 1
                        strSQL = "DELETE FROM RPSyncMA"
                        strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
                        ' The OnlineID filter is used on every database here, including 1, where
                        ' p_strOnlineID(1) is read.
                        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & " AND Tagged = '';"
                    Case 2
                        ' The insert names only AccountNumber and OnlineID; every other RPSyncMA
                        ' column is left to the table's own defaults. For account A100 with
                        ' OnlineID X the text is INSERT INTO RPSyncMA (AccountNumber, OnlineID)
                        ' VALUES ('A100', 'X');
                        strSQL = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & m_strAccountNumber & "',"
                        strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & ");"

                End Select
                ' Both loop statements already end with a semicolon, so unlike the earlier phases,
                ' Case 1 here adds none.
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or
                                      m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_command.CommandText = strSQL
                        ' Local primary execute for each pass, again outside a Try.
                        m_command.ExecuteNonQuery()
                        ' Each pass is mirrored to the backup connection before the loop moves on,
                        ' so the backup also receives the delete before the insert.
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or
                                      m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception

                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    ' Retry pause for the backup sync statement. The same pause
                                    ' applies whichever of the two passes failed.
                                    Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch excf As Exception

                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                    ' DB2 branch of the sync statements, run once per pass with the text built for
                    ' that pass.
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or
                              m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_commandDB2.CommandText = strSQL
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception

                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch excf As Exception

                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    ' DB3 branch of the sync statements.
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or
                              m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_commandDB3.CommandText = strSQL
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception

                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch excf As Exception

                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    ' DB4 branch of the sync statements.
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or
                              m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_commandDB4.CommandText = strSQL
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception

                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch excf As Exception

                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    ' DB5 branch of the sync statements. A failure on pass 1 here likewise ends
                    ' the method before the insert.
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or
                              m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_commandDB5.CommandText = strSQL
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception

                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch excf As Exception

                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excf.Message & "   " & excf.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                End Select

            Next

        End If

        ' Normal end, reached after every phase that applies has run. Restores the default cursor.
        Cursor.Current = Cursors.Default

    End Sub

End Class
