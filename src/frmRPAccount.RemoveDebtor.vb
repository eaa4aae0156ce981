Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the selected debtor from the current account. It confirms with the user and, when
    ''' the debtor is loaded in either slot with unsaved changes, offers to save first. It then
    ''' clears that slot, deletes the debtor's rows from four tables and queues the account for
    ''' sync. Nothing happens while no list item is selected.
    ''' </summary>
    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click


        ' The test is on the index, not the text. Index 0 is the first item and passes. When the
        ' test fails, the whole removal is skipped, down to the closing refresh of the payment
        ' lists.
        If lstDebtorList.SelectedIndex > -1 Then

            ' strMessage, strCaption, shoAnswer and myResult serve both the removal prompt and the
            ' save prompt, and each is reassigned before every MsgBox call that uses it.
            Dim strMessage As String
            Dim strCaption As String
            ' shoAnswer holds the sum of MsgBoxStyle flags given to MsgBox. For the save prompt it
            ' is reset to plain YesNo, which drops the Critical icon and the No default of the
            ' removal prompt.
            Dim shoAnswer As MsgBoxStyle
            Dim myResult As MsgBoxResult

            ' Each statement below starts with a plain assignment to strSQL, so no text from one
            ' table's statement carries into the next.
            Dim strSQL As String
            ' strIDNumber is used twice: to match the two debtor slots as it stands, and, with its
            ' quotes doubled, as the IDNumber in every debtor delete.
            Dim strIDNumber As String
            ' strDebtorName is only shown in the prompts and is never written to the database.
            Dim strDebtorName As String

            ' The list text is read as a name, a "#", then the ID. Each pass drops everything up
            ' to and including the first remaining "#", so the ID ends up as whatever follows the
            ' last one. For "NAME #4521" the ID becomes "4521"; for "A#B#7" it becomes "7".
            ' Do…Loop always runs once. With no "#" at all, InStr gives 0, Right returns the whole
            ' text unchanged, and the loop stops.
            strIDNumber = lstDebtorList.Text
            Do
                ' Len minus the position of the first "#" is the count of characters after it. For
                ' "NAME #4521" InStr gives 6 and Len gives 10, so Right keeps 4 characters. For
                ' "A#B#7" the first pass keeps "B#7" and the second keeps "7".
                strIDNumber = Strings.Right(strIDNumber, Len(strIDNumber) - InStr(strIDNumber, "#"))
            Loop Until InStr(strIDNumber, "#") = 0

            ' The name is cut from the untouched list text again, because strIDNumber now holds
            ' only the tail after the last "#".
            strDebtorName = lstDebtorList.Text
            ' The name is the list text less the ID and one separator character, then trimmed. For
            ' "NAME #4521" (10 characters, ID of 4) Left keeps 10 - 4 - 1 = 5 characters, "NAME ",
            ' which trims to "NAME". Any earlier "#" stays part of the name, so "A#B#7" gives the
            ' name "A#B".
            strDebtorName = Trim(Strings.Left(strDebtorName, Len(strDebtorName) - Len(strIDNumber) - 1))

            ' The prompt shows the parsed name, so the ID after the "#" does not appear in it.
            strMessage = "Do you want to remove " & strDebtorName & " from this account?"
            ' DefaultButton2 makes No the default button, so pressing Enter does not remove the
            ' debtor.
            shoAnswer = MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2
            strCaption = "Remove Debtor?"
            ' This answer is read only by the No test just below, and the save prompt later
            ' overwrites myResult.
            myResult = MsgBox(strMessage, shoAnswer, strCaption)
            ' A YesNo box returns only Yes or No, so any answer other than No goes on to the
            ' removal.
            If myResult = MsgBoxResult.No Then Exit Sub

            ' The debtor may be open in slot 1, slot 2 or neither. Each slot is compared with the
            ' parsed ID separately, and a slot holding a different debtor is left alone. The
            ' comparison is exact text, so any difference in spacing or case means no match.
            If txtIdNumber1.Text = strIDNumber Then
                ' The flags are compared with 1 exactly. A slot whose flags hold 0, or any value
                ' other than 1, is cleared with no save prompt and its edits are dropped.
                If m_shoDebtor1Changed = 1 Or m_shoDebtor1LettersChanged = 1 Then

                    ' Both flags are cleared before the question is asked. A No answer therefore
                    ' drops the pending changes, and the slot is cleared below either way.
                    m_shoDebtor1Changed = 0
                    ' After a No both flags stay 0. After a Yes only the letters flag is raised
                    ' again, and it stays at 1 unless SaveDebtor1Letters changes it.
                    m_shoDebtor1LettersChanged = 0

                    ' This prompt has no icon and no default-button flag, so Yes is the default
                    ' button here, the reverse of the removal prompt.
                    strMessage = "Do you want to save changes to " & strDebtorName & " first?"
                    shoAnswer = MsgBoxStyle.YesNo
                    strCaption = "Save Debtor?"
                    myResult = MsgBox(strMessage, shoAnswer, strCaption)
                    ' On Yes, CheckDebtor1, SaveDebtor1 and SaveDebtor1Letters run in that fixed
                    ' order. Nothing they return is read before the slot is cleared.
                    If myResult = MsgBoxResult.Yes Then
                        ' Saving happens before the slot is cleared below. Once the slot is
                        ' cleared, the unsaved values on screen are gone.
                        CheckDebtor1()
                        ' m_shoDebtor1Changed was set to 0 just above, so SaveDebtor1 runs whether
                        ' or not the debtor fields themselves had changed.
                        SaveDebtor1()
                        ' The letters flag was zeroed above and is set back to 1 here, between the
                        ' debtor save and the letters save. The letters save is thus always called
                        ' with the flag raised after a Yes, whether or not the letters had
                        ' actually changed.
                        m_shoDebtor1LettersChanged = 1
                        SaveDebtor1Letters()
                    End If

                End If
                ' The slot is cleared and disabled whether or not the changes were saved. The tab
                ' and option captions go back to their default text, and the tab caption keeps two
                ' spaces on each side.
                ClearDebtor1()
                ' Both clears run before the two Disable calls, so the slot's fields are emptied
                ' before its controls are locked.
                ClearDebtor1Letters()
                DisableDebtor1()
                DisableDebtor1Letters()
                TabDebtor1.Text = "  Debtor 1  "
                rdoDebtor1.Text = "Debtor 1"
            End If
            ' Slot 2 gets the same handling, checked independently of slot 1. If both slots held
            ' this ID, both would be offered for saving and both cleared.
            If txtIdNumber2.Text = strIDNumber Then
                ' The slot 2 test also runs when slot 1 matched, because the two If blocks are
                ' separate and not joined by ElseIf.
                If m_shoDebtor2Changed = 1 Or m_shoDebtor2LettersChanged = 1 Then

                    ' Slot 2 has its own pair of flags. The slot 1 flags cleared above have no
                    ' effect here.
                    m_shoDebtor2Changed = 0
                    m_shoDebtor2LettersChanged = 0

                    ' A second save prompt, with the same debtor name, appears only when slot 2
                    ' also holds this ID and one of its flags is 1.
                    strMessage = "Do you want to save changes to " & strDebtorName & " first?"
                    shoAnswer = MsgBoxStyle.YesNo
                    strCaption = "Save Debtor?"
                    myResult = MsgBox(strMessage, shoAnswer, strCaption)
                    If myResult = MsgBoxResult.Yes Then
                        ' As in slot 1, CheckDebtor2, SaveDebtor2 and SaveDebtor2Letters run in
                        ' that order on Yes, all before slot 2 is cleared.
                        CheckDebtor2()
                        SaveDebtor2()
                        ' As in slot 1, the letters flag is raised again between the two saves,
                        ' after being zeroed above.
                        m_shoDebtor2LettersChanged = 1
                        SaveDebtor2Letters()
                    End If

                End If
                ' These calls run even when no save prompt was shown, so a matching slot 2 always
                ' ends cleared, disabled and relabelled.
                ClearDebtor2()
                ClearDebtor2Letters()
                DisableDebtor2()
                DisableDebtor2Letters()
                TabDebtor2.Text = "  Debtor 2  "
                rdoDebtor2.Text = "Debtor 2"
            End If

            ' The entry's text is kept here, and the entry leaves the list only after all four
            ' deletes have run. Every early exit before that point therefore leaves it on the
            ' list. Items.Remove takes out the first item equal to this text.
            Dim strListText As String = lstDebtorList.Text

            ' Server databases, any code above 1, need a live connection before anything is
            ' deleted. The internet timer is disabled for the check and enabled again only when a
            ' connection is found. When none is found the sub ends here with the timer still off
            ' and no rows touched.
            If p_shoDataBase > 1 Then
                ' With the timer off, TimerInternet raises no ticks while CheckInternet runs. The
                ' value of p_shoHasInternet read right after the call decides what happens next.
                TimerInternet.Enabled = False
                CheckInternet()
                ' Only 0 stops the removal. Any other value of p_shoHasInternet counts as
                ' connected.
                If p_shoHasInternet = 0 Then
                    ' A matching slot was already cleared and disabled above. Leaving here
                    ' therefore keeps every row in the database and the entry on the list, while
                    ' that slot stays empty on screen.
                    Exit Sub
                Else
                    ' The timer is turned back on only after a successful check. Every exit
                    ' through the branch above leaves it disabled.
                    TimerInternet.Enabled = True
                End If
            End If

            ' Single quotes in the account number and ID are doubled so they stay inside the
            ' string literal; for example, AB'12 is sent as AB''12. For server databases the
            ' delete is further limited to rows carrying the online ID of the chosen database,
            ' p_strOnlineID(p_shoDataBase). That clause also supplies the closing semicolon.
            strSQL = "DELETE FROM debtorindex WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''")
            ' For Access, with account A1 and ID 4521, the finished text is DELETE FROM
            ' debtorindex WHERE AccountNumber = 'A1' AND IDNumber = '4521'; and the final
            ' semicolon is added in Case 1.
            strSQL = strSQL & "' AND IDNumber = '" & Replace(strIDNumber, "'", "''") & "'"
            If p_shoDataBase > 1 Then
                ' For a server database with online ID X, the same delete ends AND IDNumber =
                ' '4521' AND OnlineID = 'X'; and the server cases add nothing more.
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
            End If

            ' Codes 1 to 5 pick the connection and command pair. A value outside that range
            ' matches no case, so this statement is skipped without any error and the code moves
            ' on to the next table.
            Select Case p_shoDataBase '*** Based on Database, Execute appropriate SQL ***
                ' Case 1 runs the statement on m_Connection and m_command. When p_shoUseBK is 1 it
                ' then runs the same statement on m_Connection1 and m_command1.
                Case 1 '*** Execute SQL for Access ***
                    ' Access gets its semicolon here because the OnlineID clause, which ends with
                    ' one, is added only when p_shoDataBase is above 1.
                    strSQL = strSQL & ";"
                    ' Only a Closed or Broken connection is reopened. Any other state, including
                    ' one that is still busy, is used as it is. Every statement below is preceded
                    ' by the same check.
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        ' After GetConnection returns, the command is used without checking the
                        ' connection state again.
                        GetConnection()
                    End If
                    ' The shared m_command has its CommandText replaced on every use, so it only
                    ' ever runs the statement built last.
                    m_command.CommandText = strSQL
                    Try
                        ' The affected-row count is discarded. A delete that matches no rows
                        ' therefore counts as success, and the code goes on to the next table.
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Only three failures count as transient: a general network error, a
                        ' "could not update; currently locked" lock and an expired timeout.
                        ' Matching is on the upper-cased message text, so letter case does not
                        ' matter, but any other wording will not match. A transient failure gets
                        ' exactly one retry after sleeping p_shoTimer * 7 milliseconds on the
                        ' calling thread. For example, p_shoTimer = 500 waits 3,500 ms. The
                        ' Integer literal 7 makes the product an Integer, so it is not limited to
                        ' the Short range.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                ' The retry reuses m_command with the same text and does not check
                                ' the connection state again first.
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' A second failure is shown to the user and ends the sub. Each
                                ' table is a separate statement with no transaction, so rows
                                ' already deleted from earlier tables stay deleted and later
                                ' tables are left untouched.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            ' Any error outside the three transient ones is reported with no retry
                            ' and also ends the sub, with the same partial result.
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                    ' With p_shoUseBK = 1 the same Access statement is repeated on the second
                    ' connection, m_Connection1, under the same retry rule. It runs only after the
                    ' first copy succeeded, so an error here leaves the rows gone from the first
                    ' copy but still present in the second.
                    If p_shoUseBK = 1 Then
                        ' The second copy is reopened through GetConnection1, under the same
                        ' Closed-or-Broken rule as the first.
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        ' The text already carries the semicolon added in Case 1, so both copies
                        ' receive the same statement.
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex2.Message & "   " & ex2.StackTrace & _
                                    "     strSQL = " & strSQL & _
                                    "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                    , MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & "   " & ex.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If

                ' Server databases have no second copy. Only the Access branch writes to two
                ' connections.
                Case 2 '*** Execute SQL for MySql ***
                    ' Case 2 uses the m_ConnectionDB2 and m_commandDB2 pair and reopens through
                    ' GetConnectionDB2. Cases 3 to 5 repeat the same steps, each on its own pair.
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The sleep runs inside the click handler on the form's thread, so the
                            ' form neither repaints nor responds during the wait.
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                ' Each server case receives exactly the text built above, ending with the OnlineID
                ' clause. No case changes the SQL for its own database.
                Case 3 '*** Execute SQL for SqlServer ***
                    ' Case 3 follows the same steps on m_ConnectionDB3 and m_commandDB3: reopen
                    ' only when Closed or Broken, run, then retry once for a transient failure.
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 4 '*** Execute SQL for Oracle ***
                    ' Case 4 follows the same steps on m_ConnectionDB4 and m_commandDB4, reopening
                    ' through GetConnectionDB4.
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 5 '*** Execute SQL for PostgreSQL ***
                    ' Case 5 follows the same steps on m_ConnectionDB5 and m_commandDB5, reopening
                    ' through GetConnectionDB5.
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select

            ' The flag is checked again between tables. For server databases a zero
            ' p_shoHasInternet stops the remaining deletes, while Access ignores it. The same
            ' check follows the second and third deletes.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Exit Sub
            End If

            ' This is the second table: the debtor's MainMenu rows, matched on the same account,
            ' ID and, for server databases, online ID as the index rows.
            strSQL = "DELETE FROM MainMenu WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''")
            ' The key repeats the index delete exactly, so MainMenu rows are matched on the same
            ' AccountNumber and IDNumber text that was just used for debtorindex.
            strSQL = strSQL & "' AND IDNumber = '" & Replace(strIDNumber, "'", "''") & "'"
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
            End If

            ' The MainMenu delete goes through the same five-way dispatch, using the same
            ' connection pairs as the index delete.
            Select Case p_shoDataBase '*** Based on Database, Execute appropriate SQL ***
                Case 1 '*** Execute SQL for Access ***
                    ' The semicolon is added again here because strSQL was rebuilt without one for
                    ' Access.
                    strSQL = strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQL
                    Try
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                    ' When p_shoUseBK is 1, MainMenu rows are removed from the second Access copy
                    ' only after the first copy's delete has succeeded.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex2.Message & "   " & ex2.StackTrace & _
                                    "     strSQL = " & strSQL & _
                                    "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                    , MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & "   " & ex.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If

                Case 2 '*** Execute SQL for MySql ***
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 3 '*** Execute SQL for SqlServer ***
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 4 '*** Execute SQL for Oracle ***
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 5 '*** Execute SQL for PostgreSQL ***
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select

            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Exit Sub
            End If

            ' This is the third table: the debtor's DebtorLetters rows, with the same key and
            ' quoting.
            strSQL = "DELETE FROM DebtorLetters WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''")
            ' DebtorLetters uses the same three-part key as the two tables before it, and its
            ' delete is reached only after debtorindex and MainMenu have both succeeded.
            strSQL = strSQL & "' AND IDNumber = '" & Replace(strIDNumber, "'", "''") & "'"
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
            End If

            ' The DebtorLetters delete goes through the same dispatch and retry rule, so a lasting
            ' failure here leaves debtorindex and MainMenu already without this debtor.
            Select Case p_shoDataBase '*** Based on Database, Execute appropriate SQL ***
                Case 1 '*** Execute SQL for Access ***
                    ' Access again gets its own semicolon, because the rebuilt text ends at the
                    ' IDNumber quote.
                    strSQL = strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQL
                    Try
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                    ' On the second Access copy, DebtorLetters rows are deleted only after the
                    ' first copy succeeded.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex2.Message & "   " & ex2.StackTrace & _
                                    "     strSQL = " & strSQL & _
                                    "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                    , MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & "   " & ex.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If

                Case 2 '*** Execute SQL for MySql ***
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 3 '*** Execute SQL for SqlServer ***
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 4 '*** Execute SQL for Oracle ***
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 5 '*** Execute SQL for PostgreSQL ***
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select

            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Exit Sub
            End If

            ' This is the fourth table: the debtor's LetterTable rows. The deletes always run in
            ' the fixed order index, MainMenu, DebtorLetters, LetterTable. Each runs only if every
            ' earlier one succeeded.
            strSQL = "DELETE FROM LetterTable WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''")
            ' LetterTable is the last table keyed by IDNumber. The sync queue work that follows is
            ' keyed by account alone.
            strSQL = strSQL & "' AND IDNumber = '" & Replace(strIDNumber, "'", "''") & "'"
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
            End If

            Select Case p_shoDataBase '*** Based on Database, Execute appropriate SQL ***
                Case 1 '*** Execute SQL for Access ***
                    ' As for the other tables, this semicolon is the only thing that ends the
                    ' Access statement.
                    strSQL = strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQL
                    Try
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                    ' On the second Access copy, LetterTable rows go last, after the first copy's
                    ' delete has succeeded.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex2.Message & "   " & ex2.StackTrace & _
                                    "     strSQL = " & strSQL & _
                                    "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                    , MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & "   " & ex.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If

                Case 2 '*** Execute SQL for MySql ***
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 3 '*** Execute SQL for SqlServer ***
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 4 '*** Execute SQL for Oracle ***
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                Case 5 '*** Execute SQL for PostgreSQL ***
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex2.Message & "   " & ex2.StackTrace & _
                                "     strSQL = " & strSQL & _
                                "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                , MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & "   " & ex.StackTrace & _
                            "     strSQL = " & strSQL & _
                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                            , MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select

            ' The entry leaves the list before the sync queue work. A failure or lost connection
            ' in that step therefore finds the list already updated while the queue is not.
            lstDebtorList.Items.Remove(strListText)

            ' The sync queue is updated when the online option is on or the database is a server
            ' one. For Access with p_shoHasOnline = 1 there is no connection check, and the online
            ' ID used is p_strOnlineID(1).
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' The connection is checked a second time before the queue work, with the same
                ' timer handling as before the deletes. Losing it here ends the sub after all four
                ' deletes have already run, so the account is never queued.
                If p_shoDataBase > 1 Then
                    ' The timer handling matches the first check: the timer is off during
                    ' CheckInternet and turned back on only when the flag is nonzero.
                    TimerInternet.Enabled = False
                    CheckInternet()
                    If p_shoHasInternet = 0 Then
                        ' Leaving here skips both the queue and PopulateDebtorPayCombos, although
                        ' the list entry and all four tables' rows are already gone.
                        Exit Sub
                    Else
                        TimerInternet.Enabled = True
                    End If
                End If

                ' Steps 1 and 2 delete the account's queue rows in RPSyncMA and RPSyncMultA that
                ' match Tagged = ''. Steps 3 and 4 then insert one new row into each table. The
                ' deletes come first so they cannot remove the rows just inserted. Rows not
                ' matching that Tagged filter are left in place. The queue works per account and
                ' carries no debtor ID.
                For shoI As Short = 1 To 4

                    ' Each pass builds one statement. Passes 1 and 2 are deletes and passes 3 and
                    ' 4 are inserts, so the order of the cases is also the order of execution.
                    Select Case shoI
                        Case 1
                            ' The queue statements already end with a semicolon, so the Access
                            ' branch below adds none.
                            strSQL = "DELETE FROM RPSyncMA"
                            ' For account A1 and online ID X this gives DELETE FROM RPSyncMA WHERE
                            ' AccountNumber = 'A1' AND OnlineID = 'X' AND Tagged = '';
                            strSQL = strSQL & " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''") & "'"
                            ' This OnlineID clause is added for every database, unlike in the
                            ' debtor deletes, where only server databases get it.
                            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                            strSQL = strSQL & " AND Tagged = '';"
                        Case 2
                            ' RPSyncMultA is cleared under the same three conditions as RPSyncMA.
                            strSQL = "DELETE FROM RPSyncMultA"
                            strSQL = strSQL & " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''") & "'"
                            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                            strSQL = strSQL & " AND Tagged = '';"
                        Case 3
                            ' Only AccountNumber and OnlineID are given. Every other column,
                            ' Tagged included, takes whatever value the table supplies.
                            strSQL = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                            strSQL = strSQL & ") VALUES ("
                            ' For account A1 and online ID X the statement reads INSERT INTO
                            ' RPSyncMA (AccountNumber, OnlineID) VALUES ('A1', 'X');
                            strSQL = strSQL & "'" & Replace(m_strAccountNumber, "'", "''") & "',"
                            strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
                            strSQL = strSQL & ");"
                        Case 4
                            ' RPSyncMultA receives the same two values, so when all four steps
                            ' succeed each queue table gains exactly one new row for this account.
                            strSQL = "INSERT INTO RPSyncMultA (AccountNumber, OnlineID"
                            strSQL = strSQL & ") VALUES ("
                            strSQL = strSQL & "'" & Replace(m_strAccountNumber, "'", "''") & "',"
                            strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
                            strSQL = strSQL & ");"
                    End Select

                    ' Each queue statement uses the same per-database execution and retry rule as
                    ' the deletes. An error on any step ends both the loop and the sub. A failure
                    ' on step 3 or 4 can therefore leave the account's matching queue rows deleted
                    ' with nothing inserted.
                    Select Case p_shoDataBase '*** Based on Database, Execute appropriate SQL ***
                        ' The Access branch sends the queue text unchanged to m_command. The other
                        ' cases use their own connection pairs, as in the deletes.
                        Case 1 '*** Execute SQL for Access ***
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_command.CommandText = strSQL
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex2.Message & "   " & ex2.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                        , MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & "   " & ex.StackTrace & _
                                    "     strSQL = " & strSQL & _
                                    "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                    , MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                            ' The second Access copy receives every queue statement too, each
                            ' right after the first copy succeeds.
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                    GetConnection1()
                                End If
                                m_command1.CommandText = strSQL
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex As Exception
                                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            m_command1.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex2.Message & "   " & ex2.StackTrace & _
                                            "     strSQL = " & strSQL & _
                                            "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                            , MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex.Message & "   " & ex.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                        , MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            End If

                        ' The server branches reuse the pairs from the deletes. A transient
                        ' failure here again gets one retry after a wait of p_shoTimer * 7
                        ' milliseconds.
                        Case 2 '*** Execute SQL for MySql ***
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_commandDB2.CommandText = strSQL
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex2.Message & "   " & ex2.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                        , MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & "   " & ex.StackTrace & _
                                    "     strSQL = " & strSQL & _
                                    "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                    , MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 3 '*** Execute SQL for SqlServer ***
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_commandDB3.CommandText = strSQL
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex2.Message & "   " & ex2.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                        , MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & "   " & ex.StackTrace & _
                                    "     strSQL = " & strSQL & _
                                    "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                    , MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 4 '*** Execute SQL for Oracle ***
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_commandDB4.CommandText = strSQL
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex2.Message & "   " & ex2.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                        , MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & "   " & ex.StackTrace & _
                                    "     strSQL = " & strSQL & _
                                    "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                    , MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 5 '*** Execute SQL for PostgreSQL ***
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_commandDB5.CommandText = strSQL
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex2.Message & "   " & ex2.StackTrace & _
                                        "     strSQL = " & strSQL & _
                                        "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                        , MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & "   " & ex.StackTrace & _
                                    "     strSQL = " & strSQL & _
                                    "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro." _
                                    , MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                    End Select
                Next shoI
            End If
            ' The payment lists are refreshed only when no step exited early. Every error path and
            ' every lost connection leaves the sub before this point. Access without the online
            ' option skips the queue step and still reaches here.
            PopulateDebtorPayCombos()


        End If

    End Sub
End Class
