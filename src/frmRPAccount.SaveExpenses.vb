Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Helper
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO
Imports System.Net.Mail
Imports System.Management
Imports System.Threading

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Declares"

#End Region

#Region "Routines"

    Private Sub SaveExpenses()

        ' When m_shoIsLockedJ is 1 the routine returns before the cursor changes or any statement
        ' is built, so no snapshot is taken and no table is written.
        If m_shoIsLockedJ = 1 Then Exit Sub

        ' The cursor is set back to the default only on the success path at the end; the early
        ' returns below do not reach that line.
        Cursor.Current = Cursors.WaitCursor

        ' strSQL is reused for every statement in the routine: the snapshot passes, the payment
        ' update, each write attempt and each read-back.
        Dim strSQL As String = ""
        ' found works as a flag that is 0 until the read-back of ExpenseDate1 matches the screen,
        ' and 1 after that.
        Dim found As Short
        ' counter first selects the snapshot pass (1 or 2) and is later reset to count the
        ' write-and-verify attempts.
        Dim counter As Short
        Dim strExpenseDate As String
        ' One UTC instant is captured here, so the restore ID and the HistoryDate stamp both come
        ' from the same value. The rows copied to ExpensesH carry that stamp too.
        Dim dtmHistoryDate As Date = System.DateTime.UtcNow

        ' These arrays hold the column names read from RPExpenses for the remote snapshot copy.
        ' With bounds 0 to 200 they hold at most 201 names.
        Dim arrExpensesFields(200) As String
        Dim arrExpensesValues(200) As String

        ' Trim turns the Date into text using the current culture. The restore ID therefore names
        ' the same instant as the HistoryDate stamp, but its text need not match the yyyy-MM-dd
        ' HH:mm:ss literal written below.
        m_strExpensesRestoreID = Trim(dtmHistoryDate)

        ' Remote databases (p_shoDataBase above 1) need p_shoHasInternet to be nonzero. Without it
        ' the panel is hidden and the routine returns before the snapshot. The local database (1)
        ' goes ahead whatever p_shoHasInternet holds.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' Two passes share the execution code further down. Pass 1 stamps HistoryDate on the
        ' account's current Expenses rows, and pass 2 copies those rows into ExpensesH. The stamp
        ' has to run first; otherwise the copied rows would keep whatever HistoryDate an earlier
        ' save left on them.
        For counter = 1 To 2

            Select Case counter

                Case Is = 1

                    strSQL = "UPDATE Expenses"
                    ' The fixed pattern and the invariant culture keep this literal independent of
                    ' the machine's regional settings. For example, 2:05:09 PM is always written
                    ' as 14:05:09, with the four-digit year first.
                    strSQL = strSQL & " SET HistoryDate = '" & dtmHistoryDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"

                    strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"

                Case Is = 2

                    ' The local database copies with Expenses.*, which depends on ExpensesH having
                    ' the same columns in the same order as Expenses. Remote databases instead
                    ' build an explicit column list, so a column-order difference there does not
                    ' matter.
                    If p_shoDataBase = 1 Then
                        strSQL = "INSERT INTO ExpensesH"
                        strSQL = strSQL & " SELECT Expenses.*"
                        strSQL = strSQL & " FROM Expenses"

                        strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
                    Else
                        '-----------------------
                        'Get the FieldNames
                        '-----------------------
                        strSQL = "SELECT FieldName"
                        ' The columns to copy are taken from the rows of RPExpenses. They are read
                        ' over m_ConnectionW, not over the remote connection that later runs the
                        ' INSERT.
                        strSQL = strSQL & " FROM RPExpenses;"

                        ' m_ConnectionW is reopened only when it reports Closed or Broken; an open
                        ' connection is reused as it is.
                        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If

                        m_daDataAdapterW = New OleDbDataAdapter(strSQL, m_ConnectionW)
                        ' Clearing before Fill keeps rows from an earlier read out of the table,
                        ' so Rows.Count equals the number of field names just returned.
                        m_recSelectW.Clear()
                        m_daDataAdapterW.Fill(m_recSelectW)

                        ' Names are stored trimmed, in the order the query returns them. The
                        ' insert list and the select list are both built from this one array, so
                        ' their columns always line up position by position.
                        For rowIndexD As Int16 = 0 To m_recSelectW.Rows.Count - 1
                            arrExpensesFields(rowIndexD) = Trim(m_recSelectW.Rows(rowIndexD).Item("FieldName").ToString)
                        Next

                        '-----------------------
                        'Get the Values
                        '-----------------------
                        strSQL = "INSERT INTO ExpensesH ("

                        ' Every name except the last is written with a trailing comma, and the
                        ' last one closes the list. For example, fields A, B and C produce INSERT
                        ' INTO ExpensesH (A, B, C) SELECT A, B, C FROM Expenses.
                        For rowIndexD As Int16 = 0 To m_recSelectW.Rows.Count - 2
                            strSQL = strSQL & arrExpensesFields(rowIndexD) & ", "
                        Next

                        strSQL = strSQL & arrExpensesFields(m_recSelectW.Rows.Count - 1) & ") SELECT "

                        ' The select list repeats the same names in the same order, so each
                        ' ExpensesH column is filled from the Expenses column with the same name.
                        For rowIndexD As Int16 = 0 To m_recSelectW.Rows.Count - 2
                            strSQL = strSQL & arrExpensesFields(rowIndexD) & ", "
                        Next

                        strSQL = strSQL & arrExpensesFields(m_recSelectW.Rows.Count - 1)

                        strSQL = strSQL & " FROM Expenses"

                        strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"

                    End If

            End Select

            ' On remote databases both passes are narrowed to the OnlineID stored in p_strOnlineID
            ' at index p_shoDataBase. The local database filters on AccountNumber alone.
            If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"

            ' The terminator is appended only after the optional OnlineID filter, so it always
            ' closes the complete statement.
            strSQL = strSQL & ";"

            ' Exactly one case runs per pass, chosen by p_shoDataBase, and each case owns its own
            ' connection and command. A value outside 1 to 5 matches no case, and the pass then
            ' executes nothing.
            Select Case p_shoDataBase
                Case Is = 1
                    ' The state is checked before every statement rather than once per routine,
                    ' because an earlier statement or attempt may have left the connection Closed
                    ' or Broken.
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If

                    '============================================
                    'Update Expenses file
                    '============================================
                    Try
                        ' The command object is shared: its CommandText is overwritten for each
                        ' pass, so pass 2 replaces the UPDATE text set in pass 1.
                        m_command.CommandText = strSQL
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception

                        ' Only messages that contain one of these three phrases, compared in upper
                        ' case, count as temporary and get a single retry. Any other error goes
                        ' straight to the message in the Else branch.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                            ' The routine waits p_shoTimer * 7 milliseconds before the single
                            ' retry; for example, a p_shoTimer of 500 gives 3.5 seconds.
                            ' Thread.Sleep blocks the calling thread for that whole time.
                            Thread.Sleep(p_shoTimer * 7)

                            Try
                                ' The same text is assigned again before the retry, so the second
                                ' attempt runs exactly the statement that failed.
                                m_command.CommandText = strSQL
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' A second failure reports the error number, message, stack trace
                                ' and full statement, then abandons the save. Any remaining
                                ' snapshot pass, the payment update and the expense write are all
                                ' skipped.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                        Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                        MsgBoxStyle.Critical)
                                Exit Sub
                            End Try

                        Else
                            ' An error whose message matches none of the three phrases is reported
                            ' at once, without a retry, and ends the save here.
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                    Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                    MsgBoxStyle.Critical)
                            Exit Sub
                        End If

                    End Try


                    ' When p_shoUseBK is 1, the same statement also runs on the m_Connection1
                    ' pair. It runs only after the main connection has accepted it; only the local
                    ' case has this second target.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            ' m_Connection1 is reopened by GetConnection1 under the same Closed or
                            ' Broken rule as the main connection.
                            GetConnection1()
                        End If

                        Try
                            ' The rule for the second target matches the main one: one pause of
                            ' p_shoTimer * 7 and one more try, and only for the three listed
                            ' messages.
                            m_command1.CommandText = strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                                Thread.Sleep(p_shoTimer * 7)

                                Try
                                    m_command1.CommandText = strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    ' A failure reported here comes after the main connection has
                                    ' already run this statement. The save stops, so the later
                                    ' passes do not reach either target.
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                            Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                            MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try

                            Else
                                ' Errors outside the three phrases are reported at once for the
                                ' second target as well, and the routine returns.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                        Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                        MsgBoxStyle.Critical)
                                Exit Sub
                            End If

                        End Try

                    End If

                ' Database 2 runs the statement on m_ConnectionDB2 and m_commandDB2 only; there is
                ' no second target for remote cases.
                Case Is = 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If

                    Try
                        ' The statement text already ends with the OnlineID filter and semicolon
                        ' appended before this Select Case.
                        m_commandDB2.CommandText = strSQL
                        m_commandDB2.ExecuteNonQuery()

                    Catch ex As Exception

                        ' The same three phrases decide the retry. The test is a substring check,
                        ' so a phrase matches wherever it appears in the provider's message.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                            ' The pause before the only retry is the same p_shoTimer * 7
                            ' milliseconds.
                            Thread.Sleep(p_shoTimer * 7)

                            Try
                                m_commandDB2.CommandText = strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' A second failure on database 2 shows the full diagnostic and
                                ' leaves the remaining stages unrun.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                        Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                        MsgBoxStyle.Critical)
                                Exit Sub
                            End Try

                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                    Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                    MsgBoxStyle.Critical)
                            Exit Sub

                        End If

                    End Try

                ' Database 3 follows the same pattern on its own connection pair: reopen if
                ' needed, run, retry once on a temporary error, otherwise report and return.
                Case Is = 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If

                    Try
                        m_commandDB3.CommandText = strSQL
                        m_commandDB3.ExecuteNonQuery()

                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                            ' The retry for database 3 waits p_shoTimer * 7 milliseconds, as in
                            ' the other cases.
                            Thread.Sleep(p_shoTimer * 7)

                            Try
                                m_commandDB3.CommandText = strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                        Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                        MsgBoxStyle.Critical)
                                Exit Sub
                            End Try

                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                    Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                    MsgBoxStyle.Critical)
                            Exit Sub

                        End If

                    End Try

                ' Database 4 repeats the pattern with m_ConnectionDB4 and m_commandDB4.
                Case Is = 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If

                    Try
                        m_commandDB4.CommandText = strSQL
                        m_commandDB4.ExecuteNonQuery()

                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                            ' The pause before the retry is again p_shoTimer * 7 milliseconds.
                            Thread.Sleep(p_shoTimer * 7)

                            Try
                                m_commandDB4.CommandText = strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                        Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                        MsgBoxStyle.Critical)
                                Exit Sub
                            End Try

                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                    Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                    MsgBoxStyle.Critical)
                            Exit Sub

                        End If

                    End Try

                ' Database 5 repeats the pattern with m_ConnectionDB5 and m_commandDB5.
                Case Is = 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If

                    Try
                        m_commandDB5.CommandText = strSQL
                        m_commandDB5.ExecuteNonQuery()

                    Catch ex As Exception

                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                            ' The pause before the retry is again p_shoTimer * 7 milliseconds.
                            Thread.Sleep(p_shoTimer * 7)

                            Try
                                m_commandDB5.CommandText = strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                        Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                        MsgBoxStyle.Critical)
                                Exit Sub
                            End Try

                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                                    Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                                    MsgBoxStyle.Critical)
                            Exit Sub

                        End If

                    End Try

            End Select

        Next

        '============================================
        'Update the Payment file
        '============================================
        strSQL = "UPDATE payment1"
        ' CDec parses each label's text under the current culture, and the Decimal is then turned
        ' back into text inside quotes. For example, 1,250.50 under a US culture is written as
        ' '1250.50'. A label that CDec cannot parse raises an exception while the statement is
        ' being built.
        strSQL = strSQL & " SET TotalExpenses = '" & CDec(lblTotalExpenses.Text) & "'"
        strSQL = strSQL & ", AdjustedTotalExpenses = '" & CDec(lblAdjustedTotalExpenses.Text) & "'"
        strSQL = strSQL & ", AdjustedOwed = '" & CDec(lblAdjustedOwed.Text) & "'"
        ' Concatenating the Boolean writes the bare word True or False, without quotes, as the
        ' CollectionFee value.
        strSQL = strSQL & ", CollectionFee = " & chkCollectionFee.Checked
        strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"

        ' For remote databases the statement, already ending in its semicolon, is passed to
        ' OnlineSQL through the shared m_strSQL field. The text OnlineSQL leaves in that field is
        ' what gets executed, so these three lines must stay in this order.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"

            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If

        ' Exactly one case runs, chosen by p_shoDataBase, and each uses its own connection and
        ' command pair.
        Select Case p_shoDataBase
            Case Is = 1
                ' The local statement gets its terminator here, because it skipped the remote
                ' branch above that added one.
                strSQL = strSQL & ";"

                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                ' CommandText is set once before the Try, so the retry simply executes the same
                ' command again.
                m_command.CommandText = strSQL
                Try
                    m_command.ExecuteNonQuery()
                Catch ex As Exception
                    ' As in the snapshot stage, only the three listed phrases lead to a retry.
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                        ' The routine pauses p_shoTimer * 7 milliseconds before the single retry.
                        Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex2 As Exception
                            ' If the retry fails, the save stops with the snapshot rows already
                            ' copied to ExpensesH and the expense fields not yet written.
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                    Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    MsgBoxStyle.Critical)
                            Exit Sub
                        End Try

                    Else
                        ' Other errors stop the save here, without a retry.
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

                '3/26/2019
                If p_shoUseBK = 1 Then
                    ' With p_shoUseBK at 1 the payment update is repeated on m_Connection1, after
                    ' the main database has taken it.
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    ' The second command gets the same text, terminator included.
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                            ' The second target uses the same single pause of p_shoTimer * 7 and
                            ' one retry.
                            Thread.Sleep(p_shoTimer * 7)

                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' A failure here comes after the main database has already updated
                                ' payment1, and the expense write that follows is skipped.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                        Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        MsgBoxStyle.Critical)
                                Exit Sub
                            End Try

                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                    Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                    '3/26/2019
                End If

            ' Database 2 runs the payment statement as OnlineSQL produced it.
            Case Is = 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                        ' The pause is p_shoTimer * 7 milliseconds, then the command runs once
                        ' more.
                        Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                    Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    MsgBoxStyle.Critical)
                            Exit Sub
                        End Try

                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            ' Database 3 runs the payment update on its own pair, with the same single-retry rule.
            Case Is = 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = strSQL
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                        Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                    Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    MsgBoxStyle.Critical)
                            Exit Sub
                        End Try

                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            ' Database 4 runs the payment update on its own pair, with the same single-retry rule.
            Case Is = 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                        Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                    Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    MsgBoxStyle.Critical)
                            Exit Sub
                        End Try

                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            ' Database 5 runs the payment update on its own pair, with the same single-retry rule.
            Case Is = 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then

                        Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                    Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    MsgBoxStyle.Critical)
                            Exit Sub
                        End Try

                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                End Try

        End Select
        '============================================
        'End of Update the Payment file
        '============================================


        '============================================
        'Verify the Expenses record and update
        '============================================

        found = 0
        ' counter is reset here because this loop reuses it to count write-and-verify attempts.
        counter = 0

        ' Each pass writes every field and then reads back ExpenseDate1. The loop ends on a match
        ' or after the fourth pass, because counter > 3 first becomes true when counter reaches 4.
        Do
            ' counter is raised at the top of each pass, so it equals the number of attempts made
            ' so far, including the current one.
            counter = counter + 1

            strSQL = "UPDATE Expenses"
            ' Each amount box must hold text that CDec can parse under the current culture. The
            ' conversion happens while the statement is being built, so a bad value raises an
            ' exception before anything is sent.
            strSQL = strSQL & " SET ExpenseAmount1 = '" & CDec(txtExpenseAmount1.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount2 = '" & CDec(txtExpenseAmount2.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount3 = '" & CDec(txtExpenseAmount3.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount4 = '" & CDec(txtExpenseAmount4.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount5 = '" & CDec(txtExpenseAmount5.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount6 = '" & CDec(txtExpenseAmount6.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount7 = '" & CDec(txtExpenseAmount7.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount8 = '" & CDec(txtExpenseAmount8.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount9 = '" & CDec(txtExpenseAmount9.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount10 = '" & CDec(txtExpenseAmount10.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount11 = '" & CDec(txtExpenseAmount11.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount12 = '" & CDec(txtExpenseAmount12.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount13 = '" & CDec(txtExpenseAmount13.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount14 = '" & CDec(txtExpenseAmount14.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount15 = '" & CDec(txtExpenseAmount15.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount16 = '" & CDec(txtExpenseAmount16.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount17 = '" & CDec(txtExpenseAmount17.Text) & "'"
            strSQL = strSQL & ", ExpenseAmount18 = '" & CDec(txtExpenseAmount18.Text) & "'"
            ' Dates are written as the raw text of each box, with quotes doubled by
            ' SqlLiteralText, so the database receives whatever format the box holds.
            strSQL = strSQL & ", ExpenseDate1 = '" & SqlLiteralText(txtExpenseDate1.Text) & "'"
            strSQL = strSQL & ", ExpenseDate2 = '" & SqlLiteralText(txtExpenseDate2.Text) & "'"
            strSQL = strSQL & ", ExpenseDate3 = '" & SqlLiteralText(txtExpenseDate3.Text) & "'"
            strSQL = strSQL & ", ExpenseDate4 = '" & SqlLiteralText(txtExpenseDate4.Text) & "'"
            strSQL = strSQL & ", ExpenseDate5 = '" & SqlLiteralText(txtExpenseDate5.Text) & "'"
            strSQL = strSQL & ", ExpenseDate6 = '" & SqlLiteralText(txtExpenseDate6.Text) & "'"
            strSQL = strSQL & ", ExpenseDate7 = '" & SqlLiteralText(txtExpenseDate7.Text) & "'"
            strSQL = strSQL & ", ExpenseDate8 = '" & SqlLiteralText(txtExpenseDate8.Text) & "'"
            strSQL = strSQL & ", ExpenseDate9 = '" & SqlLiteralText(txtExpenseDate9.Text) & "'"
            strSQL = strSQL & ", ExpenseDate10 = '" & SqlLiteralText(txtExpenseDate10.Text) & "'"
            strSQL = strSQL & ", ExpenseDate11 = '" & SqlLiteralText(txtExpenseDate11.Text) & "'"
            strSQL = strSQL & ", ExpenseDate12 = '" & SqlLiteralText(txtExpenseDate12.Text) & "'"
            strSQL = strSQL & ", ExpenseDate13 = '" & SqlLiteralText(txtExpenseDate13.Text) & "'"
            strSQL = strSQL & ", ExpenseDate14 = '" & SqlLiteralText(txtExpenseDate14.Text) & "'"
            strSQL = strSQL & ", ExpenseDate15 = '" & SqlLiteralText(txtExpenseDate15.Text) & "'"
            strSQL = strSQL & ", ExpenseDate16 = '" & SqlLiteralText(txtExpenseDate16.Text) & "'"
            strSQL = strSQL & ", ExpenseDate17 = '" & SqlLiteralText(txtExpenseDate17.Text) & "'"
            strSQL = strSQL & ", ExpenseDate18 = '" & SqlLiteralText(txtExpenseDate18.Text) & "'"
            ' Memo values come from the m_strTxtExpenseMemo fields rather than from controls, so
            ' those fields must be filled before this routine runs. A field that is Nothing is
            ' written as an empty string.
            strSQL = strSQL & ", ExpenseMemo1 = '" & SqlLiteralText(m_strTxtExpenseMemo1) & "'"
            strSQL = strSQL & ", ExpenseMemo2 = '" & SqlLiteralText(m_strTxtExpenseMemo2) & "'"
            strSQL = strSQL & ", ExpenseMemo3 = '" & SqlLiteralText(m_strTxtExpenseMemo3) & "'"
            strSQL = strSQL & ", ExpenseMemo4 = '" & SqlLiteralText(m_strTxtExpenseMemo4) & "'"
            strSQL = strSQL & ", ExpenseMemo5 = '" & SqlLiteralText(m_strTxtExpenseMemo5) & "'"
            strSQL = strSQL & ", ExpenseMemo6 = '" & SqlLiteralText(m_strTxtExpenseMemo6) & "'"
            strSQL = strSQL & ", ExpenseMemo7 = '" & SqlLiteralText(m_strTxtExpenseMemo7) & "'"
            strSQL = strSQL & ", ExpenseMemo8 = '" & SqlLiteralText(m_strTxtExpenseMemo8) & "'"
            strSQL = strSQL & ", ExpenseMemo9 = '" & SqlLiteralText(m_strTxtExpenseMemo9) & "'"
            strSQL = strSQL & ", ExpenseMemo10 = '" & SqlLiteralText(m_strTxtExpenseMemo10) & "'"
            strSQL = strSQL & ", ExpenseMemo11 = '" & SqlLiteralText(m_strTxtExpenseMemo11) & "'"
            strSQL = strSQL & ", ExpenseMemo12 = '" & SqlLiteralText(m_strTxtExpenseMemo12) & "'"
            strSQL = strSQL & ", ExpenseMemo13 = '" & SqlLiteralText(m_strTxtExpenseMemo13) & "'"
            strSQL = strSQL & ", ExpenseMemo14 = '" & SqlLiteralText(m_strTxtExpenseMemo14) & "'"
            strSQL = strSQL & ", ExpenseMemo15 = '" & SqlLiteralText(m_strTxtExpenseMemo15) & "'"
            strSQL = strSQL & ", ExpenseMemo16 = '" & SqlLiteralText(m_strTxtExpenseMemo16) & "'"
            strSQL = strSQL & ", ExpenseMemo17 = '" & SqlLiteralText(m_strTxtExpenseMemo17) & "'"
            strSQL = strSQL & ", ExpenseMemo18 = '" & SqlLiteralText(m_strTxtExpenseMemo18) & "'"
            ' The non-expense group has 14 slots, against 18 for expenses. Its amounts, dates and
            ' memos follow the same conversion rules as the expense fields.
            strSQL = strSQL & ", NonExpenseAmount1 = '" & CDec(txtNonExpenseAmount1.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount2 = '" & CDec(txtNonExpenseAmount2.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount3 = '" & CDec(txtNonExpenseAmount3.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount4 = '" & CDec(txtNonExpenseAmount4.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount5 = '" & CDec(txtNonExpenseAmount5.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount6 = '" & CDec(txtNonExpenseAmount6.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount7 = '" & CDec(txtNonExpenseAmount7.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount8 = '" & CDec(txtNonExpenseAmount8.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount9 = '" & CDec(txtNonExpenseAmount9.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount10 = '" & CDec(txtNonExpenseAmount10.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount11 = '" & CDec(txtNonExpenseAmount11.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount12 = '" & CDec(txtNonExpenseAmount12.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount13 = '" & CDec(txtNonExpenseAmount13.Text) & "'"
            strSQL = strSQL & ", NonExpenseAmount14 = '" & CDec(txtNonExpenseAmount14.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate1 = '" & SqlLiteralText(txtNonExpenseDate1.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate2 = '" & SqlLiteralText(txtNonExpenseDate2.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate3 = '" & SqlLiteralText(txtNonExpenseDate3.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate4 = '" & SqlLiteralText(txtNonExpenseDate4.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate5 = '" & SqlLiteralText(txtNonExpenseDate5.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate6 = '" & SqlLiteralText(txtNonExpenseDate6.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate7 = '" & SqlLiteralText(txtNonExpenseDate7.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate8 = '" & SqlLiteralText(txtNonExpenseDate8.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate9 = '" & SqlLiteralText(txtNonExpenseDate9.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate10 = '" & SqlLiteralText(txtNonExpenseDate10.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate11 = '" & SqlLiteralText(txtNonExpenseDate11.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate12 = '" & SqlLiteralText(txtNonExpenseDate12.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate13 = '" & SqlLiteralText(txtNonExpenseDate13.Text) & "'"
            strSQL = strSQL & ", NonExpenseDate14 = '" & SqlLiteralText(txtNonExpenseDate14.Text) & "'"
            strSQL = strSQL & ", NonExpenseMemo1 = '" & SqlLiteralText(m_strTxtNonExpenseMemo1) & "'"
            strSQL = strSQL & ", NonExpenseMemo2 = '" & SqlLiteralText(m_strTxtNonExpenseMemo2) & "'"
            strSQL = strSQL & ", NonExpenseMemo3 = '" & SqlLiteralText(m_strTxtNonExpenseMemo3) & "'"
            strSQL = strSQL & ", NonExpenseMemo4 = '" & SqlLiteralText(m_strTxtNonExpenseMemo4) & "'"
            strSQL = strSQL & ", NonExpenseMemo5 = '" & SqlLiteralText(m_strTxtNonExpenseMemo5) & "'"
            strSQL = strSQL & ", NonExpenseMemo6 = '" & SqlLiteralText(m_strTxtNonExpenseMemo6) & "'"
            strSQL = strSQL & ", NonExpenseMemo7 = '" & SqlLiteralText(m_strTxtNonExpenseMemo7) & "'"
            strSQL = strSQL & ", NonExpenseMemo8 = '" & SqlLiteralText(m_strTxtNonExpenseMemo8) & "'"
            strSQL = strSQL & ", NonExpenseMemo9 = '" & SqlLiteralText(m_strTxtNonExpenseMemo9) & "'"
            strSQL = strSQL & ", NonExpenseMemo10 = '" & SqlLiteralText(m_strTxtNonExpenseMemo10) & "'"
            strSQL = strSQL & ", NonExpenseMemo11 = '" & SqlLiteralText(m_strTxtNonExpenseMemo11) & "'"
            strSQL = strSQL & ", NonExpenseMemo12 = '" & SqlLiteralText(m_strTxtNonExpenseMemo12) & "'"
            strSQL = strSQL & ", NonExpenseMemo13 = '" & SqlLiteralText(m_strTxtNonExpenseMemo13) & "'"
            strSQL = strSQL & ", NonExpenseMemo14 = '" & SqlLiteralText(m_strTxtNonExpenseMemo14) & "'"

            ' The statement is limited to the current account by m_strAccountNumber, placed
            ' directly inside quotes.
            strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"

            ' Each attempt rebuilds the text and passes it through OnlineSQL again, so every retry
            ' pass uses a freshly produced statement.
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"

                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If

            Select Case p_shoDataBase
                Case Is = 1
                    ' The local statement gets its terminator here, since it did not take the
                    ' remote branch.
                    strSQL = strSQL & ";"

                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' The text is set once, and all attempts on this command reuse it.
                    m_command.CommandText = strSQL
                    Try
                        ' In this stage any exception is retried, whatever its message, for up to
                        ' three attempts in all.
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        ' DoEvents runs before and after each pause so the form can handle queued
                        ' messages. The first pause is p_shoTimer * 2 and the second p_shoTimer *
                        ' 3; for example, with p_shoTimer at 100 they are 200 and 300
                        ' milliseconds.
                        Application.DoEvents()
                        Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex2 As Exception
                            Application.DoEvents()
                            Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex3 As Exception
                                ' After the third failure, two specific company IDs see the full
                                ' diagnostic with the statement and stack trace. Every other
                                ' company sees a short message with the provider's text. Either
                                ' way the routine returns without the read-back.
                                If p_strCompanyID = p_strBrianID Or p_strCompanyID = p_strPaulID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                        Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        MsgBoxStyle.Critical)
                                Else
                                    MsgBox("Account Screen - Unable to save the Expenses record.     " & ex3.Message, MsgBoxStyle.Critical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                    ' When p_shoUseBK is 1, the same update runs on m_Connection1 with the same
                    ' three-attempt schedule, after the main database has accepted it.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If

                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            Application.DoEvents()
                            Thread.Sleep(p_shoTimer * 2)
                            Application.DoEvents()
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex2 As Exception
                                Application.DoEvents()
                                Thread.Sleep(p_shoTimer * 3)
                                Application.DoEvents()
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex3 As Exception
                                    ' A third failure on the second target reports in the same two
                                    ' forms and returns, leaving the main database already
                                    ' updated.
                                    If p_strCompanyID = p_strBrianID Or p_strCompanyID = p_strPaulID Then
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                            Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                            MsgBoxStyle.Critical)
                                    Else
                                        MsgBox("Account Screen - Unable to save the Expenses record.     " & ex3.Message, MsgBoxStyle.Critical)
                                    End If
                                    Exit Sub
                                End Try
                            End Try
                        End Try

                    End If

                ' Remote databases 2 to 5 each repeat the three-attempt schedule on their own
                ' command, with no second target.
                Case Is = 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If

                    m_commandDB2.CommandText = strSQL

                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        Application.DoEvents()
                        ' The pauses for database 2 are p_shoTimer * 2 and then p_shoTimer * 3
                        ' milliseconds.
                        Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            Application.DoEvents()
                            Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrianID Or p_strCompanyID = p_strPaulID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                        Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        MsgBoxStyle.Critical)
                                Else
                                    MsgBox("Account Screen - Unable to save the Expenses record.     " & ex3.Message, MsgBoxStyle.Critical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                ' Database 3 uses the same three-attempt schedule and the same two forms of
                ' failure message.
                Case Is = 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If

                    m_commandDB3.CommandText = strSQL

                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        Application.DoEvents()
                        Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex2 As Exception
                            Application.DoEvents()
                            Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrianID Or p_strCompanyID = p_strPaulID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                        Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        MsgBoxStyle.Critical)
                                Else
                                    MsgBox("Account Screen - Unable to save the Expenses record.     " & ex3.Message, MsgBoxStyle.Critical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                ' Database 4 uses the same three-attempt schedule and the same two forms of
                ' failure message.
                Case Is = 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If

                    m_commandDB4.CommandText = strSQL

                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        Application.DoEvents()
                        Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex2 As Exception
                            Application.DoEvents()
                            Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrianID Or p_strCompanyID = p_strPaulID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                        Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        MsgBoxStyle.Critical)
                                Else
                                    MsgBox("Account Screen - Unable to save the Expenses record.     " & ex3.Message, MsgBoxStyle.Critical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                ' Database 5 uses the same three-attempt schedule and the same two forms of
                ' failure message.
                Case Is = 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If

                    m_commandDB5.CommandText = strSQL

                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        Application.DoEvents()
                        Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex2 As Exception
                            Application.DoEvents()
                            Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrianID Or p_strCompanyID = p_strPaulID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " &
                                        Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        MsgBoxStyle.Critical)
                                Else
                                    MsgBox("Account Screen - Unable to save the Expenses record.     " & ex3.Message, MsgBoxStyle.Critical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

            End Select

            '--------------------------
            'Verify the update took
            '--------------------------
            strSQL = "SELECT ExpenseDate1 FROM Expenses"
            ' Only ExpenseDate1 is read back, and its match alone decides whether the pass counts
            ' as written.
            strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
            ' Remote databases get their terminator here, together with the OnlineID filter; the
            ' local case adds it in its own branch below.
            If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"

            Select Case p_shoDataBase
                Case Is = 1
                    ' The local read-back gets its terminator here.
                    strSQL = strSQL & ";"

                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If

                    ' Every database, remote ones included, is read through an OleDbDataAdapter on
                    ' the connection that matches p_shoDataBase.
                    m_daDataAdapterE = New OleDbDataAdapter(strSQL, m_Connection)

                Case Is = 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If

                    ' Database 2 is read through m_ConnectionDB2, after reopening it if it is
                    ' Closed or Broken.
                    m_daDataAdapterE = New OleDbDataAdapter(strSQL, m_ConnectionDB2)

                Case Is = 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If

                    m_daDataAdapterE = New OleDbDataAdapter(strSQL, m_ConnectionDB3)

                Case Is = 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If

                    m_daDataAdapterE = New OleDbDataAdapter(strSQL, m_ConnectionDB4)

                Case Is = 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If

                    m_daDataAdapterE = New OleDbDataAdapter(strSQL, m_ConnectionDB5)

            End Select

            ' Clearing before Fill keeps a row from an earlier pass from being compared again.
            m_recSelectE.Clear()
            m_daDataAdapterE.Fill(m_recSelectE)

            ' When no row comes back for the account, found stays 0, so a missing record counts as
            ' a failed write and leads to another pass.
            If m_recSelectE.Rows.Count > 0 Then
                strExpenseDate = Trim(m_recSelectE.Rows(0).Item("ExpenseDate1").ToString)
                ' Both sides are trimmed and upper-cased, so differences only in case or in
                ' surrounding spaces still match; for example, n/a and N/A compare equal. The
                ' database must return the date in the same text form the box holds.
                If UCase(Trim(strExpenseDate)) = UCase(Trim(txtExpenseDate1.Text)) Then
                    found = 1
                End If
            End If

            ' On a mismatch, CloseConnections runs and the routine waits p_shoTimer * 2
            ' milliseconds. At the next pass, the Closed or Broken checks call the matching Get
            ' routine for any connection left closed.
            If found = 0 Then
                CloseConnections()
                Thread.Sleep(p_shoTimer * 2)
            End If

        Loop Until found = 1 Or counter > 3

        ' After four passes without a match, three specific company IDs see a short diagnostic and
        ' every other company sees a critical message. The routine then returns.
        If found = 0 Then
            If p_strCompanyID = p_strBrianID Or p_strCompanyID = p_strPaulID Or p_strCompanyID = p_strJamesID Then
                MsgBox("The update did not take")
            Else
                MsgBox("Account Screen - Unable to save the Expenses record.", MsgBoxStyle.Critical)
            End If
            Exit Sub
        End If

        ' counter holds the number of passes used. For example, a match on the second pass leaves
        ' counter at 2, and the same three company IDs are told there were 2 tries. A match on the
        ' first pass shows nothing.
        If counter > 1 Then
            If p_strCompanyID = p_strBrianID Or p_strCompanyID = p_strPaulID Or p_strCompanyID = p_strJamesID Then
                MsgBox("There were " & counter & " tries to update the Expenses record")
            End If
        End If

        ' This line is reached only when the read-back matched; every earlier exit returns before
        ' it.
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prepares text to sit inside a single-quoted SQL literal. Nothing becomes an empty string and
    ''' each apostrophe is doubled; for example, it's becomes it''s. No other characters are
    ''' changed.
    ''' </summary>
    Private Function SqlLiteralText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

#End Region

End Class
