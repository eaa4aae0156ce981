' Opens and re-opens the login form's OleDb connections and fills a pick list of companies from
' the online connection. Each GetConnection routine checks its connection's State, closes it if
' Broken, and opens it if Closed. If that fails, an On Error handler retries the failing statement
' with Resume several times without asking, then shows a Yes/No prompt. Declining ends the
' program, closes the form, or just clears a flag, depending on the routine. PopulateList relies
' on GetConnection4, which records its outcome in ProgramSettings through m_command2 and so may
' open connection 2 first. Double-clicking a list entry splits the company from its ID and fills
' the login fields.
Imports System.Data.OleDb
Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form
#Disable Warning IDE1006 ' Naming Styles

#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' Rebuilds lstMain from every RPSUsers row whose OnlineID equals its CompanyID. The list is
    ''' cleared first, so if the online connection cannot be opened the user is left with an empty
    ''' list rather than stale entries.
    ''' </summary>
    Private Sub PopulateList()
        Cursor.Current = Cursors.WaitCursor
        lstMain.Items.Clear()
        Dim l_lngTotalRemoves As Long
        Dim l_strSQL As String
        l_strSQL = "SELECT CompanyContact, OnlineID FROM RPSUsers"
        l_strSQL = l_strSQL & " WHERE OnlineID = CompanyID;"
        ' Only a Closed or Broken connection is handed to GetConnection4. The state is checked
        ' again afterwards because GetConnection4 can return without opening, for example when the
        ' user answers No to its retry prompt.
        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4()
            If m_Connection4.State <> ConnectionState.Open Then
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
        End If
        ' A new adapter is built on each call. m_recSelect is shared with other code, so it is
        ' cleared before Fill; otherwise rows from an earlier fill would be listed twice.
        m_daDataAdapter = New OleDbDataAdapter(l_strSQL, m_Connection4)
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)
        If m_recSelect.Rows.Count > 0 Then
            Dim l_lngCounter As Long
            Dim l_strCompany As String
            Dim l_strOnlineID As String
            Dim l_Control As Object
            ' Each entry is "company, ten spaces, #, ID"; for company "Acme" and ID "42" the text
            ' is "Acme          #42". lstMain_MouseDoubleClick splits on the last "#", so this
            ' layout must stay in step with that handler.
            For l_lngCounter = 0 To m_recSelect.Rows.Count - 1
                l_strOnlineID = Trim(CStr(m_recSelect.Rows(l_lngCounter)("OnlineID").ToString))
                l_strCompany = Trim(CStr(m_recSelect.Rows(l_lngCounter)("CompanyContact").ToString))
                lstMain.Items.Add(l_strCompany & Space(10) & "#" & l_strOnlineID)
            Next l_lngCounter
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns the double-clicked entry back into its ID and company name and prepares the login
    ''' fields. A negative SelectedIndex means nothing is selected, and the handler does nothing.
    ''' </summary>
    Private Sub lstMain_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstMain.MouseDoubleClick
        If lstMain.SelectedIndex <= -1 Then
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim l_strTemp2 As String
        Dim l_strTemp As String
        l_strTemp = lstMain.Text
        ' Each pass drops everything up to and including the first "#", so the loop ends with the
        ' text after the last "#". For "Acme          #42" (length 17, "#" at position 15), Right
        ' keeps 17 - 15 = 2 characters, giving "42". A "#" inside a company name is therefore kept
        ' with the name.
        While InStr(l_strTemp, "#") <> 0
            l_strTemp = Microsoft.VisualBasic.Right(l_strTemp, Len(l_strTemp) - InStr(l_strTemp, "#"))
        End While
        ' Removes the ID and its "#" from the end: 17 - 2 - 1 = 14 characters remain, "Acme" plus
        ' ten spaces, which Trim reduces to "Acme".
        l_strTemp2 = Trim(Microsoft.VisualBasic.Left(lstMain.Text, Len(lstMain.Text) - Len(l_strTemp) - 1))
        txtMasterID.Text = Trim(l_strTemp)
        lblCompany4.Text = Trim(l_strTemp2)
        ' A default user name is filled in, the password is cleared, and both boxes are enabled so
        ' the user only has to type the password for the chosen company.
        txtUserName4.Text = "RPS-B"
        txtPassword4.Text = ""
        txtUserName4.Enabled = True
        txtPassword4.Enabled = True
        ' Clears the selection once its values have been copied out of the list.
        lstMain.SelectedIndex = -1
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Marks the link as visited and opens the manual page with the shell's default handler. Any
    ''' exception, such as having no program registered for web pages, is shown as a message and
    ''' does not propagate.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            LinkLabel1.LinkVisited = True
            System.Diagnostics.Process.Start("http://www.vendor-site.example/usermanual.html")
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the main local connection. When the connection is closed, its string is rebuilt from
    ''' three shared parts (base string, database path, password suffix), so a change to any of
    ''' those takes effect on the next reopen.
    ''' </summary>
    Private Sub GetConnection()
        On Error GoTo lbl_ConnectionBroken
        If m_Connection.State = ConnectionState.Broken Then
            m_Connection.Close()
        End If
        If m_Connection.State = ConnectionState.Closed Then
            m_Connection.ConnectionString = p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost
            m_Connection.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        ' The local counter is not reset when Resume jumps back, so it keeps counting across
        ' failures within one call. Failures 1 to 9 are retried silently, and the 10th brings up
        ' the prompt.
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        ' Resume re-runs the statement that raised the error, which may be the Close, the string
        ' assignment or the Open, not necessarily the start of the routine.
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            ' After the user answers Yes the counter is not reset. It is already at 10 or more, so
            ' each later failure in this call prompts again at once instead of retrying silently.
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your local database (local main). RecoveryPro will now close.", MsgBoxStyle.Critical)
                ' These are set before Me.Close() so they already hold when the form's closing
                ' events run. The application is then ended outright, so the caller does not
                ' carry on.
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
                End
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same retry scheme as GetConnection: nine silent retries, then a prompt, and the program ends
    ''' if the user declines. It opens m_Connection1 with whatever ConnectionString that connection
    ''' already holds, so the string must be set before the first call.
    ''' </summary>
    Private Sub GetConnection1()
        On Error GoTo lbl_ConnectionBroken
        If m_Connection1.State = ConnectionState.Broken Then
            m_Connection1.Close()
        End If
        If m_Connection1.State = ConnectionState.Closed Then
            m_Connection1.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("There was a problem finding the RecoveryProBK.mdb (backup) database. See preferences for options or contact support. RecoveryPro will now shut down.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
                End
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens m_Connection2 with its existing ConnectionString, using the
    ''' nine-silent-retries-then-prompt scheme. GetConnection4 calls this before writing to
    ''' ProgramSettings, so declining here ends the program even in the middle of that routine.
    ''' </summary>
    Private Sub GetConnection2()
        On Error GoTo lbl_ConnectionBroken
        If m_Connection2.State = ConnectionState.Broken Then
            m_Connection2.Close()
        End If
        If m_Connection2.State = ConnectionState.Closed Then
            m_Connection2.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your local database (local 2). RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
                End
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens m_Connection3 with its existing ConnectionString, using the same retry scheme and the
    ''' same end-of-program path as GetConnection2.
    ''' </summary>
    Private Sub GetConnection3()
        On Error GoTo lbl_ConnectionBroken
        If m_Connection3.State = ConnectionState.Broken Then
            m_Connection3.Close()
        End If
        If m_Connection3.State = ConnectionState.Closed Then
            m_Connection3.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your local database (local 3). RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
                End
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the online connection and records the result in ProgramSettings.Conn4Open. On success
    ''' the column is set to '0'. When the user declines to retry, the stored count is increased
    ''' instead, and the form is closed once that count reaches 8.
    ''' </summary>
    Private Sub GetConnection4()
        Cursor.Current = Cursors.WaitCursor
        On Error GoTo lbl_ConnectionBroken
        If m_Connection4.State = ConnectionState.Broken Then
            m_Connection4.Close()
        End If
        If m_Connection4.State = ConnectionState.Closed Then
            m_Connection4.Open()
        End If
        Dim l_strSQL As String
        ' Runs only after the Open has succeeded, so the stored count of declined attempts goes
        ' back to zero. It goes through connection 2, which is opened first if it is closed or
        ' broken.
        l_strSQL = "UPDATE ProgramSettings SET Conn4Open = '0';"
        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
            GetConnection2()
        End If
        m_command2.CommandText = l_strSQL
        m_command2.ExecuteNonQuery()
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Cursor.Current = Cursors.WaitCursor
        Dim permanent_tries As Short
        Dim l_shoOnline As Short
        ' The error counter persists across Resume within one call. Failures 1, 2 and 3 all resume
        ' (the two branches do the same thing), and the 4th failure prompts.
        permanent_tries = permanent_tries + 1
        If permanent_tries < 2 Then
            Resume
        ElseIf permanent_tries < 4 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                ' Declining marks the session as having no internet. The application is not ended
                ' here, so control returns to the caller with m_Connection4 still not open.
                p_shoHasInternet = 0
                ' Val turns the stored text into a number, and text that is not numeric gives 0.
                ' m_strConn4Open is only read in this routine, so it must already hold the value
                ' loaded from ProgramSettings.
                l_shoOnline = Val(m_strConn4Open)
                ' From 8 up the form is closed with the exit flags set. Below that the count is
                ' increased and written back; for example, a stored "3" becomes '4'.
                If l_shoOnline >= 8 Then
                    MsgBox("You need an internet connection to run RecoveryPro (online 4)!", MsgBoxStyle.Critical)
                    m_shoWhereToGo = 0
                    m_shoSkipShutDown = 1
                    Me.Close()
                Else
                    l_shoOnline = l_shoOnline + 1
                    l_strSQL = "UPDATE ProgramSettings SET Conn4Open = '"
                    ' Str puts a leading space before a positive number (" 4"), so Trim is needed
                    ' for the column to hold "4".
                    l_strSQL = l_strSQL & Trim(Str(l_shoOnline)) & "';"
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
                        GetConnection2()
                    End If
                    m_command2.CommandText = l_strSQL
                    m_command2.ExecuteNonQuery()
                End If
            Else
                Cursor.Current = Cursors.WaitCursor
                ' Answering Yes sets the counter back to zero, so the next three failures are
                ' again retried silently before another prompt. The connection string is reset
                ' from p_strOnlinePath4 before the failing statement is re-run.
                permanent_tries = 0
                If m_Connection4.State = ConnectionState.Open Then
                    m_Connection4.Close()
                End If
                If m_Connection4.State = ConnectionState.Open Then
                    m_Connection4.Close()
                End If
                m_Connection4.ConnectionString = p_strOnlinePath4
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the first optional online database. An empty path means no such database is
    ''' configured: p_shoHasOnline is cleared and the routine returns without touching the
    ''' connection.
    ''' </summary>
    Private Sub GetConnectionDB1()
        If p_strOnlinePathDB1 = "" Then
            p_shoHasOnline = 0
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionDB1.State = ConnectionState.Broken Then
            m_ConnectionDB1.Close()
        End If
        If m_ConnectionDB1.State = ConnectionState.Closed Then
            m_ConnectionDB1.ConnectionString = p_strOnlinePathDB1
            m_ConnectionDB1.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        ' Failures 1 and 2 are retried silently.
        If permanent_tries < 3 Then
            Resume
        Else
            ' When m_shoRPSOnlineDB1 is positive, the third failure closes the connection and
            ' reassigns its string from p_strOnlinePathDB1, and failures 3 to 5 are still resumed,
            ' so the prompt first comes at failure 6. When it is zero or negative, the prompt
            ' comes at failure 3.
            If m_shoRPSOnlineDB1 > 0 Then
                If permanent_tries = 3 Then
                    Select Case m_shoRPSOnlineDB1
                        Case 1
                        Case 2
                        Case 3
                    End Select
                    If m_ConnectionDB1.State = ConnectionState.Broken Then
                        m_ConnectionDB1.Close()
                    End If
                    If m_ConnectionDB1.State = ConnectionState.Open Then
                        m_ConnectionDB1.Close()
                    End If
                    m_ConnectionDB1.ConnectionString = p_strOnlinePathDB1
                End If
                If permanent_tries < 6 Then
                    Resume
                End If
            End If
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            ' Declining only clears p_shoHasOnline and returns, so the program continues without
            ' this database. After a Yes the counter is not reset, and any later failure in the
            ' same call prompts straight away.
            If l_ans = MsgBoxResult.No Then
                p_shoHasOnline = 0
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the second optional online database from p_strOnlinePathDB2, using the same retry
    ''' counts as GetConnectionDB1. The Broken check runs before On Error is armed, so an exception
    ''' from that Close goes to the caller instead of this handler.
    ''' </summary>
    Private Sub GetConnectionDB2()
        Cursor.Current = Cursors.WaitCursor
        If m_ConnectionDB2.State = ConnectionState.Broken Then
            m_ConnectionDB2.Close()
        End If
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionDB2.State = ConnectionState.Closed Then
            m_ConnectionDB2.ConnectionString = p_strOnlinePathDB2
            m_ConnectionDB2.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 3 Then
            Resume
        Else
            If m_shoRPSOnlineDB2 > 0 Then
                If permanent_tries = 3 Then
                    Select Case m_shoRPSOnlineDB2
                        Case 1
                        Case 2
                        Case 3
                    End Select
                    If m_ConnectionDB2.State = ConnectionState.Broken Then
                        m_ConnectionDB2.Close()
                    End If
                    If m_ConnectionDB2.State = ConnectionState.Open Then
                        m_ConnectionDB2.Close()
                    End If
                    m_ConnectionDB2.ConnectionString = p_strOnlinePathDB2
                End If
                If permanent_tries < 6 Then
                    Resume
                End If
            End If
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            ' Declining shows which named database failed and returns with the connection not
            ' open. No flag is changed and the program keeps running, so the caller must check the
            ' State itself.
            If l_ans = MsgBoxResult.No Then
                MsgBox("You are having a problem connecting to: " & p_strOnlineName1 & " (online db2)!", MsgBoxStyle.Critical)
                Cursor.Current = Cursors.Default
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the third optional online database from p_strOnlinePathDB3, with two silent retries
    ''' and three more when m_shoRPSOnlineDB3 is positive, then a prompt. Declining names
    ''' p_strOnlineName2 in the message and returns with the connection unopened.
    ''' </summary>
    Private Sub GetConnectionDB3()
        Cursor.Current = Cursors.WaitCursor
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionDB3.State = ConnectionState.Broken Then
            m_ConnectionDB3.Close()
        End If
        If m_ConnectionDB3.State = ConnectionState.Closed Then
            m_ConnectionDB3.ConnectionString = p_strOnlinePathDB3
            m_ConnectionDB3.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 3 Then
            Resume
        Else
            If m_shoRPSOnlineDB3 > 0 Then
                If permanent_tries = 3 Then
                    Select Case m_shoRPSOnlineDB3
                        Case 1
                        Case 2
                        Case 3
                    End Select
                    If m_ConnectionDB3.State = ConnectionState.Broken Then
                        m_ConnectionDB3.Close()
                    End If
                    If m_ConnectionDB3.State = ConnectionState.Open Then
                        m_ConnectionDB3.Close()
                    End If
                    m_ConnectionDB3.ConnectionString = p_strOnlinePathDB3
                End If
                If permanent_tries < 6 Then
                    Resume
                End If
            End If
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You are having a problem connecting to: " & p_strOnlineName2 & " (online db3)!", MsgBoxStyle.Critical)
                Cursor.Current = Cursors.Default
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the fourth optional online database from p_strOnlinePathDB4, using the same retry
    ''' counts and prompt as GetConnectionDB3. Declining reports p_strOnlineName3 and leaves the
    ''' program running.
    ''' </summary>
    Private Sub GetConnectionDB4()
        Cursor.Current = Cursors.WaitCursor
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionDB4.State = ConnectionState.Broken Then
            m_ConnectionDB4.Close()
        End If
        If m_ConnectionDB4.State = ConnectionState.Closed Then
            m_ConnectionDB4.ConnectionString = p_strOnlinePathDB4
            m_ConnectionDB4.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 3 Then
            Resume
        Else
            If m_shoRPSOnlineDB4 > 0 Then
                If permanent_tries = 3 Then
                    Select Case m_shoRPSOnlineDB4
                        Case 1
                        Case 2
                        Case 3
                    End Select
                    If m_ConnectionDB4.State = ConnectionState.Broken Then
                        m_ConnectionDB4.Close()
                    End If
                    If m_ConnectionDB4.State = ConnectionState.Open Then
                        m_ConnectionDB4.Close()
                    End If
                    m_ConnectionDB4.ConnectionString = p_strOnlinePathDB4
                End If
                If permanent_tries < 6 Then
                    Resume
                End If
            End If
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You are having a problem connecting to: " & p_strOnlineName3 & " (online db4)!", MsgBoxStyle.Critical)
                Cursor.Current = Cursors.Default
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the fifth optional online database from p_strOnlinePathDB5, using the same retry
    ''' counts and prompt as GetConnectionDB3. Declining reports p_strOnlineName4 and returns
    ''' without opening.
    ''' </summary>
    Private Sub GetConnectionDB5()
        Cursor.Current = Cursors.WaitCursor
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionDB5.State = ConnectionState.Broken Then
            m_ConnectionDB5.Close()
        End If
        If m_ConnectionDB5.State = ConnectionState.Closed Then
            m_ConnectionDB5.ConnectionString = p_strOnlinePathDB5
            m_ConnectionDB5.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 3 Then
            Resume
        Else
            If m_shoRPSOnlineDB5 > 0 Then
                If permanent_tries = 3 Then
                    Select Case m_shoRPSOnlineDB5
                        Case 1
                        Case 2
                        Case 3
                    End Select
                    If m_ConnectionDB5.State = ConnectionState.Broken Then
                        m_ConnectionDB5.Close()
                    End If
                    If m_ConnectionDB5.State = ConnectionState.Open Then
                        m_ConnectionDB5.Close()
                    End If
                    m_ConnectionDB5.ConnectionString = p_strOnlinePathDB5
                End If
                If permanent_tries < 6 Then
                    Resume
                End If
            End If
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You are having a problem connecting to: " & p_strOnlineName4 & " (online db5)!", MsgBoxStyle.Critical)
                Cursor.Current = Cursors.Default
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the history database, rebuilding its string from the shared base string, the history
    ''' path and the password suffix whenever the connection is closed. There are nine silent
    ''' retries, then a prompt.
    ''' </summary>
    Private Sub GetConnectionH()
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionH.State = ConnectionState.Broken Then
            m_ConnectionH.Close()
        End If
        If m_ConnectionH.State = ConnectionState.Closed Then
            m_ConnectionH.ConnectionString = p_strConnectionString & p_strRecoveryProPathH & p_strMainPassPost
            m_ConnectionH.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            ' Unlike GetConnection, this branch sets the exit flags and calls Me.Close but does
            ' not end the program, so control returns to the caller with the connection still
            ' closed.
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your history database (local history). RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens m_ConnectionM with its existing ConnectionString, using nine silent retries and then a
    ''' prompt. Declining closes the form with the exit flags set and then returns to the caller
    ''' instead of ending the program.
    ''' </summary>
    Private Sub GetConnectionM()
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionM.State = ConnectionState.Broken Then
            m_ConnectionM.Close()
        End If
        If m_ConnectionM.State = ConnectionState.Closed Then
            m_ConnectionM.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your local database (local M). RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens m_ConnectionW with its existing ConnectionString, using the same retry and decline
    ''' handling as GetConnectionM. After Me.Close the routine returns normally, so callers continue
    ''' to run.
    ''' </summary>
    Private Sub GetConnectionW()
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionW.State = ConnectionState.Broken Then
            m_ConnectionW.Close()
        End If
        If m_ConnectionW.State = ConnectionState.Closed Then
            m_ConnectionW.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your local database (local W). RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipShutDown = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
End Class
