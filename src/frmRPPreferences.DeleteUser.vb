Imports System.Drawing.Font
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Security.AccessControl '6/23/2022
Imports System.IO.Path '6/23/2022
Imports System.IO '6/24/2022
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports IWshRuntimeLibrary
Imports File = System.IO.File


Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form


#Region "Form Controls - All Code Unique to the Form"

    ''' <summary>
    ''' This deletes the user selected in lstUsers and removes that user's UserDebtPools rows. It
    ''' then moves the user's names in DebtorLetters, Judgment, Payment1, MainMenu, Creditors,
    ''' DebtorExams, Debtors, Garnishments, Courts_Sheriffs, OtherAddresses and Garnishees to the
    ''' user in lblAssignDeleted. When online databases are in use, the keys of every changed row
    ''' are queued in the RPSync tables. Each UPDATE uses the replacement name prepared once before
    ''' the reassignments, so all tables get the same target.
    ''' </summary>
    Private Sub cmdDeleteUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteUser.Click
        ' The Default cursor is set back only at the last line of the handler, which none of the
        ' Exit Sub paths reach.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' It is declared without a value, so it starts at 0 on every click.
        Dim shoFoundBad As Short
        Dim strFoundBad As String
        Dim strMsg As String
        Dim strTitle As String
        Dim Style As MsgBoxStyle
        Dim Response As MsgBoxResult
        Dim strUserName As String
        ' This is the value written into every reassigned column, except the WhoOpened columns
        ' that are emptied when p_shoMaster = 1.
        Dim strWhoAssignedDelete As String
        Dim strWrite As String
        ' It holds one escaped AccountNumber at a time in the queue loops. IDNumber and IdNumber
        ' keys are put in strFoundBad instead.
        Dim strNewName As String
        Dim strLastChar As String
        ' It is used as a zero-based index into m_recSelectP1.Rows.
        Dim shoLoop As Short
        Dim shoJ As Short
        Dim strParseThis As String
        ' It is a local Short, so it starts at 0 on each click and reaches 27 after the last
        ' counted step.
        Dim shoProgress As Short
        ' With nothing selected, the whole deletion is skipped and only the re-enabling at the end
        ' runs.
        If lstUsers.SelectedIndex > -1 Then 'Any user selected
            ' strFoundBad keeps only the text after the last '#' in the list row. For "jdoe
            ' #12#7" the first pass gives "12#7" and the second gives "7". The Do runs at least
            ' once. With no '#', InStr returns 0, so Right keeps the whole text. This value is
            ' both compared with txtUserIdNumber and used as the UserName key for Users and
            ' UserDebtPools.
            strFoundBad = lstUsers.Text
            Do
                ' Right keeps Len minus the position of the first '#', which is everything after
                ' that '#'. For "jdoe #12" the length is 8 and '#' is at 6, so 2 characters, "12",
                ' remain.
                strFoundBad = Microsoft.VisualBasic.Right(strFoundBad, Len(strFoundBad) - InStr(strFoundBad, "#"))
            Loop While InStr(strFoundBad, "#")
            ' The name used for every reassignment below is the first 15 characters of the list
            ' row, trimmed. It is a different value from strFoundBad, and any longer name is cut
            ' at 15 characters.
            strUserName = Trim(Microsoft.VisualBasic.Left(lstUsers.Text, 15))
            ' The prompt shows the trimmed 15-character name, not the key, so two rows that share
            ' their first 15 characters look the same here.
            strMsg = "Do you want to delete:  " & strUserName & " ?"
            ' vbDefaultButton2 makes No the default, so pressing Enter does not delete.
            Style = vbYesNo + vbCritical + vbDefaultButton2
            strTitle = "Delete User?"
            ' With vbYesNo the only answers are Yes and No, so anything that is not No goes on to
            ' the deletion.
            Response = MsgBox(strMsg, Style, strTitle)
            If Response = vbNo Then Exit Sub
            ' Neither the user who receives unassigned accounts nor the user who receives a
            ' deleted user's accounts may be deleted. Deleting either would leave the
            ' reassignments below without a valid target.
            If strUserName = lblAssignDefault.Text Or strUserName = lblAssignDeleted.Text Then
                MsgBox("You can not Delete this user until you change who is assigned unassigned accounts or who gets accounts from deleted users!", vbCritical)
                ' Both early returns come before any control is disabled and before any row is
                ' changed.
                Exit Sub
            End If
            ' DoEvents is called after every step. Clicks queued during the deletion would
            ' otherwise start another action on the same connections and shared fields, so these
            ' buttons are switched off first.
            cmdDeleteUser.Enabled = False
            cmdLogOut.Enabled = False
            cmdEnter.Enabled = False
            cmdCloseIndy.Enabled = False
            cmdCreate.Enabled = False
            cmdSave.Enabled = False
            cmdSave1.Enabled = False
            cmdCreditorsWith.Enabled = False
            cmdCreditorsWithOut.Enabled = False
            cmdCancel.Enabled = False
            ' Panel46 is hidden again in the closing block after End If, which is reached after a
            ' finished deletion and also when nothing was selected.
            Panel46.Visible = True '5/9/2023 
            ' The handler advances ProgressBar1 by one exactly 27 times, so Maximum must equal
            ' that count. If a step is added without raising this value, setting Value past
            ' Maximum throws ArgumentOutOfRangeException partway through the deletion.
            ProgressBar1.Maximum = 27
            ' Minimum and Value are reset on every run, so a second deletion in the same session
            ' starts the bar from 0.
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
            ' ProgressBar2 is used only by the queue loops, which run under this same condition.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then ProgressBar2.Visible = True
            ' This DoEvents lets the disabled buttons, the panel and the empty bar repaint before
            ' the first step.
            System.Windows.Forms.Application.DoEvents()

            'This is the only place anyone can dirty around with the admin field.
            'Therefor if a user has access here the user MUST be an admin
            If txtUserIdNumber.Text = strFoundBad Then
                ' When the user being deleted is the one loaded in the edit fields, those fields
                ' are locked and cleared so the deleted record cannot be saved back. shoFoundBad
                ' records this case for the end of the handler.
                txtUserName.Enabled = False
                txtUserPassword.Enabled = False
                chkAdmin.Enabled = False
                chkSeeMain.Enabled = False
                chkAddAcc.Enabled = False
                chkViewCreditor.Enabled = False
                chkAssignAcc.Enabled = False
                chkSeeRates.Enabled = False
                chkPrintScheduled.Enabled = False
                chkRestrictedDoc.Enabled = False
                chkProcessServing.Enabled = False
                chkPICases.Enabled = False
                chkLoanModification.Enabled = False
                chkDeleteRecord.Enabled = False
                chkSeeFind.Enabled = False
                ClearUserFields()
                ' cmdSaveUser is not re-enabled anywhere in this handler, so it stays off after
                ' the deletion.
                cmdSaveUser.Enabled = False
                shoFoundBad = 1
            End If
            ' This is step 1 of 27. It is counted after the edit fields are handled and before any
            ' database change.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' Quotes are doubled only after the comparison with txtUserIdNumber, so that
            ' comparison uses the raw text. For example, O'Neil becomes O''Neil inside the SQL
            ' literal.
            strFoundBad = Replace(strFoundBad, "'", "''")
            'Any user accounts should be updated to the admin user that says delete users....p_strOnlineID for this answer
            'and also in the user list there will be 4 possibles for this.....Possible users to post deleted accounts to
            strWrite = "DELETE FROM Users WHERE UserName = '" & strFoundBad & "'"
            ' The Users delete is always limited by OnlineID, including when p_shoDataBase = 1. In
            ' that case p_strOnlineID(1) is used. UserDebtPools and the reassignments below add
            ' the OnlineID filter only when p_shoDataBase > 1.
            strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
            ' With p_shoDataBase = 1 the delete goes straight to m_Connection2. It is tried up to
            ' three times, reopening a Closed or Broken connection before each try. Between tries
            ' the UI thread sleeps p_shoTimer * 3 milliseconds, so for p_shoTimer = 500 that is
            ' 1.5 s, during which the form does not repaint.
            If p_shoDataBase = 1 Then
                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                Try
                    ' CommandText is set again on every try, so each of the up to three tries runs
                    ' the same Users delete on m_Connection2.
                    m_command2.CommandText = strWrite
                    m_command2.ExecuteNonQuery()
                Catch ex As Exception
                    Threading.Thread.Sleep(p_shoTimer * 3)
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    Try
                        m_command2.CommandText = strWrite
                        ' A try that fails is followed by one sleep and a reconnect check before
                        ' the next try. Three failures therefore wait p_shoTimer * 6 ms in total,
                        ' which is 3 s for p_shoTimer = 500.
                        m_command2.ExecuteNonQuery()
                    Catch ex2 As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                        Try
                            m_command2.CommandText = strWrite
                            m_command2.ExecuteNonQuery()
                        Catch ex3 As Exception
                            ' After the third failure the handler exits. None of the later
                            ' reassignment steps run, and the buttons disabled above are not
                            ' re-enabled by this handler.
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) _
                            & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strWrite & "        " _
                            & "Please contact support at support@helpdesk.example. Send error message and what you were doing " _
                            & "at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            m_shoWhereToGo = 0
                            Exit Sub
                        End Try
                    End Try
                End Try
                ' The same delete is repeated on m_ConnectionDB1 only when both p_shoHasOnline and
                ' p_shoHasInternet are 1. It uses the same three-try pattern and the same early
                ' exit on the third failure.
                If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                    Try
                        ' This copy of the delete is tried only after the m_Connection2 delete has
                        ' run without an exception, since any third failure there has already left
                        ' the handler.
                        m_commandDB1.CommandText = strWrite
                        m_commandDB1.ExecuteNonQuery()
                    Catch ex As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                        Try
                            m_commandDB1.CommandText = strWrite
                            m_commandDB1.ExecuteNonQuery()
                        Catch ex2 As Exception
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                            Try
                                m_commandDB1.CommandText = strWrite
                                m_commandDB1.ExecuteNonQuery()
                            Catch ex3 As Exception
                                ' By this point the delete has already run on m_Connection2, so a
                                ' third failure here ends the handler with only that copy of the
                                ' Users row removed and no reassignment done.
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) _
                                & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strWrite & "        " _
                                & "Please contact support at support@helpdesk.example. Send error message and what you were doing " _
                                & "at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                m_shoWhereToGo = 0
                                Exit Sub
                            End Try
                        End Try
                    End Try
                End If
            Else
                ' For the other databases the delete goes through DatabaseWrite, which takes its
                ' SQL from m_strWrite. It is also run directly on m_Connection2 when the selected
                ' online ID equals p_strCompanyID.
                m_strWrite = strWrite
                ' m_shoReturn is not examined after this call, so the handler goes on to the next
                ' steps whatever DatabaseWrite reports.
                DatabaseWrite()
                If p_strOnlineID(p_shoDataBase) = p_strCompanyID Then
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    Try
                        m_command2.CommandText = strWrite
                        m_command2.ExecuteNonQuery()
                    Catch ex As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                        Try
                            m_command2.CommandText = strWrite
                            m_command2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                            Try
                                m_command2.CommandText = strWrite
                                m_command2.ExecuteNonQuery()
                            Catch ex3 As Exception
                                ' DatabaseWrite has already been given this same delete, so a
                                ' third failure here ends the handler after that write and before
                                ' UserDebtPools is touched.
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) _
                                & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & strWrite & "        " _
                                & "Please contact support at support@helpdesk.example. Send error message and what you were doing " _
                                & "at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                m_shoWhereToGo = 0
                                Exit Sub
                            End Try
                        End Try
                    End Try
                End If
            End If
            ' Step 2 is reached on every path that gets past the Users delete.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' UserDebtPools rows for the deleted user are removed rather than reassigned.
            strWrite = "DELETE FROM UserDebtPools WHERE UserName = '" & strFoundBad & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            ' m_shoReturn is reset first so that the test below reflects only this delete.
            ' RPSyncWipe gets one row for the current online ID only when DatabaseWrite leaves
            ' m_shoReturn above 0.
            m_shoReturn = 0
            DatabaseWrite()
            ' All synchronisation queueing in this handler is gated on the same condition:
            ' p_shoHasOnline = 1 or p_shoDataBase > 1. With a single local database and no online
            ' use, nothing is queued and no keys are read.
            If (p_shoHasOnline = 1 Or p_shoDataBase > 1) Then
                If m_shoReturn > 0 Then
                    ' The wipe row carries only the online ID. No user key or table name is
                    ' recorded with it.
                    strWrite = "INSERT INTO RPSyncWipe (OnlineID"
                    strWrite = strWrite & ") VALUES ("
                    strWrite = strWrite & "'" & p_strOnlineID(p_shoDataBase) & "'"
                    strWrite = strWrite & ");"
                    m_strWrite = strWrite
                    ' This is the only queue insert that depends on m_shoReturn. The per-table
                    ' queues below depend on the row counts of their SELECTs.
                    DatabaseWrite()
                End If
            End If

            ' Records are handed to the user named in lblAssignDeleted. If that is the user being
            ' deleted (compared trimmed and case-insensitive), the target becomes an empty string,
            ' so the records are left unassigned rather than kept on a deleted name. Both labels
            ' are also cleared so the deleted name is not offered again.
            strWhoAssignedDelete = Trim(lblAssignDeleted.Text)
            ' For example, a label of " Mary " and a deleted name of "MARY" are equal after Trim
            ' and UCase, so the records go to "".
            If UCase(strWhoAssignedDelete) = UCase(strUserName) Then
                strWhoAssignedDelete = ""
                lblAssignDeleted.Text = ""
            End If
            If UCase(strUserName) = UCase(Trim(lblAssignDefault.Text)) Then
                lblAssignDefault.Text = ""
            End If
            ' The name is escaped only after the label comparisons above, so those comparisons use
            ' the unescaped text.
            strUserName = Replace(strUserName, "'", "''")

            'Now we need to '''''''' this string so it will go to sql properly
            If InStr(strWhoAssignedDelete, "'") > 0 Then
                strParseThis = ""
                ' For "D'Arcy" the loop copies "D", writes the quote twice, then copies "Arcy",
                ' giving "D''Arcy". An empty name skips this block, because InStr returns 0.
                For shoJ = 1 To Len(strWhoAssignedDelete)
                    strLastChar = Mid(strWhoAssignedDelete, shoJ, 1)
                    If strLastChar = "'" Then
                        strParseThis = strParseThis & "'"
                    End If
                    strParseThis = strParseThis & strLastChar
                Next
                strWhoAssignedDelete = strParseThis
            End If
            ' The affected keys are read before the UPDATE, because afterwards WhoAssigned no
            ' longer equals the deleted user and the rows could not be found again. The keys read
            ' here are queued for synchronisation only after the UPDATE has run. Every SELECT,
            ' UPDATE, queue group below follows the same order, and it must be kept.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' This is the first SELECT, UPDATE and queue group. It covers
                ' DebtorLetters.WhoAssigned.
                strWrite = "SELECT AccountNumber FROM DebtorLetters"
                strWrite = strWrite & " WHERE WhoAssigned = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                ' For p_shoDataBase > 1 the adapter runs whatever OnlineSQL leaves in m_strSQL,
                ' not the text built above. For p_shoDataBase = 1 the built text runs unchanged.
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                ' Each database number has its own connection. The connection is reopened when
                ' Closed or Broken before the adapter is built on it.
                Select Case p_shoDataBase
                    Case 1
                        ' Database 1 reads through m_Connection, while the Users delete above went
                        ' through m_Connection2 and m_ConnectionDB1.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select
                ' Fill adds rows to the existing table, so it is cleared first. Without the Clear,
                ' keys from the previous table would be queued again under this table's sync
                ' queue.
                m_recSelectP1.Clear()
                ' After Fill, m_recSelectP1 holds one AccountNumber for each matching
                ' DebtorLetters row. The UPDATE below leaves this table unchanged, so the keys
                ' survive until the queue loop.
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' Every WhoAssigned that holds the deleted name takes the replacement name, which may
            ' be "" as set above.
            strWrite = "UPDATE DebtorLetters SET WhoAssigned = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE WhoAssigned = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            ' The keys read earlier are queued after this call whether or not the UPDATE changed
            ' any row, because m_shoReturn is not checked here.
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ' Maximum is set to the row count so that Value = shoLoop + 1 lands exactly on
                    ' Maximum at the last row. With zero rows this block is skipped and
                    ' ProgressBar2 keeps its previous state.
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    ' shoLoop is a Short, so a result with more than 32,767 rows overflows the
                    ' loop counter. The same limit applies to every queue loop below.
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ' Value is set before the insert, so for 4 rows the bar shows 1, 2, 3, 4
                        ' and finishes on Maximum.
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        ' Keys are trimmed and their quotes doubled before they are put into the
                        ' INSERT. An empty or DBNull key becomes an empty string rather than being
                        ' skipped.
                        strNewName = Replace(Trim(m_recSelectP1.Rows(shoLoop)("AccountNumber").ToString), "'", "''")
                        ' DebtorLetters and MainMenu keys go to RPSyncMA. Judgment, Payment1 and
                        ' DebtorExams keys go to RPSyncA. Each queue row carries the current
                        ' online ID.
                        strWrite = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        ' The key goes in as a quoted text literal, even when it looks numeric.
                        strWrite = strWrite & "'" & strNewName & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        ' There is one DatabaseWrite for each key, so n matching rows cost n
                        ' inserts and n DoEvents calls.
                        DatabaseWrite()
                    Next
                End If
            End If
            ' One SELECT covers all thirteen Judgment columns, because the thirteen UPDATEs that
            ' follow share a single queue pass. An account that matches in several columns appears
            ' once per matching row.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                strWrite = "SELECT AccountNumber FROM Judgment"
                ' The OR list is in brackets so that the OnlineID condition appended below limits
                ' every alternative. Without the brackets, AND would bind only to the
                ' ReviewAssigned10 term.
                strWrite = strWrite & " WHERE (WhoAssigned = '" & strUserName & "'"
                strWrite = strWrite & " OR WhoMarked = '" & strUserName & "'"
                strWrite = strWrite & " OR WhoOpened = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned1 = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned2 = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned3 = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned4 = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned5 = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned6 = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned7 = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned8 = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned9 = '" & strUserName & "'"
                strWrite = strWrite & " OR ReviewAssigned10 = '" & strUserName & "')"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select
                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Steps 4 to 16 are the thirteen Judgment column updates, one step each, starting with
            ' WhoAssigned here.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' Each Judgment column gets its own UPDATE, so a row changes only in the columns that
            ' held the deleted name. A row with WhoAssigned set to the deleted user and
            ' ReviewAssigned2 set to someone else keeps that ReviewAssigned2 value.
            strWrite = "UPDATE Judgment SET WhoAssigned = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE WhoAssigned = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' Judgment.WhoMarked always goes to the replacement name. Among the Judgment columns,
            ' only WhoOpened depends on p_shoMaster.
            strWrite = "UPDATE Judgment SET WhoMarked = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE WhoMarked = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()

            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' With p_shoMaster = 1 the WhoOpened columns are emptied instead of being handed to
            ' the replacement user. The same rule applies to Courts_Sheriffs, Creditors, Debtors,
            ' OtherAddresses and Garnishees.
            If p_shoMaster = 1 Then
                ' With p_shoMaster = 1 the empty literal is written even when strWhoAssignedDelete
                ' holds a name.
                strWrite = "UPDATE Judgment SET WhoOpened = ''"
            Else
                strWrite = "UPDATE Judgment SET WhoOpened = '" & strWhoAssignedDelete & "'"
            End If
            strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' ReviewAssigned1 to ReviewAssigned10 all follow this pattern. Adding a review column
            ' takes its own UPDATE, its own term in the Judgment SELECT above and a higher
            ' ProgressBar1.Maximum.
            strWrite = "UPDATE Judgment SET ReviewAssigned1 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned1 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Judgment SET ReviewAssigned2 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned2 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()

            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Judgment SET ReviewAssigned3 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned3 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()

            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Judgment SET ReviewAssigned4 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned4 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()

            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Judgment SET ReviewAssigned5 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned5 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()

            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Judgment SET ReviewAssigned6 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned6 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()

            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Judgment SET ReviewAssigned7 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned7 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()

            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Judgment SET ReviewAssigned8 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned8 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()

            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Judgment SET ReviewAssigned9 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned9 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()

            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' This is the last Judgment update and step 16. The queue loop after it uses the keys
            ' read before step 4.
            strWrite = "UPDATE Judgment SET ReviewAssigned10 = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE ReviewAssigned10 = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            ' The keys queued here come from the single Judgment SELECT made before all thirteen
            ' Judgment updates.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strNewName = Replace(Trim(m_recSelectP1.Rows(shoLoop)("AccountNumber").ToString), "'", "''")
                        strWrite = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strNewName & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' Payment1 is read and changed on WhoAssigned only.
                strWrite = "SELECT AccountNumber FROM Payment1"
                strWrite = strWrite & " WHERE WhoAssigned = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 17 comes before the Payment1 update.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Payment1 SET WhoAssigned = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE WhoAssigned = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strNewName = Replace(Trim(m_recSelectP1.Rows(shoLoop)("AccountNumber").ToString), "'", "''")
                        strWrite = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strNewName & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' MainMenu keys go to RPSyncMA, the same queue as DebtorLetters, so an account
                ' that is in both tables is queued twice.
                strWrite = "SELECT AccountNumber FROM MainMenu"
                strWrite = strWrite & " WHERE WhoAssigned = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 18 comes before the MainMenu update.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE MainMenu SET WhoAssigned = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE WhoAssigned = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strNewName = Replace(Trim(m_recSelectP1.Rows(shoLoop)("AccountNumber").ToString), "'", "''")
                        strWrite = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strNewName & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' Creditors are read twice, once here for WhoMarked and later for WhoOpened. A
                ' creditor with both columns set to the deleted user is queued in RPSyncC twice.
                ' Debtors behave the same way in RPSyncD.
                strWrite = "SELECT IDNumber FROM Creditors"
                ' Creditors rows are keyed by IDNumber, not AccountNumber, and their keys go to
                ' RPSyncC.
                strWrite = strWrite & " WHERE WhoMarked = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 19 comes before the Creditors WhoMarked update.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Creditors SET WhoMarked = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE WhoMarked = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        ' strFoundBad is reused here as scratch space for creditor IDs. Its user
                        ' key is no longer needed after the Users and UserDebtPools deletes, and
                        ' it must not be read as the user key after this point.
                        strFoundBad = Replace(Trim(m_recSelectP1.Rows(shoLoop)("IDNumber").ToString), "'", "''")
                        strWrite = "INSERT INTO RPSyncC (IDNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strFoundBad & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                strWrite = "SELECT AccountNumber FROM DebtorExams"
                ' DebtorExams rows are matched on WhoMarked, and their AccountNumber keys go to
                ' RPSyncA together with Judgment and Payment1 keys.
                strWrite = strWrite & " WHERE WhoMarked = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 20 comes before the DebtorExams update.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE DebtorExams SET WhoMarked = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE WhoMarked = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strNewName = Replace(Trim(m_recSelectP1.Rows(shoLoop)("AccountNumber").ToString), "'", "''")
                        strWrite = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strNewName & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                strWrite = "SELECT IDNumber FROM Debtors"
                ' This is the first of two Debtors reads. It is on WhoMarked, and its IDNumber
                ' keys go to RPSyncD.
                strWrite = strWrite & " WHERE WhoMarked = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 21 comes before the Debtors WhoMarked update.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            strWrite = "UPDATE Debtors SET WhoMarked = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE WhoMarked = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strFoundBad = Replace(Trim(m_recSelectP1.Rows(shoLoop)("IDNumber").ToString), "'", "''")
                        strWrite = "INSERT INTO RPSyncD (IDNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strFoundBad & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' Garnishments is read and written on WhoMarked, and its key column is spelled
                ' IdNumber here, in the loop and in RPSyncGarnishments.
                strWrite = "SELECT IdNumber FROM Garnishments"
                strWrite = strWrite & " WHERE WhoMarked = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 22 comes before the Garnishments update.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' Garnishments has only a WhoMarked reassignment, with no p_shoMaster branch.
            strWrite = "UPDATE Garnishments SET WhoMarked = '" & strWhoAssignedDelete & "'"
            strWrite = strWrite & " WHERE WhoMarked = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strFoundBad = Replace(Trim(m_recSelectP1.Rows(shoLoop)("IdNumber").ToString), "'", "''")
                        ' Each Garnishments key goes to RPSyncGarnishments, a queue used by no
                        ' other table in this handler.
                        strWrite = "INSERT INTO RPSyncGarnishments (IdNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strFoundBad & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' Courts_Sheriffs is matched on WhoOpened only, so with p_shoMaster = 1 its rows
                ' are emptied rather than reassigned.
                strWrite = "SELECT IdNumber FROM Courts_Sheriffs"
                strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 23 comes before the Courts_Sheriffs update.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            If p_shoMaster = 1 Then
                strWrite = "UPDATE Courts_Sheriffs SET WhoOpened = ''"
            Else
                strWrite = "UPDATE Courts_Sheriffs SET WhoOpened = '" & strWhoAssignedDelete & "'"
            End If
            strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strFoundBad = Replace(Trim(m_recSelectP1.Rows(shoLoop)("IdNumber").ToString), "'", "''")
                        ' Courts_Sheriffs keys go to RPSyncCourts.
                        strWrite = "INSERT INTO RPSyncCourts (IdNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strFoundBad & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            ' This is the second Creditors read, for WhoOpened. It must run before the WhoOpened
            ' UPDATE below for the same reason as the earlier reads.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                'Sorry misleading but called whoOpened when its should be whoMarked.
                strWrite = "SELECT IDNumber FROM Creditors"
                strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 24 comes before the Creditors WhoOpened update.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            If p_shoMaster = 1 Then
                strWrite = "UPDATE Creditors SET WhoOpened = ''"
            Else
                strWrite = "UPDATE Creditors SET WhoOpened = '" & strWhoAssignedDelete & "'"
            End If
            strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strFoundBad = Replace(Trim(m_recSelectP1.Rows(shoLoop)("IDNumber").ToString), "'", "''")
                        ' This is the second RPSyncC pass. A creditor that matched both the
                        ' WhoMarked and the WhoOpened read gets two queue rows.
                        strWrite = "INSERT INTO RPSyncC (IDNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strFoundBad & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' This is the second Debtors read, on WhoOpened. It runs after the WhoMarked
                ' update, so it matches only rows whose WhoOpened still holds the deleted name.
                strWrite = "SELECT IDNumber FROM Debtors"
                strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 25 comes before the Debtors WhoOpened update.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            If p_shoMaster = 1 Then
                strWrite = "UPDATE Debtors SET WhoOpened = ''"
            Else
                strWrite = "UPDATE Debtors SET WhoOpened = '" & strWhoAssignedDelete & "'"
            End If
            strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strFoundBad = Replace(Trim(m_recSelectP1.Rows(shoLoop)("IDNumber").ToString), "'", "''")
                        ' Debtors WhoOpened keys go to RPSyncD, the same queue as the WhoMarked
                        ' pass.
                        strWrite = "INSERT INTO RPSyncD (IDNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strFoundBad & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            ' Step 26 is counted before OtherAddresses, which has no SELECT of its own.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            ' OtherAddresses is handled differently from the other tables. It is changed only when
            ' p_shoDataBase = 1, with no OnlineID filter, no retry and no synchronisation queue.
            ' For other database numbers the statement is built but not run.
            If p_shoMaster = 1 Then
                strWrite = "UPDATE OtherAddresses SET WhoOpened = ''"
            Else
                strWrite = "UPDATE OtherAddresses SET WhoOpened = '" & strWhoAssignedDelete & "'"
            End If
            ' The semicolon is part of strWrite here because the statement goes straight to
            ' ExecuteNonQuery instead of through m_strWrite and DatabaseWrite.
            strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "';"
            ' There is no Try here, so a failure throws out of the click handler. In that case the
            ' later steps and the button re-enabling do not run.
            If p_shoDataBase = 1 Then
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                ' m_command runs on m_Connection, the same connection that the database-1 SELECTs
                ' read through.
                m_command.CommandText = strWrite
                m_command.ExecuteNonQuery()
                ' When p_shoUseBK = 1 the same statement is also run on m_Connection1.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                    m_command1.CommandText = strWrite
                    m_command1.ExecuteNonQuery()
                End If
            End If
            ' Garnishees keys are queued in RPSyncGarnishees. The SELECT runs before the update,
            ' as for the other tables.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' Garnishees is the last group. Its keys are read from m_Connection for database
                ' 1, or through OnlineSQL and the matching connection for the others.
                strWrite = "SELECT IdNumber FROM Garnishees"
                strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "'"
                If p_shoDataBase > 1 Then
                    strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                End If
                m_strWrite = strWrite & ";"
                If p_shoDataBase > 1 Then
                    m_strSQL = strWrite
                    OnlineSQL()
                    strWrite = m_strSQL
                End If
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_daDataAdapterP1 = New OleDb.OleDbDataAdapter(strWrite, m_ConnectionDB5)
                End Select

                m_recSelectP1.Clear()
                m_daDataAdapterP1.Fill(m_recSelectP1)
            End If
            ' Step 27 brings ProgressBar1.Value up to its Maximum.
            shoProgress = shoProgress + 1
            ProgressBar1.Value = shoProgress
            System.Windows.Forms.Application.DoEvents()
            If p_shoMaster = 1 Then
                ' This follows the same p_shoMaster rule as the other WhoOpened updates.
                strWrite = "UPDATE Garnishees SET WhoOpened = ''"
            Else
                strWrite = "UPDATE Garnishees SET WhoOpened = '" & strWhoAssignedDelete & "'"
            End If
            strWrite = strWrite & " WHERE WhoOpened = '" & strUserName & "'"
            If p_shoDataBase > 1 Then
                strWrite = strWrite & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            m_strWrite = strWrite & ";"
            DatabaseWrite()
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                If m_recSelectP1.Rows.Count > 0 Then
                    ProgressBar2.Maximum = m_recSelectP1.Rows.Count
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = 0
                    For shoLoop = 0 To m_recSelectP1.Rows.Count - 1
                        ProgressBar2.Value = shoLoop + 1
                        System.Windows.Forms.Application.DoEvents()
                        strFoundBad = Replace(Trim(m_recSelectP1.Rows(shoLoop)("IdNumber").ToString), "'", "''")
                        ' Each key is queued with the current online ID, like every other queue
                        ' row in this handler.
                        strWrite = "INSERT INTO RPSyncGarnishees (IdNumber, OnlineID"
                        strWrite = strWrite & ") VALUES ("
                        strWrite = strWrite & "'" & strFoundBad & "',"
                        strWrite = strWrite & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strWrite = strWrite & ");"
                        m_strWrite = strWrite
                        DatabaseWrite()
                    Next
                End If
            End If
            ' The list is reloaded so the deleted user no longer appears and SelectedIndex refers
            ' to the new contents.
            PopulateUsersList()
            ' It is set only on the path that gets through every step. The early returns and the
            ' failed Users delete leave it as it was.
            p_shoNeedAccountCount = 1
            ' m_shoUserChanged is reset only when the deleted user was the one loaded in the edit
            ' fields, which were cleared above.
            If shoFoundBad = 1 Then
                m_shoUserChanged = 0
            End If
        End If
        ' This block also runs when no user was selected. cmdDeleteUser, cmdLogOut and cmdSave1
        ' are not re-enabled here.
        Panel46.Visible = False '5/9/2023
        ' cmdCloseIndy, cmdSave and cmdCancel are switched back on for every run that reaches this
        ' point.
        cmdCloseIndy.Enabled = True
        ' cmdCreate is re-enabled only when chkHasOnline is enabled. The creditor and cmdEnter
        ' buttons are re-enabled only under the online or multi-database condition used throughout
        ' this handler.
        If chkHasOnline.Enabled = True Then cmdCreate.Enabled = True
        cmdSave.Enabled = True
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            cmdCreditorsWith.Enabled = True
            cmdCreditorsWithOut.Enabled = True
            cmdEnter.Enabled = True
        End If
        cmdCancel.Enabled = True

        ' This line is reached both after a finished deletion and when no user was selected.
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

#End Region


End Class
