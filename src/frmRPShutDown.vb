' Clears what one user still holds across the program's databases when the hidden shut-down form
' closes, then ends the application. The Shown handler hides this form and opens the main menu.
' The FormClosed handler then releases the user's locks in up to six places. Position 1 is the
' local users, main and backup databases, and positions 2 to 6 are online databases. It also
' blanks the SyncID column in the sync-ID database and may open the update download.
' SetUserParameters binds the same user name, and for online positions an online ID, to each
' reused command in placeholder order. For every online position, OnlineSQL turns each bare FALSE
' or TRUE literal in the shared m_strSQL buffer into a quoted string.
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Threading

''' <summary>
''' Form that stays hidden for the whole session, so the release work in its FormClosed handler runs
''' only when this form itself is closed.
''' </summary>
Public Class frmRPShutDown
    ''' <summary>
    ''' In/out buffer for OnlineSQL: the caller puts a statement here, calls OnlineSQL, and reads
    ''' the rewritten statement back.
    ''' </summary>
    Private m_strSQL As String
    ''' <summary>
    ''' Shows the main menu and hides this form instead of closing it, so the form stays loaded and
    ''' its FormClosed cleanup is still pending.
    ''' </summary>
    Private Sub frmShutDown_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        frmRPMenu.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Runs the release statements position by position and then clears the sync ID. It either
    ''' reopens the login form (re-log path) or ends the process. Each statement reuses one command
    ''' per connection with new text and freshly bound parameters.
    ''' </summary>
    Private Sub frmShutDown_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dim n_OleDbConnection As OleDbConnection
        Dim n_OleDbConnectionBK As OleDbConnection
        Dim n_OleDbConnectionU As OleDbConnection
        Dim n_OleDbConnectionOnline1 As OleDbConnection
        Dim n_OleDbConnectionOnline2 As OleDbConnection
        Dim n_OleDbConnectionOnline3 As OleDbConnection
        Dim n_OleDbConnectionOnline4 As OleDbConnection
        Dim n_OleDbConnectionOnline5 As OleDbConnection
        Dim n_OleDbConnectionW As OleDbConnection
        Dim n_cmnd As OleDbCommand
        Dim n_cmndBK As OleDbCommand
        Dim n_cmndU As OleDbCommand
        Dim n_cmndOnline1 As OleDbCommand
        Dim n_cmndOnline2 As OleDbCommand
        Dim n_cmndOnline3 As OleDbCommand
        Dim n_cmndOnline4 As OleDbCommand
        Dim n_cmndOnline5 As OleDbCommand
        Dim n_cmndW As OleDbCommand
        Dim shoPos As Short
        Dim shoTableNum As Short
        Dim shoLoop As Short
        Dim strSQL As String

        ' Main and backup connection strings share a prefix and suffix and differ only in the
        ' database path; the users database uses its own prefix, path and password part.
        n_OleDbConnection = New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
        n_OleDbConnectionBK = New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
        n_OleDbConnectionU = New OleDbConnection(p_strUserPathPrefix & p_strUsersPath & p_strUserPassword)
        ' The five online connection strings are used as given. Online1 serves position 6, and
        ' Online2 to Online5 serve positions 2 to 5.
        n_OleDbConnectionOnline1 = New OleDbConnection(p_strOnlinePathDB1)
        n_OleDbConnectionOnline2 = New OleDbConnection(p_strOnlinePathDB2)
        n_OleDbConnectionOnline3 = New OleDbConnection(p_strOnlinePathDB3)
        n_OleDbConnectionOnline4 = New OleDbConnection(p_strOnlinePathDB4)
        n_OleDbConnectionOnline5 = New OleDbConnection(p_strOnlinePathDB5)
        n_OleDbConnectionW = New OleDbConnection(p_strOnlinePathW)
        ' Commands start with empty text and are bound to one connection each; every use below
        ' sets CommandText and calls SetUserParameters before executing.
        n_cmnd = New OleDbCommand("", n_OleDbConnection)
        n_cmndBK = New OleDbCommand("", n_OleDbConnectionBK)
        n_cmndU = New OleDbCommand("", n_OleDbConnectionU)
        n_cmndOnline1 = New OleDbCommand("", n_OleDbConnectionOnline1)
        n_cmndOnline2 = New OleDbCommand("", n_OleDbConnectionOnline2)
        n_cmndOnline3 = New OleDbCommand("", n_OleDbConnectionOnline3)
        n_cmndOnline4 = New OleDbCommand("", n_OleDbConnectionOnline4)
        n_cmndOnline5 = New OleDbCommand("", n_OleDbConnectionOnline5)
        n_cmndW = New OleDbCommand("", n_OleDbConnectionW)
        'Release Shared Lock Records held by the user in all Databases. In online code if shared is not on dont try online db.
        'NOTE: We may need to add the companies online data base like the offline data base is Companies_ and COmpanyID here but so far it has worked okay without it.
        If p_shoSkipShutDown = 0 Then
            ' Position count: 5 by default, 6 when online is on, and 1 whenever there is no
            ' internet, since that check comes last. For example, online = 1 with internet = 0
            ' gives 1, so only the local databases are touched.
            shoLoop = 5
            If p_shoHasOnline = 1 Then shoLoop = 6
            If p_shoHasInternet = 0 Then shoLoop = 1
            Dim strUserNameList As String
            ' Positions 1 to 6 map to users/main/backup, Online2, Online3, Online4, Online5 and
            ' Online1.
            For shoPos = 1 To shoLoop
                Try
                    ' Positions 2 to 5 run only when their online ID string is non-empty.
                    ' Positions 1 and 6 always run once the loop reaches them.
                    If p_strOnlineID(shoPos) > "" Or shoPos = 1 Or shoPos = 6 Then
                        strUserNameList = ""
                        If shoPos < 6 Then
                            ' Each position below 6 starts from the user ID stored at the same
                            ' index.
                            strUserNameList = p_strUserID(shoPos)
                        End If
                        ' Position 1 falls back to the user ID at index 2 when index 1 is empty.
                        If shoPos = 1 And strUserNameList = "" Then strUserNameList = p_strUserID(2)
                        ' Position 6 never sets a name above, so it always takes the user ID at
                        ' index 1.
                        If shoPos = 6 And strUserNameList = "" Then strUserNameList = p_strUserID(1)
                        ' The user name placeholder comes first and the OnlineID placeholder
                        ' second. SetUserParameters adds values in that order, and OleDb binds ?
                        ' placeholders by position, not by name.
                        strSQL = "UPDATE Users SET LoggedIn = 'No'" & " WHERE UserName = ?"
                        If shoPos > 1 And shoPos < 6 Then
                            strSQL = strSQL & " AND OnlineID = ?"
                        End If
                        If shoPos = 6 Then
                            strSQL = strSQL & " AND OnlineID = ?" 'Note we are using the CompanyID from RecoveryProData for online ID here
                        End If
                        strSQL = strSQL & ";"
                        Select Case shoPos
                            Case 1
                                ' A Broken connection is closed first so the Closed check can
                                ' reopen it. A connection left open by an earlier statement is
                                ' reused as is.
                                If n_OleDbConnectionU.State = ConnectionState.Broken Then n_OleDbConnectionU.Close()
                                If n_OleDbConnectionU.State = ConnectionState.Closed Then n_OleDbConnectionU.Open()
                                n_cmndU.CommandText = strSQL
                                SetUserParameters(n_cmndU, strUserNameList, shoPos)
                                ' The local statements have no inner Try. A failure here, or on
                                ' the main or backup lock statements, lands in the Catch at the
                                ' end of this position. That reports the error, skips the rest of
                                ' this position's tables and goes on to the next position.
                                n_cmndU.ExecuteNonQuery()
                            ' Online statements run inside their own Try. The first failure is
                            ' judged by its message text, and only known transient errors get a
                            ' second attempt.
                            Case 2
                                If n_OleDbConnectionOnline2.State = ConnectionState.Broken Then n_OleDbConnectionOnline2.Close()
                                If n_OleDbConnectionOnline2.State = ConnectionState.Closed Then n_OleDbConnectionOnline2.Open()
                                n_cmndOnline2.CommandText = strSQL
                                SetUserParameters(n_cmndOnline2, strUserNameList, shoPos)
                                Try
                                    n_cmndOnline2.ExecuteNonQuery()
                                Catch excep As Exception
                                    ' Matching is done on the upper-cased message, so letter case
                                    ' in the provider's wording does not matter. Any text other
                                    ' than these three phrases counts as permanent.
                                    If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                        ' Waits seven times the shared timer value in milliseconds
                                        ' before the single retry; a timer value of 500 gives 3500
                                        ' ms.
                                        Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            n_cmndOnline2.ExecuteNonQuery()
                                        Catch excepOnline3 As Exception
                                            ' A failed retry shows the error and leaves the whole
                                            ' handler. No later position, no SyncIDTable release,
                                            ' no update check and no End statement runs after it.
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline3.Message & Space(3) & excepOnline3.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        ' Non-transient errors get no retry and also leave the
                                        ' whole handler at once.
                                        MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                               "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            ' Same login release and retry rule as position 2, on the Online3
                            ' connection with the online ID at index 3.
                            Case 3
                                If n_OleDbConnectionOnline3.State = ConnectionState.Broken Then n_OleDbConnectionOnline3.Close()
                                If n_OleDbConnectionOnline3.State = ConnectionState.Closed Then n_OleDbConnectionOnline3.Open()
                                n_cmndOnline3.CommandText = strSQL
                                SetUserParameters(n_cmndOnline3, strUserNameList, shoPos)
                                Try
                                    n_cmndOnline3.ExecuteNonQuery()
                                Catch excep As Exception
                                    If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                        Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            n_cmndOnline3.ExecuteNonQuery()
                                        Catch excepOnline4 As Exception
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline4.Message & Space(3) & excepOnline4.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                               "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            ' Same as position 2, on the Online4 connection with the online ID at
                            ' index 4.
                            Case 4
                                If n_OleDbConnectionOnline4.State = ConnectionState.Broken Then n_OleDbConnectionOnline4.Close()
                                If n_OleDbConnectionOnline4.State = ConnectionState.Closed Then n_OleDbConnectionOnline4.Open()
                                n_cmndOnline4.CommandText = strSQL
                                SetUserParameters(n_cmndOnline4, strUserNameList, shoPos)
                                Try
                                    n_cmndOnline4.ExecuteNonQuery()
                                Catch excep As Exception
                                    If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                        Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            n_cmndOnline4.ExecuteNonQuery()
                                        Catch excepOnline5 As Exception
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline5.Message & Space(3) & excepOnline5.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                               "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            ' Same as position 2, on the Online5 connection with the online ID at
                            ' index 5.
                            Case 5
                                If n_OleDbConnectionOnline5.State = ConnectionState.Broken Then n_OleDbConnectionOnline5.Close()
                                If n_OleDbConnectionOnline5.State = ConnectionState.Closed Then n_OleDbConnectionOnline5.Open()
                                n_cmndOnline5.CommandText = strSQL
                                SetUserParameters(n_cmndOnline5, strUserNameList, shoPos)
                                Try
                                    n_cmndOnline5.ExecuteNonQuery()
                                Catch excep As Exception
                                    If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                        Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            n_cmndOnline5.ExecuteNonQuery()
                                        Catch excepOnline6 As Exception
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline6.Message & Space(3) & excepOnline6.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                               "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            ' Position 6 uses the Online1 connection and is filtered by the
                            ' company ID, not an entry of the online ID array.
                            Case 6
                                If n_OleDbConnectionOnline1.State = ConnectionState.Broken Then n_OleDbConnectionOnline1.Close()
                                If n_OleDbConnectionOnline1.State = ConnectionState.Closed Then n_OleDbConnectionOnline1.Open()
                                n_cmndOnline1.CommandText = strSQL
                                SetUserParameters(n_cmndOnline1, strUserNameList, shoPos)
                                Try
                                    n_cmndOnline1.ExecuteNonQuery()
                                Catch excep As Exception
                                    If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                        Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            n_cmndOnline1.ExecuteNonQuery()
                                        Catch excepOnline7 As Exception
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline7.Message & Space(3) & excepOnline7.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                               "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                        End Select
                        ' Eleven further statements run against the same position's databases,
                        ' each clearing one kind of hold that matches this user's name.
                        For shoTableNum = 1 To 11 'Added 6/14/18 The first one Users was done above. It was not needed for online anyway. 
                            '*Release Marked records in both the offline and online DB's.
                            'NOTE: Maybe made the mistake of sometimes using tables instead of sync tabes to make changes online when off line and then to not bother to change it back in the UpdateLogin module. 
                            'SyncCreditors, SyncDebtors, SyncJudgment, SyncDebtorExams, SyncGarnishments, SyncCourts_Sheriffs, SyncGarnishees, SyncSubPrime2, SyncUsers, Join: SyncUsers_SyncCreditors

                            Select Case shoTableNum
                                Case 1
                                    ' Cases 1 to 3, 7 and 8 drop the Marked flag on rows whose
                                    ' WhoMarked equals the user. Only these statements contain a
                                    ' FALSE literal for OnlineSQL to rewrite.
                                    strSQL = "UPDATE Creditors SET Marked = FALSE" & " WHERE WhoMarked = ?"
                                Case 2
                                    strSQL = "UPDATE Debtors SET Marked = FALSE" & " WHERE WhoMarked = ?"
                                Case 3
                                    strSQL = "UPDATE Judgment SET Marked = FALSE" & " WHERE WhoMarked = ?"
                                Case 4
                                    ' Cases 4 to 6 and 9 to 11 blank WhoOpened on rows whose
                                    ' WhoOpened equals the user; they have no boolean literal.
                                    strSQL = "UPDATE Creditors SET WhoOpened = ''" & " WHERE WhoOpened = ?"
                                Case 5
                                    strSQL = "UPDATE Debtors SET WhoOpened = ''" & " WHERE WhoOpened = ?"
                                Case 6
                                    strSQL = "UPDATE Judgment SET WhoOpened = ''" & " WHERE WhoOpened = ?"
                                Case 7
                                    strSQL = "UPDATE DebtorExams SET Marked = FALSE" & " WHERE WhoMarked = ?"
                                Case 8
                                    strSQL = "UPDATE Garnishments SET Marked = FALSE" & " WHERE WhoMarked = ?"
                                Case 9
                                    strSQL = "UPDATE Courts_Sheriffs SET WhoOpened = ''" & " WHERE WhoOpened = ?"
                                Case 10
                                    strSQL = "UPDATE Garnishees SET WhoOpened = ''" & " WHERE WhoOpened = ?"
                                Case 11
                                    strSQL = "UPDATE SubPrime2 SET WhoOpened = ''" & " WHERE WhoOpened = ?"
                            End Select

                            ' For positions 2 to 5, the statement gets the OnlineID filter and its
                            ' terminator, then passes through OnlineSQL via m_strSQL. For example,
                            ' Marked = FALSE becomes Marked = 'FALSE', while the WhoOpened
                            ' statements come back unchanged.
                            If shoPos > 1 And shoPos < 6 Then
                                strSQL = strSQL & " AND OnlineID = ?;"
                                m_strSQL = strSQL
                                OnlineSQL()
                                strSQL = m_strSQL
                            End If
                            ' Position 6 builds the same online form; only the value bound to
                            ' OnlineID differs, which SetUserParameters chooses.
                            If shoPos = 6 Then
                                strSQL = strSQL & " AND OnlineID = ?;"
                                m_strSQL = strSQL
                                OnlineSQL()
                                strSQL = m_strSQL
                            End If

                            Select Case shoPos
                                Case 1
                                    ' Local statements are finished here with a single semicolon,
                                    ' because the online suffix above added its own.
                                    strSQL = strSQL & ";"
                                    If n_OleDbConnection.State = ConnectionState.Broken Then n_OleDbConnection.Close()
                                    If n_OleDbConnection.State = ConnectionState.Closed Then n_OleDbConnection.Open()
                                    n_cmnd.CommandText = strSQL
                                    SetUserParameters(n_cmnd, strUserNameList, shoPos)
                                    n_cmnd.ExecuteNonQuery()
                                    ' When the backup flag is set, the same statement and user
                                    ' name are run again on the backup database after the main one
                                    ' succeeds. A main failure skips the backup.
                                    If p_shoUseBK = 1 Then
                                        If n_OleDbConnectionBK.State = ConnectionState.Broken Then n_OleDbConnectionBK.Close()
                                        If n_OleDbConnectionBK.State = ConnectionState.Closed Then n_OleDbConnectionBK.Open()
                                        n_cmndBK.CommandText = strSQL
                                        SetUserParameters(n_cmndBK, strUserNameList, shoPos)
                                        n_cmndBK.ExecuteNonQuery()
                                    End If
                                ' Online table statements follow the same one-retry rule as the
                                ' login release. Failing twice ends the whole handler, not just
                                ' this position.
                                Case 2
                                    If n_OleDbConnectionOnline2.State = ConnectionState.Broken Then n_OleDbConnectionOnline2.Close()
                                    If n_OleDbConnectionOnline2.State = ConnectionState.Closed Then n_OleDbConnectionOnline2.Open()
                                    n_cmndOnline2.CommandText = strSQL
                                    SetUserParameters(n_cmndOnline2, strUserNameList, shoPos)
                                    Try
                                        n_cmndOnline2.ExecuteNonQuery()
                                    Catch excep As Exception
                                        If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                            Thread.Sleep(p_shoTimer * 7)
                                            Try
                                                n_cmndOnline2.ExecuteNonQuery()
                                            Catch excepOnline8 As Exception
                                                MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline8.Message & Space(3) & excepOnline8.StackTrace & Space(5) &
                                                       "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        Else
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If
                                    End Try
                                ' Same table statement and retry rule on the Online3 connection.
                                Case 3
                                    If n_OleDbConnectionOnline3.State = ConnectionState.Broken Then n_OleDbConnectionOnline3.Close()
                                    If n_OleDbConnectionOnline3.State = ConnectionState.Closed Then n_OleDbConnectionOnline3.Open()
                                    n_cmndOnline3.CommandText = strSQL
                                    SetUserParameters(n_cmndOnline3, strUserNameList, shoPos)
                                    Try
                                        n_cmndOnline3.ExecuteNonQuery()
                                    Catch excep As Exception
                                        If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                            Thread.Sleep(p_shoTimer * 7)
                                            Try
                                                n_cmndOnline3.ExecuteNonQuery()
                                            Catch excepOnline9 As Exception
                                                MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline9.Message & Space(3) & excepOnline9.StackTrace & Space(5) &
                                                       "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        Else
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If
                                    End Try
                                ' Same table statement and retry rule on the Online4 connection.
                                Case 4
                                    If n_OleDbConnectionOnline4.State = ConnectionState.Broken Then n_OleDbConnectionOnline4.Close()
                                    If n_OleDbConnectionOnline4.State = ConnectionState.Closed Then n_OleDbConnectionOnline4.Open()
                                    n_cmndOnline4.CommandText = strSQL
                                    SetUserParameters(n_cmndOnline4, strUserNameList, shoPos)
                                    Try
                                        n_cmndOnline4.ExecuteNonQuery()
                                    Catch excep As Exception
                                        If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                            Thread.Sleep(p_shoTimer * 7)
                                            Try
                                                n_cmndOnline4.ExecuteNonQuery()
                                            Catch excepOnline10 As Exception
                                                MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline10.Message & Space(3) & excepOnline10.StackTrace & Space(5) &
                                                       "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        Else
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If
                                    End Try
                                ' Same table statement and retry rule on the Online5 connection.
                                Case 5
                                    If n_OleDbConnectionOnline5.State = ConnectionState.Broken Then n_OleDbConnectionOnline5.Close()
                                    If n_OleDbConnectionOnline5.State = ConnectionState.Closed Then n_OleDbConnectionOnline5.Open()
                                    n_cmndOnline5.CommandText = strSQL
                                    SetUserParameters(n_cmndOnline5, strUserNameList, shoPos)
                                    Try
                                        n_cmndOnline5.ExecuteNonQuery()
                                    Catch excep As Exception
                                        If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                            Thread.Sleep(p_shoTimer * 7)
                                            Try
                                                n_cmndOnline5.ExecuteNonQuery()
                                            Catch excepOnline11 As Exception
                                                MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline11.Message & Space(3) & excepOnline11.StackTrace & Space(5) &
                                                       "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        Else
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If
                                    End Try
                                ' Position 6 table statements run on Online1, filtered by the
                                ' company ID.
                                Case 6
                                    If n_OleDbConnectionOnline1.State = ConnectionState.Broken Then n_OleDbConnectionOnline1.Close()
                                    If n_OleDbConnectionOnline1.State = ConnectionState.Closed Then n_OleDbConnectionOnline1.Open()
                                    n_cmndOnline1.CommandText = strSQL
                                    SetUserParameters(n_cmndOnline1, strUserNameList, shoPos)
                                    Try
                                        n_cmndOnline1.ExecuteNonQuery()
                                    Catch excep As Exception
                                        If InStr(UCase(excep.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excep.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excep.Message), "TIMEOUT EXPIRED") > 0 Then
                                            Thread.Sleep(p_shoTimer * 7)
                                            Try
                                                n_cmndOnline1.ExecuteNonQuery()
                                            Catch excepOnline12 As Exception
                                                MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepOnline12.Message & Space(3) & excepOnline12.StackTrace & Space(5) &
                                                       "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        Else
                                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                                                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If
                                    End Try
                            End Select

                        Next shoTableNum
                        'OtherAddresses
                        If shoPos = 1 Then
                            ' OtherAddresses is cleared only in the main local database, not in
                            ' the backup or any online one.
                            strSQL = "UPDATE OtherAddresses SET WhoOpened = ''" & " WHERE WhoOpened = ?"
                            strSQL = strSQL & ";"
                            If n_OleDbConnection.State = ConnectionState.Broken Then n_OleDbConnection.Close()
                            If n_OleDbConnection.State = ConnectionState.Closed Then n_OleDbConnection.Open()
                            n_cmnd.CommandText = strSQL
                            SetUserParameters(n_cmnd, strUserNameList, shoPos)
                            n_cmnd.ExecuteNonQuery()
                            '* Release meeting records in the UserSync tables in the offline databases.
                            strSQL = "DELETE FROM UserSync WHERE UserName = ?;"
                            ' Deletes this user's UserSync rows in the main database only. The
                            ' backup gets no matching delete.
                            If n_OleDbConnection.State = ConnectionState.Broken Then n_OleDbConnection.Close()
                            If n_OleDbConnection.State = ConnectionState.Closed Then n_OleDbConnection.Open()
                            n_cmnd.CommandText = strSQL
                            SetUserParameters(n_cmnd, strUserNameList, shoPos)
                            n_cmnd.ExecuteNonQuery()
                        End If
                    End If
                Catch excep As Exception
                    ' Failures with no inner handler land here, mostly local ones plus connection
                    ' opens. The rest of this position is skipped, and the loop moves on to the
                    ' next position.
                    MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                           "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                End Try
            Next shoPos
            ' Runs only after every position has finished without an early exit. The statement has
            ' no WHERE clause, so SyncID is blanked on every row of that table.
            Try
                'Release SyncID record in SyncICControllerIDTable in the SyncIDTable online DB. We could get meeting on this table so we put a Sleep in.
                strSQL = "UPDATE SyncIDTable SET SyncID = ''" & ";"
                If n_OleDbConnectionW.State = ConnectionState.Broken Then n_OleDbConnectionW.Close()
                If n_OleDbConnectionW.State = ConnectionState.Closed Then n_OleDbConnectionW.Open()
                ' Up to three attempts, waiting the timer value in milliseconds between them.
                ' Unlike the online releases, any exception triggers a retry, whatever its
                ' message.
                Try
                    n_cmndW.CommandText = strSQL
                    n_cmndW.ExecuteNonQuery()
                Catch excepSync As Exception
                    Thread.Sleep(p_shoTimer) 'Give the users one second more to finish before swooping in if they don't.
                    Try
                        n_cmndW.CommandText = strSQL
                        n_cmndW.ExecuteNonQuery()
                    Catch excepSync3 As Exception
                        Thread.Sleep(p_shoTimer) 'Give the users one second more to finish before swooping in if they don't.
                        Try
                            n_cmndW.CommandText = strSQL
                            n_cmndW.ExecuteNonQuery()
                        Catch excepSync4 As Exception
                            ' A third failure is only reported; execution continues to the re-log
                            ' check.
                            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepSync4.Message & Space(3) & excepSync4.StackTrace & Space(5) &
                                  "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                        End Try
                    End Try
                End Try
            Catch excep As Exception
                MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                       "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            End Try
            'NOTE: If P_ShoReLog is on it means that RecoveryPro updated something that needed to be restarted so rather than kill the app we just re-Load the login form New 3/18018
            If p_shoReLog = 1 Then
                ' Re-log path: clears the flag so the next shutdown ends normally. It then
                ' disposes every connection and reopens the login form instead of ending the
                ' process.
                p_shoReLog = 0
                n_OleDbConnection.Dispose()
                n_OleDbConnectionBK.Dispose()
                n_OleDbConnectionU.Dispose()
                n_OleDbConnectionOnline1.Dispose()
                n_OleDbConnectionOnline2.Dispose()
                n_OleDbConnectionOnline3.Dispose()
                n_OleDbConnectionOnline4.Dispose()
                n_OleDbConnectionOnline5.Dispose()
                n_OleDbConnectionW.Dispose()
                ' Leaving here skips the second sync-ID release, the update download and End, so
                ' the application keeps running with the login form.
                frmRPLogin.Show()
                Exit Sub
            End If
        End If
        ' On the normal path, SyncID is blanked a second time with the same three-attempt rule.
        ' When the skip flag is set, this is the only release that runs.
        Try
            'May want to delete the SyncID from the SyncIDTable for the ControllerID - Seems it got locked waiting to do some disk writing.
            strSQL = "UPDATE SyncIDTable SET SyncID = ''" & ";"
            If n_OleDbConnectionW.State = ConnectionState.Broken Then n_OleDbConnectionW.Close()
            If n_OleDbConnectionW.State = ConnectionState.Closed Then n_OleDbConnectionW.Open()
            Try
                n_cmndW.CommandText = strSQL
                n_cmndW.ExecuteNonQuery()
            Catch excepSync As Exception
                Thread.Sleep(p_shoTimer) 'Give the users one second more to finish before swooping in if they don't.
                Try
                    n_cmndW.CommandText = strSQL
                    n_cmndW.ExecuteNonQuery()
                Catch excepSync4 As Exception
                    Thread.Sleep(p_shoTimer) 'Give the users one second more to finish before swooping in if they don't.
                    Try
                        n_cmndW.CommandText = strSQL
                        n_cmndW.ExecuteNonQuery()
                    Catch excepSync5 As Exception
                        MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excepSync5.Message & Space(3) & excepSync5.StackTrace & Space(5) &
                              "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                    End Try
                End Try
            End Try
        Catch excep As Exception
            MsgBox("RecoveryPro - Shut Down Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & Space(5) & excep.Message & Space(3) & excep.StackTrace & Space(5) &
                   "Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
        End Try

        ' With the update flag set, the download address is handed to the shell before the End
        ' statement below stops the whole application.
        If p_shoDoUpdate = 1 Then
            Try
                ' The address is opened by its default handler. If starting it fails, the user is
                ' told and shutdown still ends.
                System.Diagnostics.Process.Start("http://www.vendor.example/downloads/update/update.exe")
                'exe file is one megabyte so it should take about a minute for most of us.
            Catch excepUpdate As Exception
                MsgBox("Unable to connect to the download at this time! You can select 'Updates' from the Admin tab at the top of the RecoveryPro main menu to try again!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            End Try
        End If
        End

    End Sub

    ''' <summary>
    ''' Binds values for the ? placeholders of the statement already in cmnd. The user name always
    ''' comes first; for online positions the OnlineID value comes second, matching how the
    ''' statements are built.
    ''' </summary>
    Private Sub SetUserParameters(ByVal cmnd As OleDbCommand, ByVal strUserNameValue As String, ByVal shoPos As Short)
        ' Each command is reused for many statements, so values from the previous statement are
        ' removed first. Otherwise extra values would stay attached and shift the positional
        ' binding.
        cmnd.Parameters.Clear()
        ' A Nothing user name is bound as an empty string, so the statement matches rows whose
        ' column holds an empty string.
        cmnd.Parameters.AddWithValue("UserName", If(strUserNameValue, ""))
        ' Positions 2 to 5 bind the online ID stored at the same index, also turned into an empty
        ' string when it is Nothing.
        If shoPos > 1 And shoPos < 6 Then
            cmnd.Parameters.AddWithValue("OnlineID", If(p_strOnlineID(shoPos), ""))
        End If
        ' Position 6 binds the company ID; position 1 adds no second value, since its statements
        ' have only one placeholder.
        If shoPos = 6 Then
            cmnd.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, "")) 'Note we are using the CompanyID from RecoveryProData for online ID here
        End If
    End Sub

    ''' <summary>
    ''' Quotes boolean literals in m_strSQL for online statements. Five passes, for "= TRUE", ",
    ''' TRUE", "= FALSE", ", FALSE" and "&lt;&gt; FALSE", each repeat until no unquoted match is
    ''' left. The search is case-insensitive, while the text around each match keeps its case.
    ''' </summary>
    Private Sub OnlineSQL()
        Dim shoPos As Short
        Do
            ' The inserted quote keeps a rewritten literal from matching again, so each loop ends
            ' once every bare match is replaced.
            shoPos = InStr(UCase(m_strSQL), "= TRUE")
            If shoPos > 0 Then
                ' Keeps the text before the match, inserts the quoted literal, and keeps what
                ' follows the six-character pattern. Left takes pos-1 characters and Right takes
                ' the total length minus pos minus 5.
                m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & "= 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 5)
            End If
        Loop Until shoPos = 0

        ' Same rewrite for a TRUE that follows a comma and space, also six characters.
        Do
            shoPos = InStr(UCase(m_strSQL), ", TRUE")
            If shoPos > 0 Then
                m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & ", 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 5)
            End If
        Loop Until shoPos = 0

        ' Seven-character pattern, so the tail is the total length minus pos minus 6. In "UPDATE
        ' Debtors SET Marked = FALSE WHERE …", the match is at 27: Left keeps 26 characters, and
        ' the tail starts after character 33.
        Do
            shoPos = InStr(UCase(m_strSQL), "= FALSE")
            If shoPos > 0 Then
                ' The result is "UPDATE Debtors SET Marked = 'FALSE' WHERE …"; searching again
                ' finds no unquoted "= FALSE", so the loop stops.
                m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & "= 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 6)
            End If
        Loop Until shoPos = 0

        ' Same rewrite for a FALSE that follows a comma and space, also seven characters long.
        Do
            shoPos = InStr(UCase(m_strSQL), ", FALSE")
            If shoPos > 0 Then
                m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & ", 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 6)
            End If
        Loop Until shoPos = 0

        ' Eight-character pattern, so the tail is the total length minus pos minus 7. "<> FALSE"
        ' does not contain "= FALSE", so the earlier pass leaves it for this one.
        Do
            shoPos = InStr(UCase(m_strSQL), "<> FALSE")
            If shoPos > 0 Then
                m_strSQL = Strings.Left(m_strSQL, shoPos - 1) & "<> 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPos - 7)
            End If
        Loop Until shoPos = 0

    End Sub
End Class
