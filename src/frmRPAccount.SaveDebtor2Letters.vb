Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the second debtor's letter schedule for the current account. It works out the
    ''' settlement amount, makes sure a DebtorLetters row exists and rewrites that row from the
    ''' form. It then deletes and rebuilds the debtor's LetterTable rows and, for online setups,
    ''' refreshes the account's RPSyncMA marker. Each write goes to the one database chosen by
    ''' p_shoDataBase (1 to 5). On database 1 the write is repeated on the backup connection when
    ''' p_shoUseBK is 1. Any reported write failure shows a message and leaves the sub at once, so
    ''' later steps do not run and m_shoDebtor2LettersChanged keeps its value.
    ''' </summary>
    Private Sub SaveDebtor2Letters()
        ' A lock value of 1 makes the save do nothing at all. No field is defaulted, nothing is
        ' written, the cursor is not changed and the changed flag stays as it was.
        If m_shoIsLockedD2 = 1 Then Exit Sub
        ' The default cursor is restored only on the last line of the full path. Every Exit Sub
        ' below leaves before reaching it.
        Cursor.Current = Cursors.WaitCursor
        ' These two hold the print and due dates of the slot being turned into a LetterTable row
        ' in the 24-slot loop further down. They are reassigned for each slot that produces a row
        ' before they are read.
        Dim strToPrintDate As String = ""
        Dim strDueDate As String = ""
        ' A blank balance becomes "0" so that CDec below has something to convert. The same label
        ' is also the fallback for a blank settlement amount in the update.
        If lblCurrentBalance.Text = "" Then lblCurrentBalance.Text = "0"
        ' A blank percentage is treated as 100. When the percentage option is chosen, this makes
        ' the settlement equal to the full balance.
        If txtLetterSettlePer2.Text = "" Then txtLetterSettlePer2.Text = "100"
        ' The amount is recalculated only when the percentage option is chosen and the percentage
        ' reads as positive. With the dollar option, or a zero or negative percentage, whatever is
        ' already in txtLetterSettle2 is kept. Val reads leading digits only, so "40%" counts as
        ' 40 and "abc" as 0.
        If rdoSettlePer2.Checked And Val(txtLetterSettlePer2.Text) > 0 Then
            ' Percentages above 100 are capped by rewriting the box itself. The capped text is
            ' therefore also what is stored in LetterSettlePer later and copied into every
            ' LetterTable row.
            If Val(txtLetterSettlePer2.Text) > 100 Then txtLetterSettlePer2.Text = "100"
            Dim decSettlement As Decimal = CDec(lblCurrentBalance.Text)
            ' Worked example: a balance of 1250 with a percentage of 40 gives 1250 * 40 / 100 =
            ' 500. FormatCurrency then writes that figure in the machine's currency format.
            decSettlement = CDec(decSettlement * Val(txtLetterSettlePer2.Text) / 100)
            txtLetterSettle2.Text = FormatCurrency(decSettlement)
        End If
        ' Runs after the settlement box is refreshed, and before the identifier fallback and any
        ' database work.
        CheckLetter2()
        ' When no identifier is held for the second debtor, the one typed on the screen is used.
        ' Every statement below inserts, filters or deletes using this value.
        If m_strDebtor2ID = "" Then m_strDebtor2ID = txtIdNumber2.Text
        ' With a remote database (any number above 1) and no internet connection, the panel is
        ' hidden and nothing below runs, neither the on-screen clean-up nor any write. Database 1
        ' never takes this branch because the first half of the test fails.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
        Else
            ' This insert creates only the bare row keyed by account, debtor identifier and online
            ' identifier. All the letter columns are filled by the UPDATE further down, which can
            ' only change a row that already exists, so this step has to come first.
            Dim strSQL As String = "INSERT INTO DebtorLetters (AccountNumber, idnumber, OnlineID)"
            strSQL = strSQL & " VALUES ('" & m_strAccountNumber & "', '" & m_strDebtor2ID & "', '"
            strSQL = strSQL & p_strOnlineID(p_shoDataBase) & "');"
            ' An empty account box on the letters tab is taken to mean that no DebtorLetters row
            ' exists yet. Once the insert has gone through, the box is filled after the Select, so
            ' later saves on this form skip straight to the update.
            If txtAccountNumber2Letters.Text = "" Then
                ' p_shoDataBase picks which of five connections receives the statement. A value
                ' outside 1 to 5 matches no case, so nothing is written here, yet the letters
                ' boxes below are still filled in.
                Select Case p_shoDataBase
                    Case 1
                        ' GetConnection is called only when the shared connection is closed or
                        ' broken. An open connection is reused by every statement in this sub.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        Me.m_command.CommandText = strSQL
                        ' The primary write on database 1 has no local handler. A failure here is
                        ' raised to whatever called this sub, whereas the backup and remote writes
                        ' are caught below.
                        m_command.ExecuteNonQuery()
                        ' When p_shoUseBK is 1, the same statement text is run on the backup
                        ' connection so both copies get the new row.
                        If p_shoUseBK = 1 Then
                            ' The backup connection has its own reopen check through
                            ' GetConnection1, independent of the primary one.
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            Me.m_command1.CommandText = strSQL
                            Try
                                ' Only the backup write is wrapped, so a failure on it cannot undo
                                ' the primary insert that has already run.
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                ' Only messages containing one of these three phrases, compared in
                                ' upper case, count as passing problems worth one retry. Anything
                                ' else is reported straight away.
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    ' Thread.Sleep takes milliseconds, so the pause is seven times
                                    ' p_shoTimer. For example, a p_shoTimer of 500 waits 3500 ms,
                                    ' during which the form does not respond, before a single
                                    ' second attempt with the same command text.
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        ' A second failure ends the save here. Inside a Visual
                                        ' Basic Catch block the Err object is set from the caught
                                        ' exception, so the number shown matches it. The message
                                        ' also carries the error text, the stack trace and the
                                        ' full statement so the failing SQL can be seen.
                                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                        "     strSQL = " & strSQL & _
                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        ' Leaving here skips the rest of the save: the letters
                                        ' boxes stay blank, so the next save tries this insert
                                        ' again.
                                        Exit Sub
                                    End Try
                                Else
                                    ' Errors that do not match the retry phrases are reported at
                                    ' once, without a pause or a retry, and the save stops.
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex.Message & "   " & ex.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                    ' Databases 2 to 5 each have their own connection and command pair and get no
                    ' backup copy. Unlike database 1, their first attempt is wrapped, so the
                    ' one-retry rule applies to it directly.
                    Case 2
                        ' Same reopen-if-closed-or-broken rule as database 1, applied to the
                        ' second database's connection through GetConnectionDB2.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        Me.m_commandDB2.CommandText = strSQL
                        Try
                            ' A failure on this first attempt goes to the handler below instead of
                            ' leaving the sub as an unhandled exception.
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' Same pause of p_shoTimer * 7 milliseconds before the one retry
                                ' on the second database.
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex1.Message & "   " & ex1.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    ' After a failed retry the row may not exist, and the sub ends
                                    ' before the letters boxes are filled.
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                "     " & ex.Message & "   " & ex.StackTrace & _
                "     strSQL = " & strSQL & _
                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Third database: the same pattern as the second, with its own connection
                    ' opened through GetConnectionDB3 and its own command.
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        Me.m_commandDB3.CommandText = strSQL
                        Try
                            ' The statement text was set just above, so both this attempt and any
                            ' retry send the identical insert.
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' The pause before the retry is the same length on every database,
                                ' p_shoTimer * 7 milliseconds.
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex1.Message & "   " & ex1.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                "     " & ex.Message & "   " & ex.StackTrace & _
                "     strSQL = " & strSQL & _
                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Fourth database: the same single-write, single-retry pattern using
                    ' GetConnectionDB4 and m_commandDB4.
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        Me.m_commandDB4.CommandText = strSQL
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' A matching transient error on the fourth database also gets
                                ' exactly one retry after the pause; there is no loop of retries.
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex1.Message & "   " & ex1.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                "     " & ex.Message & "   " & ex.StackTrace & _
                "     strSQL = " & strSQL & _
                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Fifth database: the last case, with no case beyond 5.
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        Me.m_commandDB5.CommandText = strSQL
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' Pause and single retry for the fifth database, under the same
                                ' three-phrase test.
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex1.Message & "   " & ex1.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                "     " & ex.Message & "   " & ex.StackTrace & _
                "     strSQL = " & strSQL & _
                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
                ' Filling these two boxes records that the row now exists, which is what the blank
                ' test above relies on. They are reached only when no error ended the sub.
                txtAccountNumber2Letters.Text = m_strAccountNumber
                txtIDNumber2Letters.Text = m_strDebtor2ID
            End If
            ' Each letter's print and due dates are copied into the matching payroll boxes before
            ' the checkbox clean-up below, so a kept payroll entry always mirrors its letter's
            ' current dates. In the names, the digits 01 to 12 mark the letter slot and the
            ' trailing 2 marks the second debtor.
            txtPayrollPrint012.Text = txtToPrintDate012.Text
            txtPayrollDue012.Text = txtDueDate012.Text
            txtPayrollPrint022.Text = txtToPrintDate022.Text
            txtPayrollDue022.Text = txtDueDate022.Text
            txtPayrollPrint032.Text = txtToPrintDate032.Text
            txtPayrollDue032.Text = txtDueDate032.Text
            txtPayrollPrint042.Text = txtToPrintDate042.Text
            txtPayrollDue042.Text = txtDueDate042.Text
            txtPayrollPrint052.Text = txtToPrintDate052.Text
            txtPayrollDue052.Text = txtDueDate052.Text
            txtPayrollPrint062.Text = txtToPrintDate062.Text
            txtPayrollDue062.Text = txtDueDate062.Text
            txtPayrollPrint072.Text = txtToPrintDate072.Text
            txtPayrollDue072.Text = txtDueDate072.Text
            txtPayrollPrint082.Text = txtToPrintDate082.Text
            txtPayrollDue082.Text = txtDueDate082.Text
            txtPayrollPrint092.Text = txtToPrintDate092.Text
            txtPayrollDue092.Text = txtDueDate092.Text
            txtPayrollPrint102.Text = txtToPrintDate102.Text
            txtPayrollDue102.Text = txtDueDate102.Text
            txtPayrollPrint112.Text = txtToPrintDate112.Text
            txtPayrollDue112.Text = txtDueDate112.Text
            txtPayrollPrint122.Text = txtToPrintDate122.Text
            txtPayrollDue122.Text = txtDueDate122.Text
            ' For each slot the letter box is tested before its payroll box. Unchecking a letter
            ' blanks its dates and unchecks its payroll option, so the payroll test that follows
            ' then blanks the payroll dates too. Example: with letter 1 checked and payroll 1
            ' unchecked, the letter dates stay and the payroll copies made just above are blanked.
            If chkLetter012.Checked = False Then
                txtToPrintDate012.Text = ""
                txtDueDate012.Text = ""
                chkPayroll012.Checked = False
            End If
            ' Payroll dates survive only while the payroll box is still checked, which by this
            ' point also requires the letter box to be checked.
            If chkPayroll012.Checked = False Then
                txtPayrollPrint012.Text = ""
                txtPayrollDue012.Text = ""
            End If
            ' Slot 2 applies the same two-step rule, letter first and payroll second, to its own
            ' boxes.
            If chkLetter022.Checked = False Then
                txtToPrintDate022.Text = ""
                txtDueDate022.Text = ""
                chkPayroll022.Checked = False
            End If
            If chkPayroll022.Checked = False Then
                txtPayrollPrint022.Text = ""
                txtPayrollDue022.Text = ""
            End If
            ' Slot 3: the letter box is tested before the payroll box. Swapping the order would
            ' leave payroll dates behind for an unchecked letter.
            If chkLetter032.Checked = False Then
                txtToPrintDate032.Text = ""
                txtDueDate032.Text = ""
                chkPayroll032.Checked = False
            End If
            If chkPayroll032.Checked = False Then
                txtPayrollPrint032.Text = ""
                txtPayrollDue032.Text = ""
            End If
            ' Slot 4: blanked print and due dates here later mean no LetterTable row is written
            ' for this letter.
            If chkLetter042.Checked = False Then
                txtToPrintDate042.Text = ""
                txtDueDate042.Text = ""
                chkPayroll042.Checked = False
            End If
            If chkPayroll042.Checked = False Then
                txtPayrollPrint042.Text = ""
                txtPayrollDue042.Text = ""
            End If
            ' Slot 5: the same clean-up. Its payroll copy feeds slot 17 of the row loop.
            If chkLetter052.Checked = False Then
                txtToPrintDate052.Text = ""
                txtDueDate052.Text = ""
                chkPayroll052.Checked = False
            End If
            If chkPayroll052.Checked = False Then
                txtPayrollPrint052.Text = ""
                txtPayrollDue052.Text = ""
            End If
            ' Slot 6: the same clean-up. Its payroll copy feeds slot 18 of the row loop.
            If chkLetter062.Checked = False Then
                txtToPrintDate062.Text = ""
                txtDueDate062.Text = ""
                chkPayroll062.Checked = False
            End If
            If chkPayroll062.Checked = False Then
                txtPayrollPrint062.Text = ""
                txtPayrollDue062.Text = ""
            End If
            ' Slot 7: the same clean-up. Its payroll copy feeds slot 19.
            If chkLetter072.Checked = False Then
                txtToPrintDate072.Text = ""
                txtDueDate072.Text = ""
                chkPayroll072.Checked = False
            End If
            If chkPayroll072.Checked = False Then
                txtPayrollPrint072.Text = ""
                txtPayrollDue072.Text = ""
            End If
            ' Slot 8: the same clean-up. Its payroll copy feeds slot 20.
            If chkLetter082.Checked = False Then
                txtToPrintDate082.Text = ""
                txtDueDate082.Text = ""
                chkPayroll082.Checked = False
            End If
            If chkPayroll082.Checked = False Then
                txtPayrollPrint082.Text = ""
                txtPayrollDue082.Text = ""
            End If
            ' Slot 9: the same clean-up. Its payroll copy feeds slot 21.
            If chkLetter092.Checked = False Then
                txtToPrintDate092.Text = ""
                txtDueDate092.Text = ""
                chkPayroll092.Checked = False
            End If
            If chkPayroll092.Checked = False Then
                txtPayrollPrint092.Text = ""
                txtPayrollDue092.Text = ""
            End If
            ' Slot 10: the same clean-up. Its payroll copy feeds slot 22.
            If chkLetter102.Checked = False Then
                txtToPrintDate102.Text = ""
                txtDueDate102.Text = ""
                chkPayroll102.Checked = False
            End If
            If chkPayroll102.Checked = False Then
                txtPayrollPrint102.Text = ""
                txtPayrollDue102.Text = ""
            End If
            ' Slot 11: the same clean-up. Its payroll copy feeds slot 23.
            If chkLetter112.Checked = False Then
                txtToPrintDate112.Text = ""
                txtDueDate112.Text = ""
                chkPayroll112.Checked = False
            End If
            If chkPayroll112.Checked = False Then
                txtPayrollPrint112.Text = ""
                txtPayrollDue112.Text = ""
            End If
            ' The twelfth slot also clears the last due date and the Neither option, since both go
            ' with the final letter. Neither later gives letter 12 a day count of 0, so it must
            ' not stay ticked once letter 12 is removed.
            If chkLetter122.Checked = False Then
                txtToPrintDate122.Text = ""
                txtDueDate122.Text = ""
                txtLastDueDate2.Text = ""
                chkNeither2.Checked = False
                chkPayroll122.Checked = False
            End If
            ' Slot 12's payroll copy feeds slot 24 of the row loop.
            If chkPayroll122.Checked = False Then
                txtPayrollPrint122.Text = ""
                txtPayrollDue122.Text = ""
            End If
            ' A blank last due date, including one just cleared above, falls back to letter 12's
            ' due date, which may itself be blank.
            If txtLastDueDate2.Text = "" Then txtLastDueDate2.Text = txtDueDate122.Text
            ' Same offline test as before. When it holds, the boxes have already been cleaned up
            ' on screen but the database is left unchanged.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
            Else
                ' Builds one UPDATE that overwrites every letter column of the debtor's row from
                ' the form, so no earlier stored value survives unless the form still shows it.
                ' Each clause after the first begins with its own comma, so a clause can be moved
                ' or removed without breaking the list.
                strSQL = "UPDATE DebtorLetters SET"
                ' Printed dates come from labels rather than editable boxes and are placed between
                ' quotes as they are, without the quote doubling used further down.
                strSQL = strSQL & " PrintedDateLetter1 = '" & lblPrintedDate012.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter2 = '" & lblPrintedDate022.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter3 = '" & lblPrintedDate032.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter4 = '" & lblPrintedDate042.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter5 = '" & lblPrintedDate052.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter6 = '" & lblPrintedDate062.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter7 = '" & lblPrintedDate072.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter8 = '" & lblPrintedDate082.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter9 = '" & lblPrintedDate092.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter10 = '" & lblPrintedDate102.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter11 = '" & lblPrintedDate112.Text & "'"
                strSQL = strSQL & ", PrintedDateLetter12 = '" & lblPrintedDate122.Text & "'"
                ' Replace doubles each single quote, so a value containing an apostrophe stays
                ' inside its SQL string literal instead of ending it early.
                strSQL = strSQL & ", ToPrintDateLetter1 = '" & Replace(txtToPrintDate012.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter2 = '" & Replace(txtToPrintDate022.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter3 = '" & Replace(txtToPrintDate032.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter4 = '" & Replace(txtToPrintDate042.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter5 = '" & Replace(txtToPrintDate052.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter6 = '" & Replace(txtToPrintDate062.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter7 = '" & Replace(txtToPrintDate072.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter8 = '" & Replace(txtToPrintDate082.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter9 = '" & Replace(txtToPrintDate092.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter10 = '" & Replace(txtToPrintDate102.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter11 = '" & Replace(txtToPrintDate112.Text, "'", "''") & "'"
                strSQL = strSQL & ", ToPrintDateLetter12 = '" & Replace(txtToPrintDate122.Text, "'", "''") & "'"
                ' Due dates blanked by the clean-up are stored as empty strings, not left at their
                ' old values.
                strSQL = strSQL & ", DueDateLetter1 = '" & Replace(txtDueDate012.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter2 = '" & Replace(txtDueDate022.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter3 = '" & Replace(txtDueDate032.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter4 = '" & Replace(txtDueDate042.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter5 = '" & Replace(txtDueDate052.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter6 = '" & Replace(txtDueDate062.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter7 = '" & Replace(txtDueDate072.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter8 = '" & Replace(txtDueDate082.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter9 = '" & Replace(txtDueDate092.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter10 = '" & Replace(txtDueDate102.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter11 = '" & Replace(txtDueDate112.Text, "'", "''") & "'"
                strSQL = strSQL & ", DueDateLetter12 = '" & Replace(txtDueDate122.Text, "'", "''") & "'"
                ' Stores the last due date after the fallback to letter 12's due date.
                strSQL = strSQL & ", LastDueDate = '" & Replace(txtLastDueDate2.Text, "'", "''") & "'"
                ' Concatenating a Boolean into a string writes the word True or False. The flags
                ' therefore reach the database as those words, not as 1 or 0.
                strSQL = strSQL & ", letter1 = " & chkLetter012.Checked
                strSQL = strSQL & ", letter2 = " & chkLetter022.Checked
                strSQL = strSQL & ", letter3 = " & chkLetter032.Checked
                strSQL = strSQL & ", letter4 = " & chkLetter042.Checked
                strSQL = strSQL & ", letter5 = " & chkLetter052.Checked
                strSQL = strSQL & ", letter6 = " & chkLetter062.Checked
                strSQL = strSQL & ", letter7 = " & chkLetter072.Checked
                strSQL = strSQL & ", letter8 = " & chkLetter082.Checked
                strSQL = strSQL & ", letter9 = " & chkLetter092.Checked
                strSQL = strSQL & ", letter10 = " & chkLetter102.Checked
                strSQL = strSQL & ", letter11 = " & chkLetter112.Checked
                strSQL = strSQL & ", letter12 = " & chkLetter122.Checked
                ' Payroll dates are already blank for any unchecked payroll option because of the
                ' clean-up above, and that blank is what gets stored.
                strSQL = strSQL & ", PayrollPrint1 = '" & Replace(txtPayrollPrint012.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint2 = '" & Replace(txtPayrollPrint022.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint3 = '" & Replace(txtPayrollPrint032.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint4 = '" & Replace(txtPayrollPrint042.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint5 = '" & Replace(txtPayrollPrint052.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint6 = '" & Replace(txtPayrollPrint062.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint7 = '" & Replace(txtPayrollPrint072.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint8 = '" & Replace(txtPayrollPrint082.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint9 = '" & Replace(txtPayrollPrint092.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint10 = '" & Replace(txtPayrollPrint102.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint11 = '" & Replace(txtPayrollPrint112.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollPrint12 = '" & Replace(txtPayrollPrint122.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue1 = '" & Replace(txtPayrollDue012.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue2 = '" & Replace(txtPayrollDue022.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue3 = '" & Replace(txtPayrollDue032.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue4 = '" & Replace(txtPayrollDue042.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue5 = '" & Replace(txtPayrollDue052.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue6 = '" & Replace(txtPayrollDue062.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue7 = '" & Replace(txtPayrollDue072.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue8 = '" & Replace(txtPayrollDue082.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue9 = '" & Replace(txtPayrollDue092.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue10 = '" & Replace(txtPayrollDue102.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue11 = '" & Replace(txtPayrollDue112.Text, "'", "''") & "'"
                strSQL = strSQL & ", PayrollDue12 = '" & Replace(txtPayrollDue122.Text, "'", "''") & "'"
                ' The payroll flags reflect any unchecking done by the clean-up when a letter was
                ' removed.
                strSQL = strSQL & ", Payroll1 = " & chkPayroll012.Checked
                strSQL = strSQL & ", Payroll2 = " & chkPayroll022.Checked
                strSQL = strSQL & ", Payroll3 = " & chkPayroll032.Checked
                strSQL = strSQL & ", Payroll4 = " & chkPayroll042.Checked
                strSQL = strSQL & ", Payroll5 = " & chkPayroll052.Checked
                strSQL = strSQL & ", Payroll6 = " & chkPayroll062.Checked
                strSQL = strSQL & ", Payroll7 = " & chkPayroll072.Checked
                strSQL = strSQL & ", Payroll8 = " & chkPayroll082.Checked
                strSQL = strSQL & ", Payroll9 = " & chkPayroll092.Checked
                strSQL = strSQL & ", Payroll10 = " & chkPayroll102.Checked
                strSQL = strSQL & ", Payroll11 = " & chkPayroll112.Checked
                strSQL = strSQL & ", Payroll12 = " & chkPayroll122.Checked
                ' The Neither flag and the option buttons that follow are stored in the same way,
                ' as the words True or False.
                strSQL = strSQL & ", Neither = " & chkNeither2.Checked
                strSQL = strSQL & ", rdoSettlePer = " & rdoSettlePer2.Checked
                strSQL = strSQL & ", rdoSettleDollar = " & rdoSettleDollar2.Checked
                ' Paired with LetterMonthly below. Only the days option changes the day count
                ' written to LetterTable; otherwise each row gets 999.
                strSQL = strSQL & ", LetterDays = " & rdoDays2.Checked
                ' Val reads the leading number and Int drops any fraction, so "30" gives 30,
                ' "12.9" gives 12 and blank or non-numeric text gives 0.
                strSQL = strSQL & ", NumberofDays = " & Int(Val(txtNumberofDays2.Text))
                strSQL = strSQL & ", LetterMonthly = " & rdoMonthly2.Checked
                ' A blank payment amount is stored as 0. Any other text must convert with CDec,
                ' otherwise an exception is raised before the update is sent.
                If txtPaymentAmount2.Text = "" Then txtPaymentAmount2.Text = "0"
                ' The converted decimal is written back between quotes, so the stored text follows
                ' the machine's number format.
                strSQL = strSQL & ", PaymentAmount = '" & CDec(txtPaymentAmount2.Text) & "'"
                strSQL = strSQL & ", LetterSettlePer = '" & Replace(txtLetterSettlePer2.Text, "'", "''") & "'"
                ' A blank settlement amount takes the current balance, which was itself set to "0"
                ' at the start if blank. The box is changed on screen as well.
                If txtLetterSettle2.Text = "" Then txtLetterSettle2.Text = lblCurrentBalance.Text
                strSQL = strSQL & ", LetterSettle = '" & Replace(txtLetterSettle2.Text, "'", "''") & "'"
                ' Notes come from a field held by the form, not from a text box, and are written
                ' as that field holds them.
                strSQL = strSQL & ", Notes = '" & m_strTxtNotes2 & "'"
                strSQL = strSQL & ", PaymentStartDate = '" & Replace(txtPaymentStartDate2.Text, "'", "''") & "'"
                strSQL = strSQL & ", LetterReviewDate = '" & Replace(txtLetterReviewDate2.Text, "'", "''") & "'"
                strSQL = strSQL & ", WhoAssigned = '" & lblWhoAssigned.Text & "'"
                ' The row is matched on both account number and debtor identifier, so the first
                ' debtor's row for the same account is not touched.
                strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
                strSQL = strSQL & " AND IDNumber = '" & m_strDebtor2ID & "'"
                ' Remote databases also match on the online identifier and end the statement with
                ' a semicolon. The text is then handed to OnlineSQL through m_strSQL, and whatever
                ' OnlineSQL leaves there is what runs. m_strSQL therefore has to be set before the
                ' call and read back after it.
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    m_strSQL = strSQL
                    OnlineSQL()
                    strSQL = m_strSQL
                End If
                ' Sends the UPDATE to the chosen database with the same connection handling and
                ' retry rules as the insert above.
                Select Case p_shoDataBase
                    Case 1
                        ' Database 1 skipped the semicolon added for remote databases, so it is
                        ' appended here before sending.
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        Me.m_command.CommandText = strSQL
                        ' As with the insert, an error on database 1's primary update is not
                        ' caught here and goes to the caller.
                        m_command.ExecuteNonQuery()
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            ' The backup receives exactly the same UPDATE text, including the
                            ' semicolon just added.
                            Me.m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                ' The backup update gets one retry after the pause only for the
                                ' three listed message phrases.
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                        "     strSQL = " & strSQL & _
                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex.Message & "   " & ex.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                    ' The remote cases send the text returned by OnlineSQL, not necessarily the
                    ' text built above.
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        Me.m_commandDB2.CommandText = strSQL
                        Try
                            ' A failed update on a remote database is caught here and goes through
                            ' the same single-retry rule.
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex1.Message & "   " & ex1.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                "     " & ex.Message & "   " & ex.StackTrace & _
                "     strSQL = " & strSQL & _
                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Third database: update sent on m_commandDB3 after the usual reopen check.
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        Me.m_commandDB3.CommandText = strSQL
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex1.Message & "   " & ex1.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                "     " & ex.Message & "   " & ex.StackTrace & _
                "     strSQL = " & strSQL & _
                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Fourth database: update sent on m_commandDB4 after the usual reopen check.
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        Me.m_commandDB4.CommandText = strSQL
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex1.Message & "   " & ex1.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                "     " & ex.Message & "   " & ex.StackTrace & _
                "     strSQL = " & strSQL & _
                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Fifth database: update sent on m_commandDB5. No case handles values above 5,
                    ' so such a value sends nothing.
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        Me.m_commandDB5.CommandText = strSQL
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex1.Message & "   " & ex1.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                "     " & ex.Message & "   " & ex.StackTrace & _
                "     strSQL = " & strSQL & _
                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
                ' Third offline test. With database 1 it never holds.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                    Panel8.Visible = False
                Else
                    ' All existing LetterTable rows for this account and debtor are deleted first
                    ' and then recreated from the slots below. Rows for unchecked letters
                    ' therefore disappear, and saving twice does not duplicate rows.
                    strSQL = "DELETE FROM LetterTable"
                    strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber
                    strSQL = strSQL & "' AND IDNumber = '" & m_strDebtor2ID & "'"
                    ' Remote databases also filter on the online identifier, so only rows carrying
                    ' this installation's identifier are removed.
                    If p_shoDataBase > 1 Then
                        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    End If
                    Select Case p_shoDataBase
                        Case 1
                            ' The semicolon is added here only for database 1, because the remote
                            ' branch already ended the statement with one.
                            strSQL = strSQL & ";"
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            Me.m_command.CommandText = strSQL
                            ' If this delete fails, the sub is left before the insert loop, so the
                            ' rows are not recreated.
                            m_command.ExecuteNonQuery()
                            ' The backup gets the same delete, so its LetterTable copy is rebuilt
                            ' in step with the primary.
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                    GetConnection1()
                                End If
                                Me.m_command1.CommandText = strSQL
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex As Exception
                                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                        Threading.Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            m_command1.ExecuteNonQuery()
                                        Catch ex1 As Exception
                                            MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex1.Message & "   " & ex1.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                        "     " & ex.Message & "   " & ex.StackTrace & _
                        "     strSQL = " & strSQL & _
                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            End If
                        ' The remote delete is sent as built, without passing through OnlineSQL as
                        ' the update did.
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            Me.m_commandDB2.CommandText = strSQL
                            Try
                                ' A failure on the remote delete follows the usual single-retry
                                ' rule and otherwise ends the sub.
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                        "     strSQL = " & strSQL & _
                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex.Message & "   " & ex.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ' Third database delete, on m_commandDB3.
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            Me.m_commandDB3.CommandText = strSQL
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                        "     strSQL = " & strSQL & _
                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex.Message & "   " & ex.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ' Fourth database delete, on m_commandDB4.
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            Me.m_commandDB4.CommandText = strSQL
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                        "     strSQL = " & strSQL & _
                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex.Message & "   " & ex.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ' Fifth database delete, on m_commandDB5.
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            Me.m_commandDB5.CommandText = strSQL
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                        "     strSQL = " & strSQL & _
                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex.Message & "   " & ex.StackTrace & _
                    "     strSQL = " & strSQL & _
                    "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                    End Select
                    ' shoCount walks 24 slots. Slots 1 to 12 are the letters, and 13 to 24 are the
                    ' payroll copies of letters 1 to 12 in the same order. It is declared Long
                    ' although the name suggests Short.
                    Dim shoCount As Long = 1
                    Dim shoLetterExist As Short
                    Dim strType As String
                    Dim strLetter As String
                    Dim shoNumberDays As Short
                    ' Each pass checks one slot and, when that slot has a print date, inserts one
                    ' LetterTable row for it. The test is at the bottom, so the loop body runs for
                    ' slots 1 through 24 and stops once the counter passes 24.
                    Do
                        ' Reset on every pass, so a slot produces a row only when its own print
                        ' date box is filled.
                        shoLetterExist = 0
                        strType = "J"
                        ' Str puts a leading space before positive numbers and Trim removes it, so
                        ' slot 13 becomes "13". Payroll rows are therefore numbered 13 to 24
                        ' rather than reusing 1 to 12.
                        strLetter = Trim(Str(shoCount))
                        ' Type is "J" unless the account type is 1, in which case every row
                        ' written in this save gets "C".
                        If m_shoAccountType = 1 Then strType = "C"
                        Select Case shoCount
                            Case 1
                                ' A greater-than comparison with "" is true for any non-empty
                                ' text, so the print date alone decides whether a slot exists. The
                                ' due date is copied even when it is blank.
                                If txtToPrintDate012.Text > "" Then
                                    strToPrintDate = txtToPrintDate012.Text
                                    strDueDate = txtDueDate012.Text
                                    shoLetterExist = 1
                                End If
                            Case 2
                                ' Letter 2: the same print-date test. Dates left over from an
                                ' earlier slot are overwritten here whenever this slot exists.
                                If txtToPrintDate022.Text > "" Then
                                    strToPrintDate = txtToPrintDate022.Text
                                    strDueDate = txtDueDate022.Text
                                    shoLetterExist = 1
                                End If
                            Case 3
                                ' Letter 3: the same test on its print date box.
                                If txtToPrintDate032.Text > "" Then
                                    strToPrintDate = txtToPrintDate032.Text
                                    strDueDate = txtDueDate032.Text
                                    shoLetterExist = 1
                                End If
                            Case 4
                                ' Letter 4: the same test.
                                If txtToPrintDate042.Text > "" Then
                                    strToPrintDate = txtToPrintDate042.Text
                                    strDueDate = txtDueDate042.Text
                                    shoLetterExist = 1
                                End If
                            Case 5
                                ' Letter 5: the same test.
                                If txtToPrintDate052.Text > "" Then
                                    strToPrintDate = txtToPrintDate052.Text
                                    strDueDate = txtDueDate052.Text
                                    shoLetterExist = 1
                                End If
                            Case 6
                                ' Letter 6: the same test.
                                If txtToPrintDate062.Text > "" Then
                                    strToPrintDate = txtToPrintDate062.Text
                                    strDueDate = txtDueDate062.Text
                                    shoLetterExist = 1
                                End If
                            Case 7
                                ' Letter 7: the same test.
                                If txtToPrintDate072.Text > "" Then
                                    strToPrintDate = txtToPrintDate072.Text
                                    strDueDate = txtDueDate072.Text
                                    shoLetterExist = 1
                                End If
                            Case 8
                                ' Letter 8: the same test.
                                If txtToPrintDate082.Text > "" Then
                                    strToPrintDate = txtToPrintDate082.Text
                                    strDueDate = txtDueDate082.Text
                                    shoLetterExist = 1
                                End If
                            Case 9
                                ' Letter 9: the same test.
                                If txtToPrintDate092.Text > "" Then
                                    strToPrintDate = txtToPrintDate092.Text
                                    strDueDate = txtDueDate092.Text
                                    shoLetterExist = 1
                                End If
                            Case 10
                                ' Letter 10: the same test.
                                If txtToPrintDate102.Text > "" Then
                                    strToPrintDate = txtToPrintDate102.Text
                                    strDueDate = txtDueDate102.Text
                                    shoLetterExist = 1
                                End If
                            Case 11
                                ' Letter 11: the same test.
                                If txtToPrintDate112.Text > "" Then
                                    strToPrintDate = txtToPrintDate112.Text
                                    strDueDate = txtDueDate112.Text
                                    shoLetterExist = 1
                                End If
                            Case 12
                                ' Letter 12: also the slot that the Neither option affects below.
                                If txtToPrintDate122.Text > "" Then
                                    strToPrintDate = txtToPrintDate122.Text
                                    strDueDate = txtDueDate122.Text
                                    shoLetterExist = 1
                                End If
                            Case 13
                                ' From here on the payroll boxes are read. They hold dates only
                                ' when both the letter and its payroll option were checked,
                                ' because of the clean-up above.
                                If txtPayrollPrint012.Text > "" Then
                                    strToPrintDate = txtPayrollPrint012.Text
                                    strDueDate = txtPayrollDue012.Text
                                    shoLetterExist = 1
                                End If
                            Case 14
                                ' Payroll copy of letter 2, written as letter number "14".
                                If txtPayrollPrint022.Text > "" Then
                                    strToPrintDate = txtPayrollPrint022.Text
                                    strDueDate = txtPayrollDue022.Text
                                    shoLetterExist = 1
                                End If
                            Case 15
                                ' Payroll copy of letter 3, written as letter number "15".
                                If txtPayrollPrint032.Text > "" Then
                                    strToPrintDate = txtPayrollPrint032.Text
                                    strDueDate = txtPayrollDue032.Text
                                    shoLetterExist = 1
                                End If
                            Case 16
                                ' Payroll copy of letter 4, written as letter number "16".
                                If txtPayrollPrint042.Text > "" Then
                                    strToPrintDate = txtPayrollPrint042.Text
                                    strDueDate = txtPayrollDue042.Text
                                    shoLetterExist = 1
                                End If
                            Case 17
                                ' Payroll copy of letter 5, written as letter number "17".
                                If txtPayrollPrint052.Text > "" Then
                                    strToPrintDate = txtPayrollPrint052.Text
                                    strDueDate = txtPayrollDue052.Text
                                    shoLetterExist = 1
                                End If
                            Case 18
                                ' Payroll copy of letter 6, written as letter number "18".
                                If txtPayrollPrint062.Text > "" Then
                                    strToPrintDate = txtPayrollPrint062.Text
                                    strDueDate = txtPayrollDue062.Text
                                    shoLetterExist = 1
                                End If
                            Case 19
                                ' Payroll copy of letter 7, written as letter number "19".
                                If txtPayrollPrint072.Text > "" Then
                                    strToPrintDate = txtPayrollPrint072.Text
                                    strDueDate = txtPayrollDue072.Text
                                    shoLetterExist = 1
                                End If
                            Case 20
                                ' Payroll copy of letter 8, written as letter number "20".
                                If txtPayrollPrint082.Text > "" Then
                                    strToPrintDate = txtPayrollPrint082.Text
                                    strDueDate = txtPayrollDue082.Text
                                    shoLetterExist = 1
                                End If
                            Case 21
                                ' Payroll copy of letter 9, written as letter number "21".
                                If txtPayrollPrint092.Text > "" Then
                                    strToPrintDate = txtPayrollPrint092.Text
                                    strDueDate = txtPayrollDue092.Text
                                    shoLetterExist = 1
                                End If
                            Case 22
                                ' Payroll copy of letter 10, written as letter number "22".
                                If txtPayrollPrint102.Text > "" Then
                                    strToPrintDate = txtPayrollPrint102.Text
                                    strDueDate = txtPayrollDue102.Text
                                    shoLetterExist = 1
                                End If
                            Case 23
                                ' Payroll copy of letter 11, written as letter number "23".
                                If txtPayrollPrint112.Text > "" Then
                                    strToPrintDate = txtPayrollPrint112.Text
                                    strDueDate = txtPayrollDue112.Text
                                    shoLetterExist = 1
                                End If
                            Case 24
                                ' Payroll copy of letter 12, written as letter number "24". The
                                ' Neither rule below does not apply to it.
                                If txtPayrollPrint122.Text > "" Then
                                    strToPrintDate = txtPayrollPrint122.Text
                                    strDueDate = txtPayrollDue122.Text
                                    shoLetterExist = 1
                                End If
                        End Select
                        ' Rows are written only for slots with a print date. Empty slots just
                        ' advance the counter.
                        If shoLetterExist = 1 Then
                            ' This offline test ends the whole sub rather than skipping the slot,
                            ' so the remaining slots, the sync step and the flag reset do not run.
                            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                                Panel8.Visible = False
                                Exit Sub
                            Else
                                ' The column list and the value list are built in step. PrintDate
                                ' and DueDate are added only when their value is non-blank, and
                                ' each must stay paired with its matching value clause below or
                                ' the two lists will not line up.
                                strSQL = "INSERT INTO LetterTable ("
                                strSQL = strSQL & "AccountNumber"
                                strSQL = strSQL & ", IdNumber"
                                strSQL = strSQL & ", LetterNumber"
                                strSQL = strSQL & ", Type"
                                strSQL = strSQL & ", PaperType"
                                If strToPrintDate > "" Then strSQL = strSQL & ", PrintDate"
                                ' A blank due date drops the DueDate column entirely, so the
                                ' database gives it whatever an omitted column gets.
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
                                ' Values follow the column order above: account, debtor
                                ' identifier, letter number, type and paper type.
                                strSQL = strSQL & "'" & m_strAccountNumber & "'"
                                strSQL = strSQL & ", '" & m_strDebtor2ID & "'"
                                strSQL = strSQL & ", '" & strLetter & "'"
                                strSQL = strSQL & ", '" & strType & "'"
                                ' PaperType is always '1' for these rows.
                                strSQL = strSQL & ", '1'"
                                If strToPrintDate > "" Then strSQL = strSQL & ", '" & strToPrintDate & "'"
                                If strDueDate > "" Then strSQL = strSQL & ", '" & strDueDate & "'"
                                ' The day count starts at 999 for each row.
                                shoNumberDays = 999
                                ' The days option replaces the default with the typed number, read
                                ' through Val and Int as in the update. For example, "45" gives 45
                                ' on every row.
                                If rdoDays2.Checked = True Then shoNumberDays = Int(Val(txtNumberofDays2.Text))
                                ' Letter 12 with Neither ticked gets 0 instead. This compares the
                                ' letter text, so payroll slot 24 keeps the normal count.
                                If chkNeither2.Checked = True And strLetter = "12" Then shoNumberDays = 0
                                ' Written without quotes because the column takes a number.
                                strSQL = strSQL & ", " & shoNumberDays
                                ' Mailing details come from form fields for the second debtor, so
                                ' every row in this save shares the same name and address.
                                strSQL = strSQL & ", '" & m_strTxtD_MAILNAME2 & "'"
                                strSQL = strSQL & ", '" & m_strTxtD_ADDRESS2 & "'"
                                strSQL = strSQL & ", '" & m_strTxtD_CITY2 & "'"
                                strSQL = strSQL & ", '" & m_strTxtD_State2 & "'"
                                strSQL = strSQL & ", '" & m_strTxtD_Zip2 & "'"
                                ' Every row stores the online identifier for the current database,
                                ' including rows written to database 1.
                                strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                                ' Settlement percentage and amount are read after the capping and
                                ' defaulting done earlier, so each row matches what the
                                ' DebtorLetters update stored.
                                strSQL = strSQL & ", '" & Replace(txtLetterSettlePer2.Text, "'", "''") & "'"
                                strSQL = strSQL & ", '" & Replace(txtLetterSettle2.Text, "'", "''") & "'"
                                strSQL = strSQL & ", '" & m_strTxtNotes2 & "'"
                                strSQL = strSQL & ");"
                                ' Each row goes to the chosen database with the same connection
                                ' handling and single-retry rule. An unrecoverable error ends the
                                ' sub partway through, leaving only the rows inserted before it.
                                Select Case p_shoDataBase
                                    Case 1
                                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                            GetConnection()
                                        End If
                                        Me.m_command.CommandText = strSQL
                                        m_command.ExecuteNonQuery()
                                        ' On database 1, each row is also copied to the backup
                                        ' when p_shoUseBK is 1.
                                        If p_shoUseBK = 1 Then
                                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                                GetConnection1()
                                            End If
                                            Me.m_command1.CommandText = strSQL
                                            Try
                                                m_command1.ExecuteNonQuery()
                                            Catch ex As Exception
                                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                                    Try
                                                        m_command1.ExecuteNonQuery()
                                                    Catch ex1 As Exception
                                                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                        Exit Sub
                                                    End Try
                                                Else
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                                "     " & ex.Message & "   " & ex.StackTrace & _
                                                "     strSQL = " & strSQL & _
                                                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End If
                                            End Try
                                        End If
                                    ' Remote rows are sent as built, without passing through
                                    ' OnlineSQL.
                                    Case 2
                                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                            GetConnectionDB2()
                                        End If
                                        Me.m_commandDB2.CommandText = strSQL
                                        Try
                                            m_commandDB2.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB2.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex.Message & "   " & ex.StackTrace & _
                                            "     strSQL = " & strSQL & _
                                            "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    ' Third database insert for this slot.
                                    Case 3
                                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                            GetConnectionDB3()
                                        End If
                                        Me.m_commandDB3.CommandText = strSQL
                                        Try
                                            m_commandDB3.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB3.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex.Message & "   " & ex.StackTrace & _
                                            "     strSQL = " & strSQL & _
                                            "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    ' Fourth database insert for this slot.
                                    Case 4
                                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                            GetConnectionDB4()
                                        End If
                                        Me.m_commandDB4.CommandText = strSQL
                                        Try
                                            m_commandDB4.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB4.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex.Message & "   " & ex.StackTrace & _
                                            "     strSQL = " & strSQL & _
                                            "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    ' Fifth database insert for this slot.
                                    Case 5
                                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                            GetConnectionDB5()
                                        End If
                                        Me.m_commandDB5.CommandText = strSQL
                                        Try
                                            m_commandDB5.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB5.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex.Message & "   " & ex.StackTrace & _
                                            "     strSQL = " & strSQL & _
                                            "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                End Select
                            End If
                        End If
                        ' The counter moves on whether or not a row was written.
                        shoCount = shoCount + 1
                    Loop Until shoCount > 24
                    ' The sync marker is kept only when online use is switched on or the database
                    ' is remote. Database 1 without online use goes straight to the flag reset.
                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        ' Fourth offline test. Like the one inside the loop, it leaves the sub
                        ' entirely.
                        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                            Panel8.Visible = False
                            Exit Sub
                        Else
                            ' Two passes: the first removes the untagged markers and the second
                            ' adds a fresh one. The delete has to come first, so that once both
                            ' succeed exactly one new untagged marker exists for this account and
                            ' online identifier.
                            shoCount = 1
                            Do
                                If shoCount = 1 Then
                                    ' Only rows whose Tagged column is empty are removed, so
                                    ' tagged rows are kept. The marker is keyed by account and
                                    ' online identifier only, not by debtor.
                                    strSQL = "DELETE FROM RPSyncMA"
                                    strSQL = strSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
                                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                                    strSQL = strSQL & " AND Tagged = '';"
                                ElseIf shoCount = 2 Then
                                    ' The new marker row sets only the account number and the
                                    ' online identifier.
                                    strSQL = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                                    strSQL = strSQL & ") VALUES ("
                                    strSQL = strSQL & "'" & m_strAccountNumber & "',"
                                    strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
                                    strSQL = strSQL & ");"
                                End If
                                ' Sends this pass's statement, the delete or the insert, through
                                ' the same per-database pattern as every other write.
                                Select Case p_shoDataBase
                                    Case 1
                                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                            GetConnection()
                                        End If
                                        Me.m_command.CommandText = strSQL
                                        ' On database 1 the primary sync statement is again not
                                        ' caught here, while its backup copy below is.
                                        m_command.ExecuteNonQuery()
                                        If p_shoUseBK = 1 Then
                                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                                GetConnection1()
                                            End If
                                            Me.m_command1.CommandText = strSQL
                                            Try
                                                m_command1.ExecuteNonQuery()
                                            Catch ex As Exception
                                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                                    Try
                                                        m_command1.ExecuteNonQuery()
                                                    Catch ex1 As Exception
                                                        MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                        Exit Sub
                                                    End Try
                                                Else
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                                "     " & ex.Message & "   " & ex.StackTrace & _
                                                "     strSQL = " & strSQL & _
                                                "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End If
                                            End Try
                                        End If
                                    ' Remote sync statements are sent as built, with the usual
                                    ' single retry.
                                    Case 2
                                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                            GetConnectionDB2()
                                        End If
                                        Me.m_commandDB2.CommandText = strSQL
                                        Try
                                            m_commandDB2.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB2.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex.Message & "   " & ex.StackTrace & _
                                            "     strSQL = " & strSQL & _
                                            "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    Case 3
                                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                            GetConnectionDB3()
                                        End If
                                        Me.m_commandDB3.CommandText = strSQL
                                        Try
                                            m_commandDB3.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB3.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex.Message & "   " & ex.StackTrace & _
                                            "     strSQL = " & strSQL & _
                                            "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    Case 4
                                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                            GetConnectionDB4()
                                        End If
                                        Me.m_commandDB4.CommandText = strSQL
                                        Try
                                            m_commandDB4.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB4.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex.Message & "   " & ex.StackTrace & _
                                            "     strSQL = " & strSQL & _
                                            "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    Case 5
                                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                            GetConnectionDB5()
                                        End If
                                        Me.m_commandDB5.CommandText = strSQL
                                        Try
                                            m_commandDB5.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB5.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex.Message & "   " & ex.StackTrace & _
                                            "     strSQL = " & strSQL & _
                                            "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                End Select
                                ' Two passes only: once the counter passes 2, the sync step is
                                ' finished.
                                shoCount = shoCount + 1
                            Loop Until shoCount > 2
                        End If
                    End If
                    ' Reached only when every step above finished without an error message or an
                    ' offline exit. Clearing the flag marks the second debtor's letters as saved.
                    m_shoDebtor2LettersChanged = 0
                    ' Restores the normal cursor that was replaced at the start.
                    Cursor.Current = Cursors.Default
                End If
            End If
        End If
    End Sub
End Class
