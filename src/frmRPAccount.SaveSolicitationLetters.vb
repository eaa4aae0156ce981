Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Microsoft.VisualBasic
Imports System.Threading
Imports WshNamespace
Imports Microsoft.Office.Interop
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the solicitation letter settings of the current account in this order. First it makes
    ''' sure the 'solicitation1' row exists in DebtorLetters, then updates it from the form, then
    ''' deletes the account's other DebtorLetters rows. Next it rebuilds the account's LetterTable
    ''' queue from the dated letters 2 to 11. Finally, when online sync applies, it replaces the
    ''' untagged RPSyncMA row. The update needs the row inserted first, and the queue is cleared
    ''' before it is refilled.
    ''' </summary>
    Private Sub SaveSolicitationLetters()
        ' A locked account is left untouched. This exit comes before the wait cursor is set.
        If m_shoIsLockedJ = 1 Then Exit Sub
        ' The wait cursor is set only after the lock check and is put back at the end of the
        ' method. Every Exit Sub between here and that reset leaves without reaching it. So a save
        ' that stops early does not restore Cursor.Current to the default here.
        Cursor.Current = Cursors.WaitCursor
        ' strType is assigned once, just before the letter loop, and stays "S" for every queue
        ' row. strDate and strLetterNum start empty and are overwritten only by a letter whose box
        ' has text, so a queue insert never reads these starting values.
        Dim strDate As String = "", strLetterNum As String = "", strType As String
        ' P drives both the letter loop and the sync loop.
        Dim strSQL As String, P As Long, shoFound As Short

        ' Copied before the first exit, so it is set even when the save stops for lack of
        ' internet.
        m_strDebtor1ID = txtIdNumber1.Text
        ' Databases above 1 are not written while p_shoHasInternet is 0; instead Panel8 is hidden
        ' and the method stops. The same check is repeated before each later stage. If the flag
        ' reads 0 when a stage begins, that stage and all after it are skipped, while earlier
        ' writes remain.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            ' The test is false whenever p_shoDataBase is 1 or less, so the internet flag can
            ' never stop a save on database 1. When the test does stop the save, Panel8 is hidden,
            ' and nothing in this method makes it visible again.
            Panel8.Visible = False
            Exit Sub
        End If

        ' Only three columns are named. Every letter column of the new row holds whatever the
        ' table supplies until the update stage writes the full set. That is why the update has to
        ' follow the insert in the same save for the row to reflect the form.
        strSQL = "INSERT INTO DebtorLetters (AccountNumber, idnumber, OnlineID)"
        ' The IDNumber literal 'solicitation1' must match in the insert, in the update's WHERE, in
        ' the delete's <> test and in the queue rows. Changing one without the others leaves the
        ' row unmatched or gets it deleted. Apostrophes in the account number and OnlineID are
        ' doubled so they stay inside the quoted literal.
        strSQL = strSQL & " VALUES ('" & Replace(m_strAccountNumber, "'", "''") & "', '" & "solicitation1" & "', '"
        ' The insert carries its own closing semicolon for every database. On database 1 the row
        ' is stored with p_strOnlineID(1), although the update and delete that follow on database
        ' 1 do not filter by OnlineID at all.
        strSQL = strSQL & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "');"
        ' An empty txtCaseNumberLetters is taken to mean the 'solicitation1' row has not been
        ' inserted yet. The box is filled with the account number right after the insert, so a
        ' later save from the same form goes straight to the update. If the insert stops on an
        ' error, the box stays empty and the next save tries the insert again.
        If txtCaseNumberLetters.Text = "" Then
            ' p_shoDataBase picks the target: 1 uses m_Connection, and 2 to 5 use the matching
            ' numbered DB connection. A value outside 1 to 5 matches no Case, so no write is made,
            ' but the method carries on and still fills txtCaseNumberLetters.
            Select Case p_shoDataBase
                ' Database 1 is the only target written to two places. m_command on m_Connection
                ' runs first, then m_command1 on m_Connection1 when p_shoUseBK is 1. Every other
                ' database gets one write.
                Case 1
                    ' The connection is reopened only when it is Closed or Broken. Any other
                    ' state, such as Open, goes straight to execute.
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                    ' m_command is shared by every stage of this method. Its CommandText is
                    ' replaced at each stage, so whatever runs on it always belongs to the current
                    ' stage.
                    m_command.CommandText = strSQL
                    ' The count of affected rows returned here is not read. Success is judged only
                    ' by the absence of an exception, so a statement that matches nothing still
                    ' counts as done.
                    m_command.ExecuteNonQuery()
                    ' With p_shoUseBK = 1 the same statement is repeated on m_Connection1 after
                    ' the m_command write has succeeded. Only this second write is retried. An
                    ' exception from the m_command write is not caught here and leaves this
                    ' method. The same pattern is used in every later stage.
                    If p_shoUseBK = 1 Then
                        ' m_Connection1 follows the same reconnect rule as m_Connection, and
                        ' GetConnection1 is called only for Closed or Broken. VB's Or evaluates
                        ' both sides, so State is read twice even when the first test is already
                        ' true.
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                        m_command1.CommandText = strSQL
                        ' The colon puts the first attempt on the Try line itself. Only this one
                        ' ExecuteNonQuery is inside the protected part, so the connection check
                        ' and the CommandText assignment above it are outside this handler.
                        Try : m_command1.ExecuteNonQuery()
                        Catch ex1 As Exception
                            ' Only errors whose upper-cased message contains one of these three
                            ' phrases are treated as passing and retried; any other error is
                            ' reported at once. The retry happens one time only. It re-runs the
                            ' CommandText still set on the command after a pause of p_shoTimer * 7
                            ' milliseconds, so a p_shoTimer of 500 gives 3500 ms. The calling
                            ' thread is blocked for that pause.
                            If InStr(UCase(ex1.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex1.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex1.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' With p_shoTimer at 0 the pause is zero milliseconds, so the
                                ' retry follows at once after the thread gives up the rest of its
                                ' time slice.
                                Thread.Sleep(p_shoTimer * 7)
                                ' The second attempt reuses the command and its connection exactly
                                ' as they stand. The connection state is not tested again, and
                                ' GetConnection1 is not called between the two attempts.
                                Try : m_command1.ExecuteNonQuery()
                                Catch ex1A As Exception
                                    ' After the second failure the error text, stack trace and SQL
                                    ' are shown and the method stops. Writes already executed in
                                    ' earlier stages are not undone here, and all later stages
                                    ' never run.
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1A.Message & "   " & ex1A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    ' By this point m_command has already applied the statement to
                                    ' the main database. Only the copy on m_Connection1 lacks this
                                    ' stage's change when the method stops, so the two copies
                                    ' differ by one statement.
                                    Exit Sub
                                End Try
                            Else
                                ' The report carries the first exception's message and stack trace
                                ' together with the full statement text, including the account
                                ' number and OnlineID. Str puts a leading space before a
                                ' non-negative Err.Number, and Trim removes it.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                ' An error of any other kind ends the method after a single
                                ' attempt on m_command1, with no pause. The main copy keeps the
                                ' write already made.
                                Exit Sub
                            End If
                        End Try
                    End If
                ' Databases 2 to 5 each have their own connection and command and no second copy.
                ' Their single write is retried by the same rule as the m_command1 write of
                ' database 1.
                Case 2
                    ' Database 2 reconnects through GetConnectionDB2 only when the state is Closed
                    ' or Broken. Any other state goes straight to the command, as on database 1.
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    ' m_commandDB2 is reused by every stage for database 2. Its CommandText always
                    ' holds the latest statement, and that is the text the retry below runs again.
                    m_commandDB2.CommandText = strSQL
                    ' Unlike database 1, the first write to database 2 sits inside the Try. Every
                    ' failure here ends in a message box and a normal Exit Sub, instead of an
                    ' exception leaving the method.
                    Try : m_commandDB2.ExecuteNonQuery()
                    Catch ex2 As Exception
                        If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The pause is the same p_shoTimer * 7 milliseconds used for the
                            ' backup copy of database 1. For example, a p_shoTimer of 300 waits
                            ' 2100 ms before the second attempt.
                            Thread.Sleep(p_shoTimer * 7)
                            Try : m_commandDB2.ExecuteNonQuery()
                            Catch ex2A As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2A.Message & "   " & ex2A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                ' If the insert fails twice, txtCaseNumberLetters stays empty. The
                                ' next save therefore begins with this insert again rather than
                                ' going straight to the update.
                                Exit Sub
                            End Try
                        Else
                            ' An error whose text contains none of the three phrases gets no
                            ' retry. For example, a message about a missing column is shown after
                            ' the first attempt.
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 3 repeats the database 2 block, using m_ConnectionDB3, m_commandDB3 and
                ' GetConnectionDB3. A change to the retry rule or the message has to be made in
                ' each of these copies, in every stage of the method.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    m_commandDB3.CommandText = strSQL
                    Try : m_commandDB3.ExecuteNonQuery()
                    Catch ex3 As Exception
                        If InStr(UCase(ex3.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex3.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex3.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try : m_commandDB3.ExecuteNonQuery()
                            Catch ex3A As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3A.Message & "   " & ex3A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 4 uses m_ConnectionDB4 and m_commandDB4, with the same single write and
                ' at most one retry after a pause.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    m_commandDB4.CommandText = strSQL
                    Try : m_commandDB4.ExecuteNonQuery()
                    Catch ex4 As Exception
                        If InStr(UCase(ex4.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex4.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex4.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try : m_commandDB4.ExecuteNonQuery()
                            Catch ex4A As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4A.Message & "   " & ex4A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4.Message & "   " & ex4.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 5 is the highest index any Select in this method handles. Each stage's
                ' Select has Cases 1 to 5 only.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    m_commandDB5.CommandText = strSQL
                    Try : m_commandDB5.ExecuteNonQuery()
                    Catch ex5 As Exception
                        If InStr(UCase(ex5.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex5.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex5.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try : m_commandDB5.ExecuteNonQuery()
                            Catch ex5A As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5A.Message & "   " & ex5A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5.Message & "   " & ex5.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select
            txtCaseNumberLetters.Text = m_strAccountNumber

        End If

        ' If the flag reads 0 here, the insert above, if it ran, has already reached the remote
        ' database. That row then keeps only AccountNumber, idnumber and OnlineID until a later
        ' save completes the update.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' The update rewrites every letter column from the form in one statement, so the row
        ' mirrors the whole screen rather than only the fields that changed.
        strSQL = "UPDATE DebtorLetters SET"
        ' Printed dates are taken from labels and written back exactly as displayed.
        strSQL = strSQL & " PrintedDateLetter2 = '" & Replace(lblPrintedDate02.Text, "'", "''") & "'"
        strSQL = strSQL & ", PrintedDateLetter3 = '" & Replace(lblPrintedDate03.Text, "'", "''") & "'"
        strSQL = strSQL & ", PrintedDateLetter4 = '" & Replace(lblPrintedDate04.Text, "'", "''") & "'"
        strSQL = strSQL & ", PrintedDateLetter5 = '" & Replace(lblPrintedDate05.Text, "'", "''") & "'"
        strSQL = strSQL & ", PrintedDateLetter6 = '" & Replace(lblPrintedDate06.Text, "'", "''") & "'"
        strSQL = strSQL & ", PrintedDateLetter7 = '" & Replace(lblPrintedDate07.Text, "'", "''") & "'"
        strSQL = strSQL & ", PrintedDateLetter8 = '" & Replace(lblPrintedDate08.Text, "'", "''") & "'"
        strSQL = strSQL & ", PrintedDateLetter9 = '" & Replace(lblPrintedDate09.Text, "'", "''") & "'"
        strSQL = strSQL & ", PrintedDateLetter10 = '" & Replace(lblPrintedDate10.Text, "'", "''") & "'"
        strSQL = strSQL & ", PrintedDateLetter11 = '" & Replace(lblPrintedDate11.Text, "'", "''") & "'"
        ' The ToPrintDate columns take each box's text as it stands. An empty box is stored as an
        ' empty string, not as NULL, and no date format is checked before the text is sent.
        strSQL = strSQL & ", ToPrintDateLetter2 = '" & Replace(txtToPrintDate02.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter3 = '" & Replace(txtToPrintDate03.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter4 = '" & Replace(txtToPrintDate04.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter5 = '" & Replace(txtToPrintDate05.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter6 = '" & Replace(txtToPrintDate06.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter7 = '" & Replace(txtToPrintDate07.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter8 = '" & Replace(txtToPrintDate08.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter9 = '" & Replace(txtToPrintDate09.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter10 = '" & Replace(txtToPrintDate10.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter11 = '" & Replace(txtToPrintDate11.Text, "'", "''") & "'"
        ' A Boolean joined with & becomes the text True or False, so these columns and the two
        ' radio-button columns below receive those words unquoted.
        strSQL = strSQL & ", letter2 = " & chkLetter02.Checked
        strSQL = strSQL & ", letter3 = " & chkLetter03.Checked
        strSQL = strSQL & ", letter4 = " & chkLetter04.Checked
        strSQL = strSQL & ", letter5 = " & chkLetter05.Checked
        strSQL = strSQL & ", letter6 = " & chkLetter06.Checked
        strSQL = strSQL & ", letter7 = " & chkLetter07.Checked
        strSQL = strSQL & ", letter8 = " & chkLetter08.Checked
        strSQL = strSQL & ", letter9 = " & chkLetter09.Checked
        strSQL = strSQL & ", letter10 = " & chkLetter10.Checked
        strSQL = strSQL & ", letter11 = " & chkLetter11.Checked
        ' LetterDays and LetterMonthly each take their own button's state. If neither button is
        ' checked, both are stored as False, because nothing in this statement forces exactly one
        ' of them to be True.
        strSQL = strSQL & ", LetterDays = " & rdoDays.Checked
        ' Val reads only the leading number and gives 0 for empty or non-numeric text; Int then
        ' rounds down. For example "12.7" becomes 12, "-2.5" becomes -3 and "abc" becomes 0. The
        ' result is written as a quoted string.
        strSQL = strSQL & ", NumberofDays = '" & Int(Val(txtNumberofDays.Text)) & "'"
        strSQL = strSQL & ", LetterMonthly = " & rdoMonthly.Checked
        ' The payment start and review dates go in as typed, with apostrophes doubled. An empty
        ' box gives an empty string, and the text is not parsed or reformatted here.
        strSQL = strSQL & ", PaymentStartDate = '" & Replace(txtPaymentStartDate.Text, "'", "''") & "'"
        strSQL = strSQL & ", LetterReviewDate = '" & Replace(txtReviewDate.Text, "'", "''") & "'"
        ' Targets the 'solicitation1' row of the account. On database 1 it matches that row for
        ' every OnlineID.
        strSQL = strSQL & " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''")
        ' The account literal opened on the line above is closed by the quote at the start of this
        ' fragment. These two lines must be changed together, or the quotes no longer balance.
        strSQL = strSQL & "' AND IDNumber = '" & "solicitation1" & "'"
        ' Remote databases get the OnlineID condition, which carries its own closing semicolon.
        ' The statement is then passed to OnlineSQL through m_strSQL, and whatever OnlineSQL
        ' leaves in m_strSQL is what gets executed. Database 1 gets neither the filter nor the
        ' OnlineSQL step.
        If p_shoDataBase > 1 Then
            ' The semicolon is appended before OnlineSQL sees the statement. Whatever OnlineSQL
            ' hands back is executed without another semicolon being added.
            strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            ' Only this update passes through OnlineSQL. The insert, both deletes, the queue
            ' inserts and the sync statements go to remote databases exactly as built.
            m_strSQL = strSQL
            OnlineSQL()
            ' If OnlineSQL changes the text, the statement shown in any error message below is its
            ' result, not the one built above.
            strSQL = m_strSQL
        End If
        ' The dispatch is the same five-way choice as in the insert stage. An index outside 1 to 5
        ' runs no update here, yet the method goes on to the delete stage.
        Select Case p_shoDataBase
            Case 1
                ' The semicolon is added here only for database 1, because the remote branch
                ' already ended the statement with one. Either way the statement ends in exactly
                ' one semicolon.
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_command.CommandText = strSQL
                ' If this update throws, the method ends before the delete and the queue rebuild.
                ' The account's older DebtorLetters rows and its LetterTable queue from the
                ' previous save stay as they were.
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                    ' The backup copy receives the identical text, semicolon included. Both
                    ' databases therefore apply the same SET list to the same row selection.
                    m_command1.CommandText = strSQL
                    Try : m_command1.ExecuteNonQuery()
                    Catch ex6 As Exception
                        If InStr(UCase(ex6.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex6.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex6.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try : m_command1.ExecuteNonQuery()
                            Catch ex6a As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex6a.Message & "   " & ex6a.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex6.Message & "   " & ex6.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                End If
            ' For database 2 the statement executed, retried and shown in errors is the one
            ' OnlineSQL returned into m_strSQL.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_commandDB2.CommandText = strSQL
                ' If the update fails twice on database 2, the solicitation row there keeps its
                ' previous letter values, or only its three inserted columns if this save created
                ' it.
                Try : m_commandDB2.ExecuteNonQuery()
                Catch ex2 As Exception
                    If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB2.ExecuteNonQuery()
                        Catch ex2A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2A.Message & "   " & ex2A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' A failed update on database 3 stops the method before the delete. Older
            ' DebtorLetters rows on that database stay beside the solicitation row until a save
            ' completes.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_commandDB3.CommandText = strSQL
                Try : m_commandDB3.ExecuteNonQuery()
                Catch ex3 As Exception
                    If InStr(UCase(ex3.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex3.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex3.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB3.ExecuteNonQuery()
                        Catch ex3A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3A.Message & "   " & ex3A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' On database 4, as on 2, 3 and 5, the update matches AccountNumber, IDNumber and
            ' OnlineID together. Rows of the same account under another OnlineID are not changed.
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_commandDB4.CommandText = strSQL
                Try : m_commandDB4.ExecuteNonQuery()
                Catch ex4 As Exception
                    If InStr(UCase(ex4.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex4.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex4.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB4.ExecuteNonQuery()
                        Catch ex4A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4A.Message & "   " & ex4A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4.Message & "   " & ex4.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' The update for database 5 touches only m_ConnectionDB5. The m_Connection1 copy is
            ' written only in the Case 1 branches.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_commandDB5.CommandText = strSQL
                Try : m_commandDB5.ExecuteNonQuery()
                Catch ex5 As Exception
                    If InStr(UCase(ex5.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex5.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex5.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB5.ExecuteNonQuery()
                        Catch ex5A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5A.Message & "   " & ex5A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5.Message & "   " & ex5.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' Stopping here leaves the solicitation row updated, but the account's other DebtorLetters
        ' rows and its old queue are untouched.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' Removes every other DebtorLetters row of the account, leaving only the solicitation row.
        ' Remote databases limit this to the current OnlineID; database 1 removes the rows for all
        ' OnlineIDs.
        strSQL = "DELETE FROM DebtorLetters"
        strSQL = strSQL & " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''")
        ' A row whose IDNumber is NULL is not matched by the <> test, because a comparison with
        ' NULL is never true in SQL. Such rows survive this delete.
        strSQL = strSQL & "' AND IDNumber <> 'solicitation1'"
        ' On remote databases this one line adds both the OnlineID condition and the closing
        ' semicolon. Database 1 adds its semicolon inside the Case below, so the delete never goes
        ' out without one.
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_command.CommandText = strSQL
                ' If this delete throws on database 1, the update already stands. The old
                ' DebtorLetters rows other than 'solicitation1' stay, and the LetterTable queue is
                ' neither cleared nor rebuilt.
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                    ' The backup copy runs the same delete right after the main copy. A delete
                    ' that finds no rows there succeeds just as it does on the main copy.
                    m_command1.CommandText = strSQL
                    Try : m_command1.ExecuteNonQuery()
                    Catch ex7 As Exception
                        If InStr(UCase(ex7.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex7.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex7.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try : m_command1.ExecuteNonQuery()
                            Catch ex7a As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex7a.Message & "   " & ex7a.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex7.Message & "   " & ex7.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                End If
            ' Database 2's delete is sent as built; unlike the update, it does not pass through
            ' OnlineSQL.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_commandDB2.CommandText = strSQL
                ' An account with only the solicitation row matches nothing here. That is a normal
                ' success, and the zero row count is ignored.
                Try : m_commandDB2.ExecuteNonQuery()
                Catch ex2 As Exception
                    If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB2.ExecuteNonQuery()
                        Catch ex2A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2A.Message & "   " & ex2A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' A twice-failed delete on database 3 leaves the account's other DebtorLetters rows in
            ' place and skips the whole queue rebuild.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_commandDB3.CommandText = strSQL
                Try : m_commandDB3.ExecuteNonQuery()
                Catch ex3 As Exception
                    If InStr(UCase(ex3.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex3.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex3.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB3.ExecuteNonQuery()
                        Catch ex3A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3A.Message & "   " & ex3A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 4's delete follows the same single-attempt-plus-one-retry rule, on
            ' m_commandDB4.
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_commandDB4.CommandText = strSQL
                Try : m_commandDB4.ExecuteNonQuery()
                Catch ex4 As Exception
                    If InStr(UCase(ex4.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex4.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex4.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB4.ExecuteNonQuery()
                        Catch ex4A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4A.Message & "   " & ex4A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4.Message & "   " & ex4.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 5's delete likewise runs once, with one retry only for the three listed
            ' error phrases.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_commandDB5.CommandText = strSQL
                Try : m_commandDB5.ExecuteNonQuery()
                Catch ex5 As Exception
                    If InStr(UCase(ex5.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex5.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex5.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB5.ExecuteNonQuery()
                        Catch ex5A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5A.Message & "   " & ex5A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5.Message & "   " & ex5.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' If the save stops here, the DebtorLetters side is complete, but the LetterTable queue
        ' still holds the rows of the previous save.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' Clears the account's whole LetterTable queue, of every Type, before the dated letters
        ' are inserted again below. If an insert later fails, only the letters inserted before it
        ' remain queued.
        strSQL = "DELETE FROM LetterTable"
        ' Unlike the DebtorLetters delete, this one has no IDNumber test. Queue rows under any
        ' IDNumber go, not only those written with 'solicitation1'.
        strSQL = strSQL & " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''") & "'"
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_command.CommandText = strSQL
                ' A failure here on database 1 ends the method with the old queue intact. The date
                ' boxes of unchecked letters have not yet been cleared either.
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                    ' The backup copy loses its queue only after the main copy has lost its queue,
                    ' so the clear and the refill stay in step between the two databases.
                    m_command1.CommandText = strSQL
                    Try : m_command1.ExecuteNonQuery()
                    Catch ex8 As Exception
                        If InStr(UCase(ex8.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex8.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex8.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try : m_command1.ExecuteNonQuery()
                            Catch ex8a As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex8a.Message & "   " & ex8a.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex8.Message & "   " & ex8.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                End If
            ' On database 2 the queue clear is limited to the current OnlineID. Queue rows of the
            ' same account stored under another OnlineID are kept.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_commandDB2.CommandText = strSQL
                Try : m_commandDB2.ExecuteNonQuery()
                Catch ex2 As Exception
                    If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB2.ExecuteNonQuery()
                        Catch ex2A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2A.Message & "   " & ex2A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 3 clears its queue with the same OnlineID limit as database 2.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_commandDB3.CommandText = strSQL
                Try : m_commandDB3.ExecuteNonQuery()
                Catch ex3 As Exception
                    If InStr(UCase(ex3.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex3.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex3.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB3.ExecuteNonQuery()
                        Catch ex3A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3A.Message & "   " & ex3A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' On database 4, a twice-failed clear leaves the previous queue in place and inserts
            ' nothing new.
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_commandDB4.CommandText = strSQL
                Try : m_commandDB4.ExecuteNonQuery()
                Catch ex4 As Exception
                    If InStr(UCase(ex4.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex4.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex4.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB4.ExecuteNonQuery()
                        Catch ex4A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4A.Message & "   " & ex4A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4.Message & "   " & ex4.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 5's queue clear is the last write before the date boxes are cleared and the
            ' loop begins.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_commandDB5.CommandText = strSQL
                Try : m_commandDB5.ExecuteNonQuery()
                Catch ex5 As Exception
                    If InStr(UCase(ex5.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex5.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex5.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try : m_commandDB5.ExecuteNonQuery()
                        Catch ex5A As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5A.Message & "   " & ex5A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5.Message & "   " & ex5.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' This runs after the DebtorLetters update, so the ToPrintDateLetter columns keep whatever
        ' was typed, even for unchecked letters. Only the text boxes and the queue rows built
        ' below lose those dates.
        If chkLetter02.Checked = False Then txtToPrintDate02.Text = ""
        If chkLetter03.Checked = False Then txtToPrintDate03.Text = ""
        If chkLetter04.Checked = False Then txtToPrintDate04.Text = ""
        If chkLetter05.Checked = False Then txtToPrintDate05.Text = ""
        If chkLetter06.Checked = False Then txtToPrintDate06.Text = ""
        If chkLetter07.Checked = False Then txtToPrintDate07.Text = ""
        If chkLetter08.Checked = False Then txtToPrintDate08.Text = ""
        If chkLetter09.Checked = False Then txtToPrintDate09.Text = ""
        If chkLetter10.Checked = False Then txtToPrintDate10.Text = ""
        ' From here on, the boxes on the form show blank dates for unchecked letters, even if a
        ' later stage stops the save.
        If chkLetter11.Checked = False Then txtToPrintDate11.Text = ""

        ' Every queue row written by this method gets Type 'S'.
        strType = "S"
        ' Letters are visited in order 2 to 11. One LetterTable row is inserted for each letter
        ' whose to-print box is non-empty, that is, checked and dated after the clearing above.
        For P = 2 To 11
            ' shoFound is reset on each pass. strLetterNum and strDate keep the previous letter's
            ' values, but they are read only when shoFound is 1.
            shoFound = 0
            ' For example, with only letters 3 and 7 checked and dated, passes 3 and 7 set
            ' shoFound to 1. Two rows are inserted, LetterNumber '3' and then '7', and the other
            ' eight passes insert nothing. A letter 12 would need a new Case here, a higher loop
            ' bound and new columns in the update.
            Select Case P
                Case 2
                    ' Comparing with > "" is true for any non-empty text, including spaces. A date
                    ' box holding only a blank still queues that letter.
                    If txtToPrintDate02.Text > "" Then strLetterNum = "2" : strDate = txtToPrintDate02.Text : shoFound = 1
                Case 3
                    If txtToPrintDate03.Text > "" Then strLetterNum = "3" : strDate = txtToPrintDate03.Text : shoFound = 1
                Case 4
                    If txtToPrintDate04.Text > "" Then strLetterNum = "4" : strDate = txtToPrintDate04.Text : shoFound = 1
                Case 5
                    If txtToPrintDate05.Text > "" Then strLetterNum = "5" : strDate = txtToPrintDate05.Text : shoFound = 1
                Case 6
                    If txtToPrintDate06.Text > "" Then strLetterNum = "6" : strDate = txtToPrintDate06.Text : shoFound = 1
                Case 7
                    If txtToPrintDate07.Text > "" Then strLetterNum = "7" : strDate = txtToPrintDate07.Text : shoFound = 1
                Case 8
                    If txtToPrintDate08.Text > "" Then strLetterNum = "8" : strDate = txtToPrintDate08.Text : shoFound = 1
                Case 9
                    If txtToPrintDate09.Text > "" Then strLetterNum = "9" : strDate = txtToPrintDate09.Text : shoFound = 1
                Case 10
                    If txtToPrintDate10.Text > "" Then strLetterNum = "10" : strDate = txtToPrintDate10.Text : shoFound = 1
                Case 11
                    If txtToPrintDate11.Text > "" Then strLetterNum = "11" : strDate = txtToPrintDate11.Text : shoFound = 1
            End Select
            ' Only a pass that found a letter reaches the internet check and the insert. Passes
            ' with nothing to queue do not read the flag.
            If shoFound = 1 Then

                ' Checked before each insert, so the queue is left partly rebuilt if the flag
                ' reads 0 partway through the loop.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                    Panel8.Visible = False
                    Exit Sub
                End If

                ' LetterNumber is written as the text "2" to "11", and PrintDate as the text typed
                ' in the box.
                strSQL = "INSERT INTO LetterTable (LetterNumber, Type, AccountNumber,"
                strSQL = strSQL & " Idnumber, PrintDate, OnlineID)"
                strSQL = strSQL & " VALUES ('"
                ' LetterNumber goes in quoted, as text such as '10'. Any comparison on this column
                ' elsewhere sees text, not numbers.
                strSQL = strSQL & strLetterNum & "',"
                ' The fixed Type 'S' goes into every queue row this method writes.
                strSQL = strSQL & " '" & strType & "',"
                strSQL = strSQL & " '" & Replace(m_strAccountNumber, "'", "''") & "',"
                ' The same 'solicitation1' literal used in DebtorLetters links each queue row to
                ' that row.
                strSQL = strSQL & " '" & "solicitation1" & "',"
                ' An empty strDate gives an unquoted NULL for PrintDate. Otherwise the date text
                ' goes in quoted, with apostrophes doubled. Both branches end with the comma and
                ' the opening quote for OnlineID, which the next line closes.
                If strDate = "" Then strSQL = strSQL & " NULL, '" Else strSQL = strSQL & " " & "'" & Replace(strDate, "'", "''") & "'" & ", '"
                ' Rows on database 1 carry p_strOnlineID(1). The queue clear on database 1 removes
                ' the account's rows whatever their OnlineID.
                strSQL = strSQL & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "');"
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_command.CommandText = strSQL
                        ' Each letter goes to the main copy and then to the backup before the next
                        ' letter is built. If the backup fails at one letter, the main copy holds
                        ' that letter and the backup holds only the checked letters before it.
                        m_command.ExecuteNonQuery()
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                            ' m_command1 receives each letter's own insert text in turn. After the
                            ' loop it holds the last letter's statement.
                            m_command1.CommandText = strSQL
                            Try : m_command1.ExecuteNonQuery()
                            Catch ex9 As Exception
                                If InStr(UCase(ex9.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex9.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex9.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Thread.Sleep(p_shoTimer * 7)
                                    Try : m_command1.ExecuteNonQuery()
                                    Catch ex9a As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex9a.Message & "   " & ex9a.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex9.Message & "   " & ex9.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                    ' Remote queue inserts are sent without passing through OnlineSQL, like the
                    ' deletes.
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_commandDB2.CommandText = strSQL
                        Try : m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try : m_commandDB2.ExecuteNonQuery()
                                Catch ex2A As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2A.Message & "   " & ex2A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' On database 3, a twice-failed insert stops the loop. Letters already queued
                    ' in this pass stay, and later letters and the sync step are skipped.
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_commandDB3.CommandText = strSQL
                        Try : m_commandDB3.ExecuteNonQuery()
                        Catch ex3 As Exception
                            If InStr(UCase(ex3.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex3.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex3.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try : m_commandDB3.ExecuteNonQuery()
                                Catch ex3A As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3A.Message & "   " & ex3A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Database 4's queue insert follows the same rule, one row per found letter,
                    ' in order from 2 to 11.
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_commandDB4.CommandText = strSQL
                        Try : m_commandDB4.ExecuteNonQuery()
                        Catch ex4 As Exception
                            If InStr(UCase(ex4.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex4.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex4.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try : m_commandDB4.ExecuteNonQuery()
                                Catch ex4A As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4A.Message & "   " & ex4A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4.Message & "   " & ex4.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' On database 5, as on the others, the pause before the retry blocks the loop,
                    ' so each slow letter adds its own wait.
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_commandDB5.CommandText = strSQL
                        Try : m_commandDB5.ExecuteNonQuery()
                        Catch ex5 As Exception
                            If InStr(UCase(ex5.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex5.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex5.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try : m_commandDB5.ExecuteNonQuery()
                                Catch ex5A As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5A.Message & "   " & ex5A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5.Message & "   " & ex5.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
            End If
        Next P

        ' Sync rows are written when p_shoHasOnline is 1 or when the target database is above 1.
        ' On database 1 the OnlineID used is p_strOnlineID(1).
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' On database 1 this test is always false, so the sync step there depends only on
            ' p_shoHasOnline being 1.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            ' The delete must run before the insert, or it would remove the row just added.
            For P = 1 To 2
                ' P is reused here as a step counter. The For statement resets it to 1, whatever
                ' value the letter loop left.
                Select Case P
                    Case 1
                        ' The delete removes the account's untagged sync row under the current
                        ' OnlineID before a fresh one is added.
                        strSQL = "DELETE FROM RPSyncMA"
                        strSQL = strSQL & " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''") & "'"
                        ' Unlike the DebtorLetters and LetterTable stages, the OnlineID condition
                        ' is applied on every database here, including database 1.
                        strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
                        ' Only rows whose Tagged is exactly '' are removed. Rows with any other
                        ' Tagged value, or NULL, are kept, so an account can end up with more than
                        ' one RPSyncMA row.
                        strSQL = strSQL & " AND Tagged = '';"
                    ' The insert creates exactly one new row for the account and OnlineID on each
                    ' run that reaches it.
                    Case 2
                        ' Only AccountNumber and OnlineID are set; Tagged and the other columns
                        ' take the table's own values.
                        strSQL = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                        ' The VALUES list holds two literals, matching the two columns named
                        ' above. A new column needs a value added here in the same position.
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & Replace(m_strAccountNumber, "'", "''") & "',"
                        strSQL = strSQL & " '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
                        strSQL = strSQL & ");"
                End Select
                ' Each of the two statements goes through the full dispatch. On database 1 with
                ' the backup on, the delete reaches both copies before the insert reaches either.
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_command.CommandText = strSQL
                        ' If the insert throws after the delete has run, the account is left with
                        ' no untagged RPSyncMA row on the main database.
                        m_command.ExecuteNonQuery()
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                            ' The backup copy runs the delete and then the insert, in the same
                            ' order as the main copy.
                            m_command1.CommandText = strSQL
                            Try : m_command1.ExecuteNonQuery()
                            Catch ex10 As Exception
                                If InStr(UCase(ex10.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex10.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex10.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Thread.Sleep(p_shoTimer * 7)
                                    Try : m_command1.ExecuteNonQuery()
                                    Catch ex10a As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex10a.Message & "   " & ex10a.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex10.Message & "   " & ex10.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                    ' On database 2, a twice-failed insert after a successful delete leaves that
                    ' database without an untagged sync row for the account.
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_commandDB2.CommandText = strSQL
                        Try : m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            If InStr(UCase(ex2.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex2.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex2.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try : m_commandDB2.ExecuteNonQuery()
                                Catch ex2A As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2A.Message & "   " & ex2A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Database 3 runs the same delete-then-insert pair, each step with its own
                    ' single retry.
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_commandDB3.CommandText = strSQL
                        Try : m_commandDB3.ExecuteNonQuery()
                        Catch ex3 As Exception
                            If InStr(UCase(ex3.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex3.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex3.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try : m_commandDB3.ExecuteNonQuery()
                                Catch ex3A As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3A.Message & "   " & ex3A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' On database 4, the two sync statements reuse m_commandDB4, which is left
                    ' holding the insert text.
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_commandDB4.CommandText = strSQL
                        Try : m_commandDB4.ExecuteNonQuery()
                        Catch ex4 As Exception
                            If InStr(UCase(ex4.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex4.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex4.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try : m_commandDB4.ExecuteNonQuery()
                                Catch ex4A As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4A.Message & "   " & ex4A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4.Message & "   " & ex4.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Database 5 completes the sync pair the same way, and this is the last write
                    ' of the save.
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_commandDB5.CommandText = strSQL
                        Try : m_commandDB5.ExecuteNonQuery()
                        Catch ex5 As Exception
                            If InStr(UCase(ex5.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex5.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex5.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try : m_commandDB5.ExecuteNonQuery()
                                Catch ex5A As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5A.Message & "   " & ex5A.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex5.Message & "   " & ex5.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
            Next P
        End If
        ' This is reached only when every stage has completed. Any early exit, for a write error
        ' or for missing internet, leaves m_shoSolicitationLettersChanged as it was, so the
        ' letters still count as changed.
        m_shoSolicitationLettersChanged = 0
        ' The cursor goes back to the default only here, after every stage has completed and the
        ' changed flag has been cleared.
        Cursor.Current = Cursors.Default
    End Sub

End Class
