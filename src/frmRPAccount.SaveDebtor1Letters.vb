Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the first debtor's letter schedule from the form in a fixed order of stages. It
    ''' computes the settlement amount, makes sure a DebtorLetters row exists, and normalises the
    ''' date fields. It then updates that row, rebuilds the debtor's LetterTable rows and, when
    ''' needed, refreshes the RPSyncMA row. Every stage sends its statement through the connection
    ''' chosen by p_shoDataBase. Any error the method reports ends it at once, so later stages are
    ''' skipped and m_shoDebtor1LettersChanged keeps its old value.
    ''' </summary>
    Private Sub SaveDebtor1Letters()
        ' A locked first debtor returns before the cursor changes or any field is touched, so
        ' nothing is saved and the changed flag keeps its value.
        If m_shoIsLockedD1 = 1 Then Exit Sub
        ' The wait cursor covers the blocking database calls and the retry sleeps below; only the
        ' last line of the method sets it back to Default.
        Cursor.Current = Cursors.WaitCursor
        ' Declared once for all 24 loop passes and never reset between them; each pass reads it
        ' only right after assigning it, so it always holds the current slot's value.
        Dim strToPrint As String = ""
        ' Shares strToPrint's lifetime; a slot with a print date but no due date assigns an empty
        ' string here, which drops the DueDate column from that slot's insert.
        Dim strDueDate As String = ""
        ' An empty balance becomes "0" so that the Decimal conversion below and the LetterSettle
        ' fallback in the UPDATE both have a number to work with.
        If lblCurrentBalance.Text = "" Then lblCurrentBalance.Text = "0"
        ' An empty percentage defaults to 100, the full balance, and the default is written back
        ' so it is also what LetterSettlePer stores.
        If txtLetterSettlePer1.Text = "" Then txtLetterSettlePer1.Text = "100"
        ' The settlement amount is recomputed only in percentage mode. Val reads the leading
        ' number, so "50%" gives 50, while "abc" or "-5" gives a value not above 0 and leaves
        ' txtLetterSettle1 unchanged.
        If rdoSettlePer1.Checked = True And Val(txtLetterSettlePer1.Text) > 0 Then
            ' Clamping writes "100" back into the box, so an entry of 150 is both computed and
            ' stored as 100; negative entries never get here because of the test above.
            If Val(txtLetterSettlePer1.Text) > 100 Then txtLetterSettlePer1.Text = "100"
            ' The label text is converted implicitly to Decimal; text that can't be converted
            ' throws, and nothing in this method catches it.
            Dim m_curCurrentBalance As Decimal = lblCurrentBalance.Text
            ' Worked example: a balance of 1200 with 25 in the percentage box gives 1200 * 25 /
            ' 100 = 300.
            m_curCurrentBalance = m_curCurrentBalance * Val(txtLetterSettlePer1.Text) / 100
            ' FormatCurrency renders the amount with the current culture, for example "$300.00"
            ' under en-US. This formatted text, not the number, is what the UPDATE and every
            ' LetterTable insert store as LetterSettle.
            txtLetterSettle1.Text = FormatCurrency(m_curCurrentBalance)
        End If
        ' Runs after the settlement amount is fixed and before any SQL is built, so any form
        ' values it changes are the ones the statements below read.
        CheckLetter1()
        ' An empty m_strDebtor1ID falls back to the ID box; from here on this value keys every
        ' DebtorLetters and LetterTable statement in the method.
        If m_strDebtor1ID = "" Then m_strDebtor1ID = txtIdNumber1.Text
        ' Database numbers above 1 need p_shoHasInternet. Without it, Panel8 is hidden and the
        ' method returns before the first write. The same check is repeated before the UPDATE, the
        ' LetterTable delete, each LetterTable insert and the RPSyncMA stage.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If
        ' Only the key columns of the row are created here; every other column is filled by the
        ' UPDATE further down, which matches on the same AccountNumber and IDNumber.
        Dim strSQL As String = "INSERT INTO DebtorLetters (AccountNumber, idnumber, OnlineID)"
        ' The account number and debtor ID are placed into the quoted literals as they stand.
        strSQL = strSQL & " VALUES ('" & m_strAccountNumber & "', '" & m_strDebtor1ID & "', '"
        ' p_strOnlineID is indexed by the current database number, so each database writes its own
        ' OnlineID into the row.
        strSQL = strSQL & p_strOnlineID(p_shoDataBase) & "');"
        ' An empty txtAccountNumber1Letters means no DebtorLetters row has been created from this
        ' form yet. The two assignments after the Select fill it, so later saves skip the insert.
        ' If an error exits first, the box stays empty and the next save tries the insert again.
        If txtAccountNumber1Letters.Text = "" Then
            ' Database 1 uses m_command, plus m_command1 when p_shoUseBK is 1; databases 2 to 5
            ' use m_commandDB2 through m_commandDB5. Any other number matches no case and runs
            ' nothing, yet the row is still marked as created below.
            Select Case p_shoDataBase
                Case Is = 1
                    ' The connection is reopened only when it is Closed or Broken; in any other
                    ' state it is used as it is. This primary execute has no Try, so its
                    ' exceptions leave the method unhandled.
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then Call GetConnection()
                    m_command.CommandText = strSQL
                    m_command.ExecuteNonQuery()
                    ' With p_shoUseBK at 1, the identical statement is repeated on the second
                    ' connection, and only after the primary one has succeeded.
                    If p_shoUseBK = 1 Then
                        ' The backup connection has its own state check, so it can be reopened
                        ' even when the primary was already open.
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then Call GetConnection1()
                        m_command1.CommandText = strSQL
                        Try
                            ' Only the backup execute is guarded. A failure here comes after the
                            ' primary insert has already succeeded, so the two connections can
                            ' hold different data when the method exits.
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            ' Upper-casing the message makes the match case-insensitive. Only
                            ' these three substrings earn one retry; any other error is reported
                            ' straight away.
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' Thread.Sleep takes milliseconds, so a p_shoTimer of 500 pauses
                                ' the UI thread for 3500 ms before a single retry. If the retry
                                ' also fails, the box shows the error number, the message, the
                                ' stack trace and the SQL, and the whole method ends.
                                Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_command1.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                            Else
                                ' A non-transient error is shown once without a retry and ends the
                                ' method, so the two text boxes after the Select are not filled.
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                            End If
                        End Try
                    End If
                ' Unlike database 1, the primary execute itself sits inside the Try here, so it
                ' gets the one-retry handling, and no second copy is written.
                Case Is = 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The retry reuses the command whose CommandText still holds this
                            ' statement, so nothing has to be rebuilt before running it again.
                            Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB2.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                        Else
                            MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                        End If
                    End Try
                ' Databases 3, 4 and 5 repeat the database 2 handling, each with its own
                ' connection and command pair opened through its own GetConnectionDB routine.
                Case Is = 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB3.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                        Else
                            MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                        End If
                    End Try
                Case Is = 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB4.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                        Else
                            MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                        End If
                    End Try
                Case Is = 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB5.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                        Else
                            MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                        End If
                    End Try
            End Select
            ' Recording the account number and ID marks the row as existing for later saves; this
            ' runs even when no database case matched.
            txtAccountNumber1Letters.Text = m_strAccountNumber
            ' The ID stored here may be the one taken from txtIdNumber1 when m_strDebtor1ID was
            ' empty.
            txtIDNumber1Letters.Text = m_strDebtor1ID
        End If
        ' Each letter's print and due dates are copied into the matching payroll fields
        ' unconditionally. The blocks below then blank them wherever the payroll or letter box is
        ' unticked, so payroll dates survive only when both boxes are ticked.
        txtPayrollPrint011.Text = txtToPrintDate011.Text
        txtPayrollDue011.Text = txtDueDate011.Text
        txtPayrollPrint021.Text = txtToPrintDate021.Text
        txtPayrollDue021.Text = txtDueDate021.Text
        txtPayrollPrint031.Text = txtToPrintDate031.Text
        txtPayrollDue031.Text = txtDueDate031.Text
        txtPayrollPrint041.Text = txtToPrintDate041.Text
        txtPayrollDue041.Text = txtDueDate041.Text
        txtPayrollPrint051.Text = txtToPrintDate051.Text
        txtPayrollDue051.Text = txtDueDate051.Text
        txtPayrollPrint061.Text = txtToPrintDate061.Text
        txtPayrollDue061.Text = txtDueDate061.Text
        txtPayrollPrint071.Text = txtToPrintDate071.Text
        txtPayrollDue071.Text = txtDueDate071.Text
        txtPayrollPrint081.Text = txtToPrintDate081.Text
        txtPayrollDue081.Text = txtDueDate081.Text
        txtPayrollPrint091.Text = txtToPrintDate091.Text
        txtPayrollDue091.Text = txtDueDate091.Text
        txtPayrollPrint101.Text = txtToPrintDate101.Text
        txtPayrollDue101.Text = txtDueDate101.Text
        txtPayrollPrint111.Text = txtToPrintDate111.Text
        txtPayrollDue111.Text = txtDueDate111.Text
        txtPayrollPrint121.Text = txtToPrintDate121.Text
        txtPayrollDue121.Text = txtDueDate121.Text
        ' An unticked letter loses its dates and also has its payroll box unticked. This block
        ' runs before the payroll test, so that letter's payroll dates are then cleared too.
        ' Swapping the two blocks would keep copied payroll dates for an unticked letter.
        If chkLetter011.Checked = False Then
            txtToPrintDate011.Text = ""
            txtDueDate011.Text = ""
            chkPayroll011.Checked = False
        End If
        ' Example: letter 1 ticked with payroll unticked keeps its to-print and due dates but
        ' saves empty PayrollPrint1 and PayrollDue1, and loop slot 13 below then inserts nothing.
        If chkPayroll011.Checked = False Then
            txtPayrollPrint011.Text = ""
            txtPayrollDue011.Text = ""
        End If
        ' Letters 2 through 11 follow the same two-step rule as letter 1, each against its own
        ' boxes.
        If chkLetter021.Checked = False Then
            txtToPrintDate021.Text = ""
            txtDueDate021.Text = ""
            chkPayroll021.Checked = False
        End If
        If chkPayroll021.Checked = False Then
            txtPayrollPrint021.Text = ""
            txtPayrollDue021.Text = ""
        End If
        If chkLetter031.Checked = False Then
            txtToPrintDate031.Text = ""
            txtDueDate031.Text = ""
            chkPayroll031.Checked = False
        End If
        If chkPayroll031.Checked = False Then
            txtPayrollPrint031.Text = ""
            txtPayrollDue031.Text = ""
        End If
        If chkLetter041.Checked = False Then
            txtToPrintDate041.Text = ""
            txtDueDate041.Text = ""
            chkPayroll041.Checked = False
        End If
        If chkPayroll041.Checked = False Then
            txtPayrollPrint041.Text = ""
            txtPayrollDue041.Text = ""
        End If
        If chkLetter051.Checked = False Then
            txtToPrintDate051.Text = ""
            txtDueDate051.Text = ""
            chkPayroll051.Checked = False
        End If
        If chkPayroll051.Checked = False Then
            txtPayrollPrint051.Text = ""
            txtPayrollDue051.Text = ""
        End If
        If chkLetter061.Checked = False Then
            txtToPrintDate061.Text = ""
            txtDueDate061.Text = ""
            chkPayroll061.Checked = False
        End If
        If chkPayroll061.Checked = False Then
            txtPayrollPrint061.Text = ""
            txtPayrollDue061.Text = ""
        End If
        If chkLetter071.Checked = False Then
            txtToPrintDate071.Text = ""
            txtDueDate071.Text = ""
            chkPayroll071.Checked = False
        End If
        If chkPayroll071.Checked = False Then
            txtPayrollPrint071.Text = ""
            txtPayrollDue071.Text = ""
        End If
        If chkLetter081.Checked = False Then
            txtToPrintDate081.Text = ""
            txtDueDate081.Text = ""
            chkPayroll081.Checked = False
        End If
        If chkPayroll081.Checked = False Then
            txtPayrollPrint081.Text = ""
            txtPayrollDue081.Text = ""
        End If
        If chkLetter091.Checked = False Then
            txtToPrintDate091.Text = ""
            txtDueDate091.Text = ""
            chkPayroll091.Checked = False
        End If
        If chkPayroll091.Checked = False Then
            txtPayrollPrint091.Text = ""
            txtPayrollDue091.Text = ""
        End If
        If chkLetter101.Checked = False Then
            txtToPrintDate101.Text = ""
            txtDueDate101.Text = ""
            chkPayroll101.Checked = False
        End If
        If chkPayroll101.Checked = False Then
            txtPayrollPrint101.Text = ""
            txtPayrollDue101.Text = ""
        End If
        If chkLetter111.Checked = False Then
            txtToPrintDate111.Text = ""
            txtDueDate111.Text = ""
            chkPayroll111.Checked = False
        End If
        If chkPayroll111.Checked = False Then
            txtPayrollPrint111.Text = ""
            txtPayrollDue111.Text = ""
        End If
        ' Letter 12 is the only one that also resets txtLastDueDate1 and chkNeither1. An unticked
        ' last letter therefore clears the stored last due date and the zero-day override used in
        ' the LetterTable loop.
        If chkLetter121.Checked = False Then
            txtToPrintDate121.Text = ""
            txtDueDate121.Text = ""
            txtLastDueDate1.Text = ""
            chkNeither1.Checked = False
            chkPayroll121.Checked = False
        End If
        If chkPayroll121.Checked = False Then
            txtPayrollPrint121.Text = ""
            txtPayrollDue121.Text = ""
        End If
        ' An empty last due date defaults to letter 12's due date; if letter 12 was unticked, both
        ' are empty and LastDueDate is saved as an empty string.
        If txtLastDueDate1.Text = "" Then txtLastDueDate1.Text = txtDueDate121.Text
        ' Second offline check: the form fields have already been normalised on screen, but none
        ' of them is written.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If
        ' Rewrites every schedule column of the row in one statement. Text-box values have
        ' apostrophes doubled, so it's becomes it''s inside the quoted literal. The printed-date
        ' labels, m_strTxtNotes1 and the key values are placed into the SQL text as they stand.
        strSQL = "UPDATE DebtorLetters SET"
        ' Printed dates come from labels, not text boxes, so the save writes back whatever the
        ' labels currently show.
        strSQL = strSQL & " PrintedDateLetter1 = '" & lblPrintedDate011.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter2 = '" & lblPrintedDate021.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter3 = '" & lblPrintedDate031.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter4 = '" & lblPrintedDate041.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter5 = '" & lblPrintedDate051.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter6 = '" & lblPrintedDate061.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter7 = '" & lblPrintedDate071.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter8 = '" & lblPrintedDate081.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter9 = '" & lblPrintedDate091.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter10 = '" & lblPrintedDate101.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter11 = '" & lblPrintedDate111.Text & "'"
        strSQL = strSQL & ", PrintedDateLetter12 = '" & lblPrintedDate121.Text & "'"
        ' These are the values after the clearing blocks, so an unticked letter stores an empty
        ' string rather than keeping an old date.
        strSQL = strSQL & ", ToPrintDateLetter1 = '" & Replace(txtToPrintDate011.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter2 = '" & Replace(txtToPrintDate021.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter3 = '" & Replace(txtToPrintDate031.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter4 = '" & Replace(txtToPrintDate041.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter5 = '" & Replace(txtToPrintDate051.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter6 = '" & Replace(txtToPrintDate061.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter7 = '" & Replace(txtToPrintDate071.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter8 = '" & Replace(txtToPrintDate081.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter9 = '" & Replace(txtToPrintDate091.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter10 = '" & Replace(txtToPrintDate101.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter11 = '" & Replace(txtToPrintDate111.Text, "'", "''") & "'"
        strSQL = strSQL & ", ToPrintDateLetter12 = '" & Replace(txtToPrintDate121.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter1 = '" & Replace(txtDueDate011.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter2 = '" & Replace(txtDueDate021.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter3 = '" & Replace(txtDueDate031.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter4 = '" & Replace(txtDueDate041.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter5 = '" & Replace(txtDueDate051.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter6 = '" & Replace(txtDueDate061.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter7 = '" & Replace(txtDueDate071.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter8 = '" & Replace(txtDueDate081.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter9 = '" & Replace(txtDueDate091.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter10 = '" & Replace(txtDueDate101.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter11 = '" & Replace(txtDueDate111.Text, "'", "''") & "'"
        strSQL = strSQL & ", DueDateLetter12 = '" & Replace(txtDueDate121.Text, "'", "''") & "'"
        strSQL = strSQL & ", LastDueDate = '" & Replace(txtLastDueDate1.Text, "'", "''") & "'"
        ' A Boolean joined to a string becomes the text True or False, so the letter flags reach
        ' the database as those bare words.
        strSQL = strSQL & ", letter1 = " & chkLetter011.Checked
        strSQL = strSQL & ", letter2 = " & chkLetter021.Checked
        strSQL = strSQL & ", letter3 = " & chkLetter031.Checked
        strSQL = strSQL & ", letter4 = " & chkLetter041.Checked
        strSQL = strSQL & ", letter5 = " & chkLetter051.Checked
        strSQL = strSQL & ", letter6 = " & chkLetter061.Checked
        strSQL = strSQL & ", letter7 = " & chkLetter071.Checked
        strSQL = strSQL & ", letter8 = " & chkLetter081.Checked
        strSQL = strSQL & ", letter9 = " & chkLetter091.Checked
        strSQL = strSQL & ", letter10 = " & chkLetter101.Checked
        strSQL = strSQL & ", letter11 = " & chkLetter111.Checked
        strSQL = strSQL & ", letter12 = " & chkLetter121.Checked
        ' Payroll print dates are the copies made from the letter dates earlier and are blank
        ' unless both the letter and its payroll box are ticked.
        strSQL = strSQL & ", PayrollPrint1 = '" & Replace(txtPayrollPrint011.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint2 = '" & Replace(txtPayrollPrint021.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint3 = '" & Replace(txtPayrollPrint031.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint4 = '" & Replace(txtPayrollPrint041.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint5 = '" & Replace(txtPayrollPrint051.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint6 = '" & Replace(txtPayrollPrint061.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint7 = '" & Replace(txtPayrollPrint071.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint8 = '" & Replace(txtPayrollPrint081.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint9 = '" & Replace(txtPayrollPrint091.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint10 = '" & Replace(txtPayrollPrint101.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint11 = '" & Replace(txtPayrollPrint111.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollPrint12 = '" & Replace(txtPayrollPrint121.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue1 = '" & Replace(txtPayrollDue011.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue2 = '" & Replace(txtPayrollDue021.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue3 = '" & Replace(txtPayrollDue031.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue4 = '" & Replace(txtPayrollDue041.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue5 = '" & Replace(txtPayrollDue051.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue6 = '" & Replace(txtPayrollDue061.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue7 = '" & Replace(txtPayrollDue071.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue8 = '" & Replace(txtPayrollDue081.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue9 = '" & Replace(txtPayrollDue091.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue10 = '" & Replace(txtPayrollDue101.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue11 = '" & Replace(txtPayrollDue111.Text, "'", "''") & "'"
        strSQL = strSQL & ", PayrollDue12 = '" & Replace(txtPayrollDue121.Text, "'", "''") & "'"
        ' The payroll flags are read after the clearing blocks, so an unticked letter always saves
        ' its payroll flag as False.
        strSQL = strSQL & ", Payroll1 = " & chkPayroll011.Checked
        strSQL = strSQL & ", Payroll2 = " & chkPayroll021.Checked
        strSQL = strSQL & ", Payroll3 = " & chkPayroll031.Checked
        strSQL = strSQL & ", Payroll4 = " & chkPayroll041.Checked
        strSQL = strSQL & ", Payroll5 = " & chkPayroll051.Checked
        strSQL = strSQL & ", Payroll6 = " & chkPayroll061.Checked
        strSQL = strSQL & ", Payroll7 = " & chkPayroll071.Checked
        strSQL = strSQL & ", Payroll8 = " & chkPayroll081.Checked
        strSQL = strSQL & ", Payroll9 = " & chkPayroll091.Checked
        strSQL = strSQL & ", Payroll10 = " & chkPayroll101.Checked
        strSQL = strSQL & ", Payroll11 = " & chkPayroll111.Checked
        strSQL = strSQL & ", Payroll12 = " & chkPayroll121.Checked
        ' chkNeither1 may have been cleared above when letter 12 is unticked, and that cleared
        ' value is what gets saved.
        strSQL = strSQL & ", Neither = " & chkNeither1.Checked
        ' The percentage and dollar radio buttons are saved as two separate flags rather than as
        ' one mode value.
        strSQL = strSQL & ", rdoSettlePer = " & rdoSettlePer1.Checked
        strSQL = strSQL & ", rdoSettleDollar = " & rdoSettleDollar1.Checked
        ' LetterDays stores the state of the days radio button, while NumberofDays stores the
        ' box's whole number whatever that state is.
        strSQL = strSQL & ", LetterDays = " & rdoDays1.Checked
        ' Int(Val(...)) keeps the leading whole number: "30 days" saves 30, "12.7" saves 12 and an
        ' empty box saves 0.
        strSQL = strSQL & ", NumberofDays = " & Int(Val(txtNumberofDays1.Text))
        strSQL = strSQL & ", LetterMonthly = " & rdoMonthly1.Checked
        ' An empty payment box is given "$0.00", and that text stays on the form. CDec must
        ' convert the text; text it can't convert throws here and is not caught.
        If txtPaymentAmount1.Text = "" Then txtPaymentAmount1.Text = "$0.00"
        ' The Decimal is turned back into text with the current culture and then quoted, so 25.5
        ' is written as '25.5' under en-US.
        strSQL = strSQL & ", PaymentAmount = '" & CDec(txtPaymentAmount1.Text) & "'"
        ' LetterSettlePer holds the box text after the default and the clamp at the top, never the
        ' computed amount.
        strSQL = strSQL & ", LetterSettlePer = '" & Replace(txtLetterSettlePer1.Text, "'", "''") & "'"
        ' A still-empty settlement amount takes the balance label text, which is at least "0"
        ' after the default at the top of the method.
        If txtLetterSettle1.Text = "" Then txtLetterSettle1.Text = lblCurrentBalance.Text
        strSQL = strSQL & ", LetterSettle = '" & Replace(txtLetterSettle1.Text, "'", "''") & "'"
        strSQL = strSQL & ", Notes = '" & m_strTxtNotes1 & "'"
        strSQL = strSQL & ", PaymentStartDate = '" & Replace(txtPaymentStartDate1.Text, "'", "''") & "'"
        strSQL = strSQL & ", LetterReviewDate = '" & Replace(txtLetterReviewDate1.Text, "'", "''") & "'"
        strSQL = strSQL & ", WhoAssigned = '" & Replace(lblWhoAssigned.Text, "'", "''") & "'"
        ' Matching on account and debtor ID updates either the row the insert stage just created
        ' or one that existed before.
        strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
        strSQL = strSQL & " AND IDNumber = '" & m_strDebtor1ID & "'"
        ' Only database numbers above 1 add the OnlineID filter and pass the statement through
        ' OnlineSQL.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
            ' OnlineSQL works on the shared m_strSQL field. The statement must be copied there
            ' before the call and read back after it, and whatever OnlineSQL leaves in m_strSQL is
            ' what runs.
            m_strSQL = strSQL : Call OnlineSQL() : strSQL = m_strSQL
        End If
        Select Case p_shoDataBase
            Case Is = 1
                ' Database 1 gets its closing semicolon here, because the semicolon added above
                ' belongs only to the branch for higher database numbers.
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then Call GetConnection()
                m_command.CommandText = strSQL
                ' A failing UPDATE on database 1 throws past this method, and nothing after it
                ' runs, including the LetterTable rebuild.
                m_command.ExecuteNonQuery()
                ' The backup copy runs only after the primary UPDATE succeeds and uses the same
                ' retry-once rule as the insert stage.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then Call GetConnection1()
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The backup retry reruns m_command1 with the whole UPDATE text still
                            ' set, after the same timed pause.
                            Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_command1.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                        Else
                            MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                        End If
                    End Try
                End If
            ' If the UPDATE still fails after the retry, a row inserted moments earlier keeps only
            ' its key columns, because the method exits before any later stage.
            Case Is = 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB2.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                    Else
                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                    End If
                End Try
            Case Is = 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_commandDB3.CommandText = strSQL
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB3.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                    Else
                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                    End If
                End Try
            Case Is = 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB4.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                    Else
                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                    End If
                End Try
            Case Is = 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB5.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                    Else
                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                    End If
                End Try
        End Select
        ' Third offline check, placed just before LetterTable is rebuilt so that the delete never
        ' runs without the inserts that follow it.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If
        ' This account's and debtor's LetterTable rows are deleted first so the loop below can
        ' recreate them from the form. Without the delete, each save would add another copy of
        ' every scheduled letter.
        strSQL = "DELETE FROM LetterTable"
        strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber
        strSQL = strSQL & "' AND IDNumber = '" & m_strDebtor1ID & "'"
        ' For database numbers above 1, the OnlineID filter and semicolon are added here; unlike
        ' the UPDATE, this statement is not passed through OnlineSQL.
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        Select Case p_shoDataBase
            Case Is = 1
                ' On database 1 the DELETE has no OnlineID filter, so it removes this debtor's
                ' rows for the account whatever their OnlineID.
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then Call GetConnection()
                m_command.CommandText = strSQL
                ' The primary delete on database 1 is not inside a Try, so a failure here surfaces
                ' to the caller with LetterTable unchanged.
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then Call GetConnection1()
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_command1.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                        Else
                            MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                        End If
                    End Try
                End If
            ' If this delete fails after its retry, the method ends with the old LetterTable rows
            ' still in place and none of the new ones inserted.
            Case Is = 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB2.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                    Else
                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                    End If
                End Try
            Case Is = 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_commandDB3.CommandText = strSQL
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB3.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                    Else
                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                    End If
                End Try
            Case Is = 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB4.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                    Else
                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                    End If
                End Try
            Case Is = 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB5.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                    Else
                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                    End If
                End Try
        End Select
        ' Counter over the 24 schedule slots handled by the loop below.
        Dim x As Long
        ' Set to 1 when the current slot has a print date and therefore gets a LetterTable row.
        Dim sngReturn As Int16
        Dim strType As String
        Dim strLetterNumber As String
        ' Slots 1 to 12 are the letter dates and slots 13 to 24 are the payroll dates of letters 1
        ' to 12, so payroll letter 3 is stored with LetterNumber "15".
        For x = 1 To 24
            ' Each pass starts with no row, type "J" and the slot number as text. Trim removes the
            ' leading space Str puts before positive numbers, so 7 becomes "7".
            sngReturn = 0 : strType = "J" : strLetterNumber = Trim(Str(x))
            ' Account type 1 switches every row written by this save to type "C"; any other value
            ' keeps "J".
            If m_shoAccountType = 1 Then strType = "C"
            Select Case x
                Case Is = 1
                    ' Comparing with "" is a non-empty test, since any non-empty string sorts
                    ' after the empty one. Both dates are taken together, so the insert always
                    ' uses this slot's pair.
                    If txtToPrintDate011.Text > "" Then strToPrint = txtToPrintDate011.Text : strDueDate = txtDueDate011.Text : sngReturn = 1
                Case Is = 2
                    If txtToPrintDate021.Text > "" Then strToPrint = txtToPrintDate021.Text : strDueDate = txtDueDate021.Text : sngReturn = 1
                Case Is = 3
                    If txtToPrintDate031.Text > "" Then strToPrint = txtToPrintDate031.Text : strDueDate = txtDueDate031.Text : sngReturn = 1
                Case Is = 4
                    If txtToPrintDate041.Text > "" Then strToPrint = txtToPrintDate041.Text : strDueDate = txtDueDate041.Text : sngReturn = 1
                Case Is = 5
                    If txtToPrintDate051.Text > "" Then strToPrint = txtToPrintDate051.Text : strDueDate = txtDueDate051.Text : sngReturn = 1
                Case Is = 6
                    If txtToPrintDate061.Text > "" Then strToPrint = txtToPrintDate061.Text : strDueDate = txtDueDate061.Text : sngReturn = 1
                Case Is = 7
                    If txtToPrintDate071.Text > "" Then strToPrint = txtToPrintDate071.Text : strDueDate = txtDueDate071.Text : sngReturn = 1
                Case Is = 8
                    If txtToPrintDate081.Text > "" Then strToPrint = txtToPrintDate081.Text : strDueDate = txtDueDate081.Text : sngReturn = 1
                Case Is = 9
                    If txtToPrintDate091.Text > "" Then strToPrint = txtToPrintDate091.Text : strDueDate = txtDueDate091.Text : sngReturn = 1
                Case Is = 10
                    If txtToPrintDate101.Text > "" Then strToPrint = txtToPrintDate101.Text : strDueDate = txtDueDate101.Text : sngReturn = 1
                Case Is = 11
                    If txtToPrintDate111.Text > "" Then strToPrint = txtToPrintDate111.Text : strDueDate = txtDueDate111.Text : sngReturn = 1
                Case Is = 12
                    If txtToPrintDate121.Text > "" Then strToPrint = txtToPrintDate121.Text : strDueDate = txtDueDate121.Text : sngReturn = 1
                Case Is = 13
                    ' From slot 13 on, the payroll copies are read instead; these are blank unless
                    ' both the letter and its payroll box were ticked.
                    If txtPayrollPrint011.Text > "" Then strToPrint = txtPayrollPrint011.Text : strDueDate = txtPayrollDue011.Text : sngReturn = 1
                Case Is = 14
                    If txtPayrollPrint021.Text > "" Then strToPrint = txtPayrollPrint021.Text : strDueDate = txtPayrollDue021.Text : sngReturn = 1
                Case Is = 15
                    If txtPayrollPrint031.Text > "" Then strToPrint = txtPayrollPrint031.Text : strDueDate = txtPayrollDue031.Text : sngReturn = 1
                Case Is = 16
                    If txtPayrollPrint041.Text > "" Then strToPrint = txtPayrollPrint041.Text : strDueDate = txtPayrollDue041.Text : sngReturn = 1
                Case Is = 17
                    If txtPayrollPrint051.Text > "" Then strToPrint = txtPayrollPrint051.Text : strDueDate = txtPayrollDue051.Text : sngReturn = 1
                Case Is = 18
                    If txtPayrollPrint061.Text > "" Then strToPrint = txtPayrollPrint061.Text : strDueDate = txtPayrollDue061.Text : sngReturn = 1
                Case Is = 19
                    If txtPayrollPrint071.Text > "" Then strToPrint = txtPayrollPrint071.Text : strDueDate = txtPayrollDue071.Text : sngReturn = 1
                Case Is = 20
                    If txtPayrollPrint081.Text > "" Then strToPrint = txtPayrollPrint081.Text : strDueDate = txtPayrollDue081.Text : sngReturn = 1
                Case Is = 21
                    If txtPayrollPrint091.Text > "" Then strToPrint = txtPayrollPrint091.Text : strDueDate = txtPayrollDue091.Text : sngReturn = 1
                Case Is = 22
                    If txtPayrollPrint101.Text > "" Then strToPrint = txtPayrollPrint101.Text : strDueDate = txtPayrollDue101.Text : sngReturn = 1
                Case Is = 23
                    If txtPayrollPrint111.Text > "" Then strToPrint = txtPayrollPrint111.Text : strDueDate = txtPayrollDue111.Text : sngReturn = 1
                Case Is = 24
                    If txtPayrollPrint121.Text > "" Then strToPrint = txtPayrollPrint121.Text : strDueDate = txtPayrollDue121.Text : sngReturn = 1
            End Select
            ' Slots without a print date are skipped entirely, so a debtor with two ticked letters
            ' and no payroll gets exactly two rows.
            If sngReturn = 1 Then
                ' Rechecked for each row. Going offline mid-loop stops the remaining inserts, but
                ' rows already written in this pass stay.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                    Panel8.Visible = False
                    Exit Sub
                End If
                ' Builds one LetterTable row for the scheduled slot, carrying the debtor's mailing
                ' details and settlement values alongside the dates.
                strSQL = "INSERT INTO LetterTable ("
                strSQL = strSQL & "AccountNumber"
                strSQL = strSQL & ", IdNumber"
                strSQL = strSQL & ", LetterNumber"
                strSQL = strSQL & ", Type"
                strSQL = strSQL & ", PaperType"
                ' The column list and the value list must add the same optional columns in the
                ' same order. PrintDate is always present here because the slot was chosen on a
                ' non-empty print date, while DueDate is left out when empty.
                If strToPrint > "" Then strSQL = strSQL & ", PrintDate"
                If strDueDate > "" Then strSQL = strSQL & ", DueDate"
                strSQL = strSQL & ", NumberDays"
                strSQL = strSQL & ", MailingName"
                strSQL = strSQL & ", Address"
                strSQL = strSQL & ", City"
                strSQL = strSQL & ", State"
                strSQL = strSQL & ", Zip"
                strSQL = strSQL & ", OnlineID"
                strSQL = strSQL & ", LetterSettlePer"
                strSQL = strSQL & ", LetterSettle"
                strSQL = strSQL & ", Notes"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "'" & m_strAccountNumber & "'"
                strSQL = strSQL & ", '" & m_strDebtor1ID & "'"
                strSQL = strSQL & ", '" & strLetterNumber & "'"
                strSQL = strSQL & ", '" & strType & "'"
                ' PaperType is fixed at '1' for every row written by this method.
                strSQL = strSQL & ", '1'"
                If strToPrint > "" Then strSQL = strSQL & ", '" & strToPrint & "'"
                If strDueDate > "" Then strSQL = strSQL & ", '" & strDueDate & "'"
                ' 999 is the day count stored when the days option is off.
                Dim shoDays As Int16 = 999
                ' In days mode the box's whole number is used. It must fit Int16, so an entry such
                ' as 40000 throws an overflow here.
                If rdoDays1.Checked = True Then shoDays = Int(Val(txtNumberofDays1.Text))
                ' Only letter slot 12 can take the zero override; payroll slot 24 carries
                ' LetterNumber "24" and keeps the usual count.
                If chkNeither1.Checked = True And strLetterNumber = "12" Then shoDays = 0
                ' The day count is the one numeric value in the list and is written without
                ' quotes.
                strSQL = strSQL & ", " & shoDays
                ' The mailing name and address come from the first debtor's form-level fields and
                ' are written as they stand.
                strSQL = strSQL & ", '" & m_strTxtD_MAILNAME1 & "'"
                strSQL = strSQL & ", '" & m_strTxtD_ADDRESS1 & "'"
                strSQL = strSQL & ", '" & m_strTxtD_CITY1 & "'"
                strSQL = strSQL & ", '" & m_strTxtD_State1 & "'"
                strSQL = strSQL & ", '" & m_strTxtD_Zip1 & "'"
                ' OnlineID is written for every database number, including 1, although database
                ' 1's delete above ignores it.
                strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                strSQL = strSQL & ", '" & Replace(txtLetterSettlePer1.Text, "'", "''") & "'"
                strSQL = strSQL & ", '" & Replace(txtLetterSettle1.Text, "'", "''") & "'"
                strSQL = strSQL & ", '" & m_strTxtNotes1 & "'"
                ' The closing parenthesis and semicolon end the statement for every database
                ' number.
                strSQL = strSQL & ");"
                Select Case p_shoDataBase
                    Case Is = 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then Call GetConnection()
                        m_command.CommandText = strSQL
                        ' As in the other stages, a failing primary insert on database 1
                        ' propagates; rows already inserted for earlier slots remain.
                        m_command.ExecuteNonQuery()
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then Call GetConnection1()
                            m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_command1.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                                Else
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                                End If
                            End Try
                        End If
                    ' A failure here after the retry ends the method partway through the loop,
                    ' leaving rows only for the earlier slots.
                    Case Is = 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_commandDB2.CommandText = strSQL
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB2.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                            End If
                        End Try
                    Case Is = 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_commandDB3.CommandText = strSQL
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB3.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                            End If
                        End Try
                    Case Is = 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_commandDB4.CommandText = strSQL
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB4.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                            End If
                        End Try
                    Case Is = 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_commandDB5.CommandText = strSQL
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB5.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                            End If
                        End Try
                End Select
            End If
        Next
        ' The sync stage runs when p_shoHasOnline is 1 or a database number above 1 is in use;
        ' otherwise the method goes straight to clearing the changed flag.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' Last offline check, so that the delete and insert of the sync stage are both skipped
            ' together.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            Dim y As Long
            ' Two passes: the first deletes and the second inserts, always in that order, with
            ' both statements sent through the same database switch.
            For y = 1 To 2
                If y = 1 Then
                    ' Only rows whose Tagged equals the empty string are deleted, so rows with any
                    ' other Tagged value are kept; under SQL comparison rules, a NULL Tagged does
                    ' not match either.
                    strSQL = "DELETE FROM RPSyncMA"
                    strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                    strSQL = strSQL & " AND Tagged = '';"
                ElseIf y = 2 Then
                    ' The new row supplies only AccountNumber and OnlineID, so every other column,
                    ' Tagged included, takes whatever value the table gives it.
                    strSQL = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                    strSQL = strSQL & ") VALUES ("
                    strSQL = strSQL & "'" & m_strAccountNumber & "',"
                    strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
                    strSQL = strSQL & ");"
                End If
                Select Case p_shoDataBase
                    Case Is = 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then Call GetConnection()
                        m_command.CommandText = strSQL
                        ' If the delete in the first pass succeeds and the insert in the second
                        ' pass fails, the account is left without the row this save meant to add.
                        m_command.ExecuteNonQuery()
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then Call GetConnection1()
                            m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    ' The backup retry pauses and reruns whichever of the two sync
                                    ' statements is current, since CommandText is set fresh on
                                    ' each pass.
                                    Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_command1.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                                Else
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                                End If
                            End Try
                        End If
                    ' Higher database numbers get the same guarded execute with one retry for each
                    ' of the two sync statements.
                    Case Is = 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_commandDB2.CommandText = strSQL
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB2.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                            End If
                        End Try
                    Case Is = 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_commandDB3.CommandText = strSQL
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB3.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                            End If
                        End Try
                    Case Is = 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_commandDB4.CommandText = strSQL
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB4.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                            End If
                        End Try
                    Case Is = 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_commandDB5.CommandText = strSQL
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Call System.Threading.Thread.Sleep(p_shoTimer * 7) : Try : m_commandDB5.ExecuteNonQuery() : Catch ex2 As Exception : MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub : End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", vbCritical) : Exit Sub
                            End If
                        End Try
                End Select
            Next
        End If
        ' Reached only when no stage exited early, so the changed flag is cleared only after a
        ' complete save.
        m_shoDebtor1LettersChanged = 0
        ' Restores the normal cursor set at the start of the method.
        Cursor.Current = Cursors.Default
    End Sub

End Class
