Imports System.Data.OleDb

Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flag that picks the save path. At 1, SaveUsers inserts a new Users row; at 0, it updates the
    ''' row whose name is in txtUserIdNumber. It also makes the duplicate-name check run. A save
    ''' that reaches the end sets it back to 0, so the next save of the same user is an update.
    ''' </summary>
    Private m_shoUserIsNew As Int16
    ''' <summary>
    ''' Each statement that goes to DatabaseWrite is put here just before the call, since
    ''' DatabaseWrite is never given the SQL text as an argument. The only argument it ever gets is
    ''' the password.
    ''' </summary>
    Private m_strWrite As String

    ''' <summary>
    ''' Saves the user on the form and covers both adding and editing. It validates the name and
    ''' password, rejects a name already in use, and then writes Users through one of two routes
    ''' chosen by p_shoDataBase. A new user also gets UserDebtPools and sync rows. If the user's own
    ''' permissions were edited, the in-memory flags are refreshed, and the form is left set to edit
    ''' the saved user.
    ''' </summary>
    Private Sub SaveUsers()
        Dim strSQL As String

        ' A blank or whitespace-only name returns quietly, with no message and no write.
        If Trim(txtUserName.Text) = "" Then
            Return
        End If

        ' The test is made on the trimmed, upper-cased first three characters, so "rpsAdmin" and "
        ' Rps1" are both refused.
        If UCase(Strings.Left(Trim(txtUserName.Text), 3)) = "RPS" Then
            MsgBox("You can not have a user name starting with 'RPS'!", MsgBoxStyle.Critical)
            txtUserName.Text = ""
            txtUserName.Focus()
            Return
        End If

        ' The name is later placed between single quotes in SQL text, where a quote would end the
        ' literal. Any name with a quote or "#" is cleared and refused here instead.
        If InStr(txtUserName.Text, "'") > 0 Or InStr(txtUserName.Text, "#") > 0 Then
            MsgBox("You can not have a user name with a ( # ) or ( ' ) in it!", MsgBoxStyle.Critical)
            txtUserName.Text = ""
            txtUserName.Focus()
            Return
        End If

        ' The password is sent as a parameter and not spliced into the SQL. It is still held to
        ' the same two characters, and only the password box is cleared.
        If InStr(txtUserPassword.Text, "'") > 0 Or InStr(txtUserPassword.Text, "#") > 0 Then
            MsgBox("You can not have a password with a ( # ) or ( ' ) in it!", MsgBoxStyle.Critical)
            txtUserPassword.Text = ""
            txtUserPassword.Focus()
            Return
        End If

        Cursor.Current = Cursors.WaitCursor

        Dim lngLoop As Long
        Dim strUser As String
        Dim shoFound As Int16 = 0
        Dim shoChanged As Int16 = 0
        ' A rename is a case-insensitive change from the name first loaded into m_strStartName. An
        ' empty m_strStartName never counts as a rename. Starting from "Bob", typing "bob" is not
        ' a rename and skips the duplicate check, while "Bobby" is one.
        If UCase(m_strStartName) <> UCase(txtUserName.Text) And m_strStartName > "" Then
            shoChanged = 1
        End If

        ' Existing users who keep their name are not checked, because their own row would match.
        If (m_shoUserIsNew = 1) Or (shoChanged = 1) Then
            ' For database 1 every user name in the table is read. For higher databases, only
            ' names under that database's OnlineID are read.
            strSQL = "SELECT UserName FROM Users"
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " WHERE OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            strSQL = strSQL & ";"

            ' Each case reopens its connection when it is closed or broken, then builds the
            ' adapter on it. Database 1 reads through m_Connection2, the same connection that the
            ' database 1 writes below use.
            Select Case p_shoDataBase

                Case 1
                    If m_Connection2.State = ConnectionState.Closed Or
                            m_Connection2.State = ConnectionState.Broken Then
                        GetConnection2()
                    End If
                    m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection2)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or
                            m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or
                            m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or
                            m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or
                            m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
            End Select

            ' Fill appends rows to whatever the table holds, so a clear is needed first. Without
            ' it, names from an earlier query could raise a false duplicate.
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            If m_recSelect.Rows.Count > 0 Then
                ' Both sides are trimmed and upper-cased, so "bob " matches "BOB". The loop does
                ' not stop at the first match; only the flag matters.
                For lngLoop = 0 To m_recSelect.Rows.Count - 1
                    strUser = Trim(m_recSelect.Rows(lngLoop).Item("UserName").ToString)
                    If UCase(strUser) = UCase(Trim(txtUserName.Text)) Then
                        shoFound = 1
                    End If
                Next lngLoop
            End If
            ' On a duplicate, nothing has been written yet. The typed name stays in the box so it
            ' can be edited.
            If shoFound = 1 Then
                MsgBox("User already exists. You need to rename this user.", MsgBoxStyle.Critical)
                txtUserName.Focus()
                Return
            End If
        End If

        ' Only one of the INSERT and UPDATE blocks runs on a save. The flag is not reset until the
        ' end, so a new user never falls through into the UPDATE block below.
        If m_shoUserIsNew = 1 Then
            strSQL = "INSERT INTO Users ("
            strSQL = strSQL & "UserName, UserPassword, LoggedIn, Admin, SeeMain,"
            strSQL = strSQL & " AddAcc, ViewCreditor, AssignAcc, SeeRates,"
            strSQL = strSQL & " DeleteRecord, SeeFind, PrintScheduled, RestrictedDoc,"
            strSQL = strSQL & " ProcessServe, PICases, LoanMod, OnlineID"
            strSQL = strSQL & ") VALUES ("
            strSQL = strSQL & "'" & Trim(txtUserName.Text) & "'"
            ' The password is the single "?" placeholder. OleDb binds placeholders by position, so
            ' the "@UserPassword" name added later does not matter. What matters is that exactly
            ' one parameter is present.
            strSQL = strSQL & ", ?"
            ' A new user always starts with LoggedIn set to 'No'.
            strSQL = strSQL & ", 'No'"
            ' Joining a Boolean to a string gives the text "True" or "False", and that word goes
            ' into the SQL unquoted for each permission column.
            strSQL = strSQL & ", " & chkAdmin.Checked
            strSQL = strSQL & ", " & chkSeeMain.Checked
            strSQL = strSQL & ", " & chkAddAcc.Checked
            strSQL = strSQL & ", " & chkViewCreditor.Checked
            strSQL = strSQL & ", " & chkAssignAcc.Checked
            strSQL = strSQL & ", " & chkSeeRates.Checked
            strSQL = strSQL & ", " & chkDeleteRecord.Checked
            strSQL = strSQL & ", " & chkSeeFind.Checked
            strSQL = strSQL & ", " & chkPrintScheduled.Checked
            strSQL = strSQL & ", " & chkRestrictedDoc.Checked
            strSQL = strSQL & ", " & chkProcessServing.Checked
            strSQL = strSQL & ", " & chkPICases.Checked
            strSQL = strSQL & ", " & chkLoanModification.Checked
            ' OnlineID is always written on insert, even for database 1, where the duplicate check
            ' did not filter on it.
            strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "');"

            ' Database 1 is written directly through m_command2 with retries. Every other database
            ' goes through DatabaseWrite and then, in some cases, through m_command2 as well.
            If p_shoDataBase = 1 Then
                If m_Connection2.State = ConnectionState.Closed Or
                        m_Connection2.State = ConnectionState.Broken Then
                    GetConnection2()
                End If
                ' Clearing first keeps a parameter from an earlier call off the command. Otherwise
                ' the placeholder count would no longer match.
                m_command2.Parameters.Clear()
                m_command2.Parameters.AddWithValue("@UserPassword", Trim(txtUserPassword.Text))
                ' Up to three attempts are made. Before a retry, the code sleeps p_shoTimer * 3
                ' milliseconds and reopens the connection if it is closed or broken. With
                ' p_shoTimer at 500, each wait is 1.5 seconds.
                Try
                    m_command2.CommandText = strSQL
                    m_command2.ExecuteNonQuery()
                Catch excError As Exception
                    Threading.Thread.Sleep(p_shoTimer * 3)
                    If m_Connection2.State = ConnectionState.Closed Or
                        m_Connection2.State = ConnectionState.Broken Then
                        GetConnection2()
                    End If
                    Try
                        m_command2.CommandText = strSQL
                        m_command2.ExecuteNonQuery()
                    Catch excError2 As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_Connection2.State = ConnectionState.Closed Or
                            m_Connection2.State = ConnectionState.Broken Then
                            GetConnection2()
                        End If
                        Try
                            m_command2.CommandText = strSQL
                            m_command2.ExecuteNonQuery()
                        Catch excError3 As Exception
                            ' After the third failure, a message shows the error and the SQL text.
                            ' The method then returns, so the later writes, including the
                            ' UserDebtPools row and the form reset, are skipped.
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                      "     " & excError3.Message & "   " & excError3.StackTrace & "     strSQL = " & strSQL & _
                                      "        Please contact support at support@softwarevendor.example." & _
                                      " Send error message and what you were doing at the time of the error." & _
                                      " You should now close and restart RecoveryPro.",
                                MsgBoxStyle.Critical)
                            m_shoWhereToGo = 0
                            Return
                        End Try
                    End Try
                End Try
                ' Parameters are removed after the write so the shared command starts empty for
                ' its next user.
                m_command2.Parameters.Clear()
                ' With both flags at 1, the same insert is repeated on the DB1 connection. The
                ' statement goes into m_strSQL for OnlineSQL, and whatever text OnlineSQL leaves
                ' there is what gets run.
                If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                    m_strSQL = strSQL
                    OnlineSQL()
                    strSQL = m_strSQL
                    If m_ConnectionDB1.State = ConnectionState.Closed Or
                            m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    ' m_commandDB1 is a different command object, so the password parameter has to
                    ' be added to it again.
                    m_commandDB1.Parameters.Clear()
                    m_commandDB1.Parameters.AddWithValue("@UserPassword", Trim(txtUserPassword.Text))
                    Try
                        m_commandDB1.CommandText = strSQL
                        m_commandDB1.ExecuteNonQuery()
                    Catch excError As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_ConnectionDB1.State = ConnectionState.Closed Or
                            m_ConnectionDB1.State = ConnectionState.Broken Then
                            GetConnectionDB1()
                        End If

                        Try
                            m_commandDB1.CommandText = strSQL
                            m_commandDB1.ExecuteNonQuery()
                        Catch excError2 As Exception
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            If m_ConnectionDB1.State = ConnectionState.Closed Or
                                m_ConnectionDB1.State = ConnectionState.Broken Then
                                GetConnectionDB1()
                            End If

                            Try
                                m_commandDB1.CommandText = strSQL
                                m_commandDB1.ExecuteNonQuery()
                            Catch excError3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) &
                                             "     " & excError3.Message & "   " & excError3.StackTrace & "     strSQL = " & strSQL &
                                             "        Please contact support at support@softwarevendor.example." &
                                             " Send error message and what you were doing at the time of the error." &
                                             " You should now close and restart RecoveryPro.",
                               MsgBoxStyle.Critical)
                                m_shoWhereToGo = 0
                                Return
                            End Try

                        End Try
                    End Try
                    m_commandDB1.Parameters.Clear()
                End If
            Else
                ' For databases above 1, the statement goes to DatabaseWrite with the trimmed
                ' password as its argument.
                m_strWrite = strSQL
                DatabaseWrite(Trim(txtUserPassword.Text))
                ' When this database's OnlineID equals p_strCompanyID, the same statement is also
                ' run through m_command2, using the three-attempt retry pattern.
                If p_strOnlineID(p_shoDataBase) = p_strCompanyID Then
                    If m_Connection2.State = ConnectionState.Closed Or
                        m_Connection2.State = ConnectionState.Broken Then
                        GetConnection2()
                    End If
                    m_command2.Parameters.Clear()
                    m_command2.Parameters.AddWithValue("@UserPassword", Trim(txtUserPassword.Text))
                    Try
                        m_command2.CommandText = strSQL
                        m_command2.ExecuteNonQuery()
                    Catch excError As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_Connection2.State = ConnectionState.Closed Or
            m_Connection2.State = ConnectionState.Broken Then
                            GetConnection2()
                        End If
                        Try
                            m_command2.CommandText = strSQL
                            m_command2.ExecuteNonQuery()
                        Catch excError2 As Exception
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            If m_Connection2.State = ConnectionState.Closed Or
            m_Connection2.State = ConnectionState.Broken Then
                                GetConnection2()
                            End If
                            Try
                                m_command2.CommandText = strSQL
                                m_command2.ExecuteNonQuery()
                            Catch excError3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) &
                                             "     " & excError3.Message & "   " & excError3.StackTrace & "     strSQL = " & strSQL &
                                             "        Please contact support at support@softwarevendor.example." &
                                             " Send error message and what you were doing at the time of the error." &
                                             " You should now close and restart RecoveryPro.",
                               MsgBoxStyle.Critical)
                                m_shoWhereToGo = 0
                                Return
                            End Try

                        End Try
                    End Try
                    m_command2.Parameters.Clear()
                End If
            End If

            ' Every new user is linked to the 'Main' debt pool under the current OnlineID. This
            ' runs only after the Users insert has succeeded.
            strSQL = "INSERT INTO UserDebtPools ("
            strSQL = strSQL & "UserName, DebtPool, OnlineID"
            strSQL = strSQL & ") VALUES ("
            strSQL = strSQL & "'" & Trim(txtUserName.Text) & "'"
            strSQL = strSQL & ", 'Main'"
            strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "');"
            m_strWrite = strSQL
            DatabaseWrite()
            ' The RPSyncWipe row carries only the OnlineID. It is added whenever online use is on
            ' or the database is above 1.
            If (p_shoHasOnline = 1 Or p_shoDataBase > 1) Then
                strSQL = "INSERT INTO RPSyncWipe (OnlineID"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "'" & p_strOnlineID(p_shoDataBase) & "'"
                strSQL = strSQL & ");"
                m_strWrite = strSQL
                DatabaseWrite()
            End If
        End If

        If m_shoUserIsNew = 0 Then
            ' The row is found by the old name in txtUserIdNumber, and UserName is set to the new
            ' name. Starting from "Bob" and saving "Robert" runs WHERE UserName = 'Bob' and sets
            ' UserName = 'Robert'. LoggedIn and OnlineID are left as they are.
            strSQL = "UPDATE Users SET"
            strSQL = strSQL & " UserName = '" & Trim(txtUserName.Text) & "'"
            ' As on insert, the password is the only placeholder, so one parameter is added before
            ' each run.
            strSQL = strSQL & ", UserPassword = ?"
            strSQL = strSQL & ", Admin = " & chkAdmin.Checked
            strSQL = strSQL & ", SeeMain = " & chkSeeMain.Checked
            strSQL = strSQL & ", AddAcc = " & chkAddAcc.Checked
            strSQL = strSQL & ", ViewCreditor = " & chkViewCreditor.Checked
            strSQL = strSQL & ", AssignAcc = " & chkAssignAcc.Checked
            strSQL = strSQL & ", SeeRates = " & chkSeeRates.Checked
            strSQL = strSQL & ", DeleteRecord = " & chkDeleteRecord.Checked
            strSQL = strSQL & ", PrintScheduled = " & chkPrintScheduled.Checked
            strSQL = strSQL & ", RestrictedDoc = " & chkRestrictedDoc.Checked
            strSQL = strSQL & ", ProcessServe = " & chkProcessServing.Checked
            strSQL = strSQL & ", PICases = " & chkPICases.Checked
            strSQL = strSQL & ", LoanMod = " & chkLoanModification.Checked
            strSQL = strSQL & ", SeeFind = " & chkSeeFind.Checked
            strSQL = strSQL & " WHERE UserName = '" & Trim(txtUserIdNumber.Text) & "'"
            ' Unlike the duplicate-check SELECT, the update always filters on OnlineID, including
            ' for database 1.
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"

            ' The update uses the same routing as the insert: a direct write with retries for
            ' database 1, and a DatabaseWrite call for the others.
            If p_shoDataBase = 1 Then
                If m_Connection2.State = ConnectionState.Closed Or
                        m_Connection2.State = ConnectionState.Broken Then
                    GetConnection2()
                End If
                m_command2.Parameters.Clear()
                m_command2.Parameters.AddWithValue("@UserPassword", Trim(txtUserPassword.Text))
                Try
                    m_command2.CommandText = strSQL
                    m_command2.ExecuteNonQuery()
                Catch excError As Exception
                    Threading.Thread.Sleep(p_shoTimer * 3)
                    If m_Connection2.State = ConnectionState.Closed Or
            m_Connection2.State = ConnectionState.Broken Then
                        GetConnection2()
                    End If
                    Try
                        m_command2.CommandText = strSQL
                        m_command2.ExecuteNonQuery()
                    Catch excError2 As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_Connection2.State = ConnectionState.Closed Or
            m_Connection2.State = ConnectionState.Broken Then
                            GetConnection2()
                        End If
                        Try
                            m_command2.CommandText = strSQL
                            m_command2.ExecuteNonQuery()
                        Catch excError3 As Exception
                            MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) &
                                             "     " & excError3.Message & "   " & excError3.StackTrace & "     strSQL = " & strSQL &
                                             "        Please contact support at support@softwarevendor.example." &
                                             " Send error message and what you were doing at the time of the error." &
                                             " You should now close and restart RecoveryPro.",
                               MsgBoxStyle.Critical)
                            m_shoWhereToGo = 0
                            Return
                        End Try

                    End Try
                End Try
                m_command2.Parameters.Clear()
                ' The online copy of the update follows the same steps as the insert's: it is
                ' rewritten by OnlineSQL and then run on DB1 with three attempts.
                If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                    m_strSQL = strSQL
                    OnlineSQL()
                    strSQL = m_strSQL
                    If m_ConnectionDB1.State = ConnectionState.Closed Or
                            m_ConnectionDB1.State = ConnectionState.Broken Then
                        GetConnectionDB1()
                    End If
                    m_commandDB1.Parameters.Clear()
                    m_commandDB1.Parameters.AddWithValue("@UserPassword", Trim(txtUserPassword.Text))
                    Try
                        m_commandDB1.CommandText = strSQL
                        m_commandDB1.ExecuteNonQuery()
                    Catch excError As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_ConnectionDB1.State = ConnectionState.Closed Or
                            m_ConnectionDB1.State = ConnectionState.Broken Then
                            GetConnectionDB1()
                        End If

                        Try
                            m_commandDB1.CommandText = strSQL
                            m_commandDB1.ExecuteNonQuery()
                        Catch excError2 As Exception
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            If m_ConnectionDB1.State = ConnectionState.Closed Or
                            m_ConnectionDB1.State = ConnectionState.Broken Then
                                GetConnectionDB1()
                            End If

                            Try
                                m_commandDB1.CommandText = strSQL
                                m_commandDB1.ExecuteNonQuery()
                            Catch excError3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) &
                                             "     " & excError3.Message & "   " & excError3.StackTrace & "     strSQL = " & strSQL &
                                             "        Please contact support at support@softwarevendor.example." &
                                             " Send error message and what you were doing at the time of the error." &
                                             " You should now close and restart RecoveryPro.",
                               MsgBoxStyle.Critical)
                                m_shoWhereToGo = 0
                                Return
                            End Try

                        End Try
                    End Try
                    m_commandDB1.Parameters.Clear()
                End If
            Else
                ' The password is handed to DatabaseWrite separately, because the UPDATE text
                ' holds a placeholder where the password goes.
                m_strWrite = strSQL
                DatabaseWrite(Trim(txtUserPassword.Text))
                ' When this database's OnlineID matches p_strCompanyID, the update is also run
                ' through m_command2.
                If p_strOnlineID(p_shoDataBase) = p_strCompanyID Then
                    If m_Connection2.State = ConnectionState.Closed Or
            m_Connection2.State = ConnectionState.Broken Then
                        GetConnection2()
                    End If
                    m_command2.Parameters.Clear()
                    m_command2.Parameters.AddWithValue("@UserPassword", Trim(txtUserPassword.Text))
                    Try
                        m_command2.CommandText = strSQL
                        m_command2.ExecuteNonQuery()
                    Catch excError As Exception
                        Threading.Thread.Sleep(p_shoTimer * 3)
                        If m_Connection2.State = ConnectionState.Closed Or
            m_Connection2.State = ConnectionState.Broken Then
                            GetConnection2()
                        End If
                        Try
                            m_command2.CommandText = strSQL
                            m_command2.ExecuteNonQuery()
                        Catch excError2 As Exception
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            If m_Connection2.State = ConnectionState.Closed Or
            m_Connection2.State = ConnectionState.Broken Then
                                GetConnection2()
                            End If
                            Try
                                m_command2.CommandText = strSQL
                                m_command2.ExecuteNonQuery()
                            Catch excError3 As Exception
                                MsgBox("RecoveryPro - Login Screen - Run Time Error Number: " & Trim(Str(Err.Number)) &
                                             "     " & excError3.Message & "   " & excError3.StackTrace & "     strSQL = " & strSQL &
                                             "        Please contact support at support@softwarevendor.example." &
                                             " Send error message and what you were doing at the time of the error." &
                                             " You should now close and restart RecoveryPro.",
                               MsgBoxStyle.Critical)
                                m_shoWhereToGo = 0
                                Return
                            End Try

                        End Try
                    End Try
                    m_command2.Parameters.Clear()
                End If
            End If
        End If

        Dim shoLoop As Int16

        ' The permission arrays have slots 1 to 5. Every slot whose OnlineID equals the current
        ' database's OnlineID is refreshed, so more than one slot can change.
        If m_shoIsOwn = 1 Then
            For shoLoop = 1 To 5
                If p_strOnlineID(shoLoop) = p_strOnlineID(p_shoDataBase) Then
                    ' Each flag is reset to 0 first and then set to 1 only when its box is
                    ' checked. An unchecked box therefore always clears the flag.
                    p_shoIsAdmin(shoLoop) = 0
                    p_shoSeeMain(shoLoop) = 0
                    p_shoAddAcc(shoLoop) = 0
                    p_shoViewCreditor(shoLoop) = 0
                    p_shoAssignAcc(shoLoop) = 0
                    p_shoSeeFind(shoLoop) = 0
                    p_shoSeeRates(shoLoop) = 0
                    p_shoDeleteRecord(shoLoop) = 0
                    p_shoPrintScheduled(shoLoop) = 0
                    p_shoRestrictedDoc(shoLoop) = 0
                    p_shoProcessServe(shoLoop) = 0
                    p_shoPICases(shoLoop) = 0
                    p_shoLoanMod(shoLoop) = 0
                    If chkAdmin.Checked = True Then p_shoIsAdmin(shoLoop) = 1
                    If chkSeeMain.Checked = True Then p_shoSeeMain(shoLoop) = 1
                    If chkAddAcc.Checked = True Then p_shoAddAcc(shoLoop) = 1
                    If chkViewCreditor.Checked = True Then p_shoViewCreditor(shoLoop) = 1
                    If chkAssignAcc.Checked = True Then p_shoAssignAcc(shoLoop) = 1
                    If chkSeeFind.Checked = True Then p_shoSeeFind(shoLoop) = 1
                    If chkSeeRates.Checked = True Then p_shoSeeRates(shoLoop) = 1
                    If chkDeleteRecord.Checked = True Then p_shoDeleteRecord(shoLoop) = 1
                    If chkPrintScheduled.Checked = True Then p_shoPrintScheduled(shoLoop) = 1
                    If chkRestrictedDoc.Checked = True Then p_shoRestrictedDoc(shoLoop) = 1
                    If chkProcessServing.Checked = True Then p_shoProcessServe(shoLoop) = 1
                    If chkPICases.Checked = True Then p_shoPICases(shoLoop) = 1
                    If chkLoanModification.Checked = True Then p_shoLoanMod(shoLoop) = 1
                End If
            Next shoLoop
        End If

        ' The form now treats the saved user as an existing one. txtUserIdNumber takes the trimmed
        ' name, so the next update finds the row by its new name. m_strStartName takes the
        ' untrimmed text, and the change flag and Save button are reset.
        m_shoUserIsNew = 0
        txtUserIdNumber.Text = Trim(txtUserName.Text)
        m_strStartName = txtUserName.Text
        m_shoUserChanged = 0
        cmdSaveUser.Enabled = False

        Cursor.Current = Cursors.Default

    End Sub

End Class
