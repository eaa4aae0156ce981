Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts TimerSync ticks up to 15 and is reset to 0 after each restart of RPSync.
    ''' </summary>
    Private m_shoAldenia As Short

    Private Sub GetAmountDue()

        ' This Sub gets the number of users and the number of accounts from 
        ' the Users and the Accounts tables respectively and sets up the 
        ' amount due across all online users and computes the amount due (in $)
        ' and sets that in the ProgramSettings (local) and RPSUsers (Online)
        ' tables.
        ' The amount of accounts is held in the global variable, p_shoMaxAccounts
        ' The amount of users is held in the global variable p_shoMaxUsers
        ' The amount due is placed in ProgramSettings and RPSUsers

        '   VARIABLE LIST 

        'strOpSystem             =   operating system on current computer
        'curAmountDue            =   the amount to be billed to the client 
        'intIndex                is  an index used as a counter
        'shoGuessTotalAccounts   =   number to be used to set amount of accounts in database
        'strSQL99                =   string used to hold SQL statement
        'shoNumUsers             =   number of total users (all licensed users in common database)
        'curTotalExtraUsers      =   amount of total dollars due for additional users
        'strProcessServe         =   does user have processserve?
        'strPICases              =   does user have PI cases
        'strLoanMod              =   does user have loan modules?

        Dim strSQL99, strOpSystem As String
        Dim curAmountDue, curTotalExtraUsers As Decimal
        Dim shoGuessTotalAccounts As Short
        Dim shoNumUsers As Short
        Dim strProcessServe, strPICases, strLoanMod As String
        Dim intIndex As Short

        strOpSystem = ""

        Try
            ' Any failure leaves strOpSystem empty. An NT version with major 5 or 6 and an
            ' unlisted minor number also leaves it empty, while any other unlisted major gives
            ' "Unknown".
            Select Case Environment.OSVersion.Platform
                Case PlatformID.Win32S
                    strOpSystem = "Win 3.1"
                Case PlatformID.Win32Windows
                    Select Case Environment.OSVersion.Version.Minor
                        Case 0
                            strOpSystem = "Win95"
                        Case 10
                            strOpSystem = "Win98"
                        Case 90
                            strOpSystem = "WinME"
                        Case Else
                            strOpSystem = "Unknown"
                    End Select
                Case PlatformID.Win32NT
                    Select Case Environment.OSVersion.Version.Major
                        Case 3
                            strOpSystem = "NT 3.51"
                        Case 4
                            strOpSystem = "NT 4.0"
                        Case 5
                            Select Case Environment.OSVersion.Version.Minor
                                Case 0
                                    strOpSystem = "Win2000"
                                Case 1
                                    strOpSystem = "WinXP"
                                Case 2
                                    strOpSystem = "Win2003"
                            End Select
                        Case 6
                            Select Case Environment.OSVersion.Version.Minor
                                Case 0
                                    strOpSystem = "Vista/Win2008Server"
                                Case 1
                                    strOpSystem = "Windows 7"
                            End Select
                        Case Else
                            strOpSystem = "Unknown"
                    End Select
                Case PlatformID.WinCE
                    strOpSystem = "Win CE"
            End Select
        Catch excError As Exception

        End Try

        ' Slots 1 to 5 of the online ID array are processed, and a blank ID skips its slot.
        ' m_lngAccountCount and the module flag arrays are read with the same index, so they need
        ' an upper bound of at least 5.
        For intIndex = 1 To 5
            If p_strOnlineID(intIndex) > "" Then
                'changes are here, 4-29-13, need to go thru all accounts to 
                'set amount due
                strSQL99 = "SELECT UserName FROM Users"
                If intIndex > 1 Then strSQL99 = strSQL99 & " WHERE OnlineID = ?"
                strSQL99 = strSQL99 & ";"
                Select Case intIndex
                    Case 1
                        If (m_Connection2.State = ConnectionState.Closed) Or (m_Connection2.State = ConnectionState.Broken) Then
                            GetConnection2()
                        End If
                        m_daDataAdapterUsers = New OleDb.OleDbDataAdapter(strSQL99, m_Connection2)
                    Case 2
                        If (m_ConnectionDB2.State = ConnectionState.Closed) Or (m_ConnectionDB2.State = ConnectionState.Broken) Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterUsers = New OleDb.OleDbDataAdapter(strSQL99, m_ConnectionDB2)
                    Case 3
                        If (m_ConnectionDB3.State = ConnectionState.Closed) Or (m_ConnectionDB3.State = ConnectionState.Broken) Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterUsers = New OleDb.OleDbDataAdapter(strSQL99, m_ConnectionDB3)
                    Case 4
                        If (m_ConnectionDB4.State = ConnectionState.Closed) Or (m_ConnectionDB4.State = ConnectionState.Broken) Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterUsers = New OleDb.OleDbDataAdapter(strSQL99, m_ConnectionDB4)
                    Case 5
                        If (m_ConnectionDB5.State = ConnectionState.Closed) Or (m_ConnectionDB5.State = ConnectionState.Broken) Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterUsers = New OleDb.OleDbDataAdapter(strSQL99, m_ConnectionDB5)
                End Select
                ' OleDb binds parameters by position to the "?" placeholders and does not match
                ' the name. Company 1 has no placeholder and gets no parameter, so its count
                ' covers every row in Users.
                If intIndex > 1 Then m_daDataAdapterUsers.SelectCommand.Parameters.AddWithValue("@OnlineID", p_strOnlineID(intIndex))

                ' The same DataTable is reused for each company. Clearing it keeps the previous
                ' company's rows out of this count.
                m_recSelectUsers.Clear()
                m_daDataAdapterUsers.Fill(m_recSelectUsers)
                shoNumUsers = m_recSelectUsers.Rows.Count
                ' The global user and account limits are taken only from company 1.
                If intIndex = 1 Then p_shoMaxUsers = m_recSelectUsers.Rows.Count
                ' Each test below overrides the one before it, so the thresholds must stay in
                ' ascending order. Counts are compared with "greater than", so exactly 25 accounts
                ' stays on the 25 tier. Example: 150 accounts gives tier 200; with the online flag
                ' set and 3 accounts the tier is 25.
                shoGuessTotalAccounts = 5
                If p_shoHasOnline = 1 And shoGuessTotalAccounts = 5 Then shoGuessTotalAccounts = 25
                If m_lngAccountCount(intIndex) > 5 Then shoGuessTotalAccounts = 25
                If m_lngAccountCount(intIndex) > 25 Then shoGuessTotalAccounts = 100
                If m_lngAccountCount(intIndex) > 100 Then shoGuessTotalAccounts = 200
                If m_lngAccountCount(intIndex) > 200 Then shoGuessTotalAccounts = 300
                If m_lngAccountCount(intIndex) > 300 Then shoGuessTotalAccounts = 400
                If m_lngAccountCount(intIndex) > 400 Then shoGuessTotalAccounts = 500
                If m_lngAccountCount(intIndex) > 500 Then shoGuessTotalAccounts = 600
                If m_lngAccountCount(intIndex) > 600 Then shoGuessTotalAccounts = 999
                ' Every tier the tests above can produce has an amount here, so curAmountDue is
                ' reset for each company. Example: tier 200 gives $15.
                If shoGuessTotalAccounts = 5 Then curAmountDue = 0
                If shoGuessTotalAccounts = 25 Then curAmountDue = 5
                If shoGuessTotalAccounts = 100 Then curAmountDue = 10
                If shoGuessTotalAccounts = 200 Then curAmountDue = 15
                If shoGuessTotalAccounts = 300 Then curAmountDue = 20
                If shoGuessTotalAccounts = 400 Then curAmountDue = 25
                If shoGuessTotalAccounts = 500 Then curAmountDue = 30
                If shoGuessTotalAccounts = 600 Then curAmountDue = 35
                If shoGuessTotalAccounts = 999 Then curAmountDue = 50
                If intIndex = 1 Then
                    p_shoMaxAccounts = shoGuessTotalAccounts
                    If shoNumUsers < 3 Then p_shoMaxUsers = 3
                    If p_shoFreeVersion = 1 Then p_shoMaxUsers = 1
                End If
                ' From here on shoNumUsers is at least 3, so NumberOfUsers and NumberLocalUsers
                ' are never below 3 even when fewer users exist. ActualUsers below still sends the
                ' real row count.
                If shoNumUsers < 3 Then shoNumUsers = 3
                curTotalExtraUsers = shoNumUsers - 3
                If curTotalExtraUsers < 0 Then curTotalExtraUsers = 0
                ' Extra users cost $5 each above three, but only on the 999 tier. Example: 7 users
                ' on that tier add 4 x 5 = $20 to the $50 base, giving $70.
                curTotalExtraUsers = curTotalExtraUsers * 5
                If shoGuessTotalAccounts <> 999 Then curTotalExtraUsers = 0
                curAmountDue = curAmountDue + curTotalExtraUsers
                If intIndex > 1 Then
                    ' Companies 2 to 5 add $5 per module here. Company 1 adds its modules below,
                    ' after its own overrides.
                    If p_shoHasProcessServe(intIndex) = 1 Then curAmountDue = curAmountDue + 5
                    If p_shoHasPICases(intIndex) = 1 Then curAmountDue = curAmountDue + 5
                    If p_shoHasLoanMod(intIndex) = 1 Then curAmountDue = curAmountDue + 5
                End If
                If intIndex = 1 Then
                    ' Order matters here. A free version zeroes the amount, then a 100-account
                    ' licence replaces it with $25 even when free, and module charges are added on
                    ' top of either. Example: the 100-account licence with process serving gives
                    ' $30.
                    If p_shoFreeVersion = 1 Then curAmountDue = 0
                    If p_shoAccounts100 = 1 Then curAmountDue = 25
                    If p_shoHasProcessServe(1) = 1 Then curAmountDue = curAmountDue + 5
                    If p_shoHasPICases(1) = 1 Then curAmountDue = curAmountDue + 5
                    If p_shoHasLoanMod(1) = 1 Then curAmountDue = curAmountDue + 5
                    'Update local copy first
                    strSQL99 = "UPDATE ProgramSettings SET NumberOfAccounts = '" & shoGuessTotalAccounts & "',"
                    strSQL99 = strSQL99 & " NumberOfUsers = '" & Trim(Str(shoNumUsers)) & "',"
                    strSQL99 = strSQL99 & " AmountDue = '" & FormatCurrency(curAmountDue) & "';"
                    If (m_Connection2.State = ConnectionState.Closed) Or (m_Connection2.State = ConnectionState.Broken) Then
                        GetConnection2()
                    End If
                    m_command2.CommandText = strSQL99
                    m_command2.ExecuteNonQuery()
                End If
                ' The $5 minimum applies only when the online flag is set. It is checked before
                ' the fixed ID amounts, so those amounts take precedence.
                If p_shoHasOnline = 1 And curAmountDue = 0 Then curAmountDue = 5 'make sure at least $5 gets charged
                If p_strOnlineID(intIndex) = p_strBrisanixID Then curAmountDue = 0
                If p_strOnlineID(intIndex) = p_strDalvoVoID Then curAmountDue = 10
                strProcessServe = "False"
                strPICases = "False"
                strLoanMod = "False"
                If p_shoHasProcessServe(intIndex) = 1 Then strProcessServe = "True"
                If p_shoHasPICases(intIndex) = 1 Then strPICases = "True"
                If p_shoHasLoanMod(intIndex) = 1 Then strLoanMod = "True"
                ' RPSUsers is updated only for online IDs longer than 20 characters and only when
                ' the internet flag is set. For companies 2 to 5 this method stores the amount
                ' nowhere else.
                If Len(p_strOnlineID(intIndex)) > 20 Then 'Update Online RPSUsers too
                    If p_shoHasInternet = 1 Then
                        strSQL99 = "UPDATE RPSUsers SET"
                        'amount due update code
                        strSQL99 = strSQL99 & " AmountDue = '" & FormatCurrency(curAmountDue) & "'"
                        '7/13/2013-begin code to update userinfo changed
                        strSQL99 = strSQL99 & ", InfoChanged = 'Y'"
                        '7/13/2013-end of code to update userinfo changed
                        strSQL99 = strSQL99 & ", NumberLocalUsers = '" & shoNumUsers & "'"
                        strSQL99 = strSQL99 & ", ActualUsers = '" & Trim(Str(m_recSelectUsers.Rows.Count)) & "'"
                        strSQL99 = strSQL99 & ", ProcessServe = '" & strProcessServe & "'"
                        strSQL99 = strSQL99 & ", PICases = '" & strPICases & "'"
                        strSQL99 = strSQL99 & ", LoanMod = '" & strLoanMod & "'"
                        ' The operating system is sent only for company 1.
                        If intIndex = 1 Then strSQL99 = strSQL99 & ", OpSystem = '" & strOpSystem & "'"
                        strSQL99 = strSQL99 & " WHERE CompanyID = ?;"
                        If (m_Connection4.State = ConnectionState.Closed) Or (m_Connection4.State = ConnectionState.Broken) Then
                            GetConnection4()
                        End If
                        m_command4.CommandText = strSQL99
                        ' m_command4 is shared, so its parameters are cleared before this
                        ' statement and again after it runs. This leaves no stale CompanyID for
                        ' the next use.
                        m_command4.Parameters.Clear()
                        m_command4.Parameters.AddWithValue("@CompanyID", p_strOnlineID(intIndex))
                        m_command4.ExecuteNonQuery()
                        m_command4.Parameters.Clear()
                    End If
                End If
            End If
        Next

    End Sub

    Private Sub GetConnectionDB1()

        ' This Sub establishes the ADO Connection object to the database, tries
        ' ten times before giving up and telling user to try again later.
        Dim shoTries As Short
        ' Resume reruns the failed statement with no delay. After ten failures the user is asked
        ' what to do. shoTries is not reset, so after a Yes every further failure asks again at
        ' once.
        On Error GoTo L0
        ' OleDbConnection.Open throws unless the state is Closed, so a Broken connection is closed
        ' first.
        If m_ConnectionDB1.State = ConnectionState.Broken Then
            m_ConnectionDB1.Close()
        End If
        If m_ConnectionDB1.State = ConnectionState.Closed Then
            m_ConnectionDB1.Open()
        End If
        Exit Sub

L0:
        shoTries = shoTries + 1
        If shoTries < 10 Then Resume
        Cursor.Current = Cursors.Default
        Dim strMessage1 As String = "Online server is busy. Do you want to try to reconnect?"
        Dim strTitle1 As String = "Server Busy - Retry?"
        Dim shoStyle1 As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical
        Dim shoResponse1 As MsgBoxResult
        shoResponse1 = MsgBox(strMessage1, shoStyle1, strTitle1)
        If shoResponse1 = MsgBoxResult.No Then
            'Have user try again later
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            ' These flags are set before Me.Close, so they already hold while the form closes.
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
            Exit Sub
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If

    End Sub

    Private Sub GetConnectionDB2()

        ' This Sub establishes the ADO Connection object to the database, tries
        ' ten times before giving up and telling user to try again later.
        Dim shoTries As Short
        ' Same retry rules as GetConnectionDB1: Resume reruns the failed statement, and after ten
        ' failures every further failure prompts.
        On Error GoTo L0
        If m_ConnectionDB2.State = ConnectionState.Broken Then
            m_ConnectionDB2.Close()
        End If
        If m_ConnectionDB2.State = ConnectionState.Closed Then
            m_ConnectionDB2.Open()
        End If
        Exit Sub

L0:
        shoTries = shoTries + 1
        If shoTries < 10 Then Resume
        Cursor.Current = Cursors.Default
        Dim strMessage2 As String = "Online server is busy. Do you want to try to reconnect?"
        Dim strTitle2 As String = "Server Busy - Retry?"
        Dim shoStyle2 As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical
        Dim shoResponse2 As MsgBoxResult
        shoResponse2 = MsgBox(strMessage2, shoStyle2, strTitle2)
        If shoResponse2 = MsgBoxResult.No Then
            'Have user try again later
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
            Exit Sub
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If

    End Sub

    Private Sub GetConnectionDB3()

        ' This Sub establishes the ADO Connection object to the database, tries
        ' ten times before giving up and telling user to try again later.
        Dim shoTries As Short
        ' Same retry rules as GetConnectionDB1: Resume reruns the failed statement, and after ten
        ' failures every further failure prompts.
        On Error GoTo L0
        If m_ConnectionDB3.State = ConnectionState.Broken Then
            m_ConnectionDB3.Close()
        End If
        If m_ConnectionDB3.State = ConnectionState.Closed Then
            m_ConnectionDB3.Open()
        End If
        Exit Sub

L0:
        shoTries = shoTries + 1
        If shoTries < 10 Then Resume
        Cursor.Current = Cursors.Default
        Dim strMessage3 As String = "Online server is busy. Do you want to try to reconnect?"
        Dim strTitle3 As String = "Server Busy - Retry?"
        Dim shoStyle3 As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical
        Dim shoResponse3 As MsgBoxResult
        shoResponse3 = MsgBox(strMessage3, shoStyle3, strTitle3)
        If shoResponse3 = MsgBoxResult.No Then
            'Have user try again later
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
            Exit Sub
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If

    End Sub

    Private Sub GetConnectionDB4()

        ' This Sub establishes the ADO Connection object to the database, tries
        ' ten times before giving up and telling user to try again later.
        Dim shoTries As Short
        ' Same retry rules as GetConnectionDB1: Resume reruns the failed statement, and after ten
        ' failures every further failure prompts.
        On Error GoTo L0
        If m_ConnectionDB4.State = ConnectionState.Broken Then
            m_ConnectionDB4.Close()
        End If
        If m_ConnectionDB4.State = ConnectionState.Closed Then
            m_ConnectionDB4.Open()
        End If
        Exit Sub

L0:
        shoTries = shoTries + 1
        If shoTries < 10 Then Resume
        Cursor.Current = Cursors.Default
        Dim strMessage4 As String = "Online server is busy. Do you want to try to reconnect?"
        Dim strTitle4 As String = "Server Busy - Retry?"
        Dim shoStyle4 As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical
        Dim shoResponse4 As MsgBoxResult
        shoResponse4 = MsgBox(strMessage4, shoStyle4, strTitle4)
        If shoResponse4 = MsgBoxResult.No Then
            'Have user try again later
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
            Exit Sub
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If

    End Sub

    Private Sub GetConnectionDB5()

        ' This Sub establishes the ADO Connection object to the database, tries
        ' ten times before giving up and telling user to try again later.
        Dim shoTries As Short
        ' Same retry rules as GetConnectionDB1: Resume reruns the failed statement, and after ten
        ' failures every further failure prompts.
        On Error GoTo L0
        If m_ConnectionDB5.State = ConnectionState.Broken Then
            m_ConnectionDB5.Close()
        End If
        If m_ConnectionDB5.State = ConnectionState.Closed Then
            m_ConnectionDB5.Open()
        End If
        Exit Sub

L0:
        shoTries = shoTries + 1
        If shoTries < 10 Then Resume
        Cursor.Current = Cursors.Default
        Dim strMessage1 As String = "Online server is busy. Do you want to try to reconnect?"
        Dim strTitle1 As String = "Server Busy - Retry?"
        Dim shoStyle1 As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical
        Dim shoResponse1 As MsgBoxResult
        shoResponse1 = MsgBox(strMessage1, shoStyle1, strTitle1)
        If shoResponse1 = MsgBoxResult.No Then
            'Have user try again later
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
            Exit Sub
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If

    End Sub

    Private Sub GetConnectionW()

        ' This Sub establishes the ADO Connection object to the database, tries
        ' ten times before giving up and telling user to try again later.

        Dim shoTries As Short

        ' Resume reruns the failed statement. shoTries is not reset, so after a Yes every further
        ' failure prompts again at once.
        On Error GoTo L0
        If m_ConnectionW.State = ConnectionState.Broken Then
            m_ConnectionW.Close()
        End If
        If m_ConnectionW.State = ConnectionState.Closed Then
            m_ConnectionW.Open()
        End If
        ' A wait cursor set by a retry is cleared here on success. The online connection methods
        ' leave the cursor as it is.
        Cursor.Current = Cursors.Default
        Exit Sub

L0:
        shoTries = shoTries + 1
        If shoTries < 10 Then Resume
        'try to reconnect 10 times before giving up
        Cursor.Current = Cursors.Default
        Dim strMessage As String = "Your local server is busy. Do you want to try to reconnect?"
        Dim strTitle As String = "Server Busy - Retry?"
        Dim shoStyle As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical
        Dim shoResponse As MsgBoxResult
        'Try to reconnect first
        shoResponse = MsgBox(strMessage, shoStyle, strTitle)
        If shoResponse = MsgBoxResult.No Then
            'Have user try again later
            MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
            Exit Sub
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If

    End Sub

    Private Sub TimerSync_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSync.Tick

        ' This Sub controls the sync process.  First, it displays the sync
        ' status and record status on the form.  Second, when RPSync has not
        ' updated its sync time for more than two minutes, it kills any
        ' running RPSync and starts it again.  Last, it writes RecoveryPro's
        ' own time to the SyncIDTable.
        ' p_strCompanyID    = CompanyTable's Companyid field value

        '   VARIABLE LIST

        'strSQL99       = SQL statement.
        'lngMinutes     = the number of minutes since the last sync time.
        'p_Programs     = array of running processes.
        'dteSyncTime    = time from SyncIDTable of last Sync time.
        'dteToday       = todays' date/time.
        'm_shoWhereToGo = Set to 1 to start RPSync.
        'strSyncStatus  = SyncStatus field of the SyncIDTable.
        'strRecordStatus = RecordStatus field of the SyncIDTable.
        'intWhichProgram = an incrementer.
        'dteLocalTime   = the lastsync time from the SyncIDTable.

        Dim strSyncStatus As String
        Dim strRecordStatus As String
        Dim strSQL99 As String
        Dim intWhichProgram As Short
        Dim lngMinutes As Long
        Dim p_Programs() As Process
        Dim dteSyncTime, dteToday As Date
        Dim dteLocalTime As String
        Dim strProcessName As String

        ' The timer stays off for the whole tick, which can block for seconds in Sleep calls and
        ' message boxes. Ticks therefore cannot pile up or run nested, and the timer is turned
        ' back on at the end.
        TimerSync.Enabled = False

        strSyncStatus = ""
        strRecordStatus = ""
        strProcessName = "RPSync"
        ' The process list is taken at the start of the tick, before the query and any sleeps.
        p_Programs = Process.GetProcesses

        ' dteSyncTime starts as Now, so a missing row or an empty SyncTime gives zero minutes and
        ' never triggers a restart.
        dteToday = Now
        dteSyncTime = Now

        'Query SyncIDTable in the Server for last Sync time 
        strSQL99 = "SELECT SyncStatus, SyncTime, RecordStatus FROM SyncIDTable;"
        If (m_ConnectionW.State = ConnectionState.Closed) Or (m_ConnectionW.State = ConnectionState.Broken) Then
            GetConnectionW()
        End If
        Try
            m_daDataAdapterSync99 = New OleDb.OleDbDataAdapter(strSQL99, m_ConnectionW)
            ' The table is cleared before each attempt. If all three attempts fail it stays empty
            ' and both labels are blanked.
            m_recSelectSync99.Clear()
            m_daDataAdapterSync99.Fill(m_recSelectSync99)
        Catch excError As Exception
            ' Thread.Sleep takes milliseconds and runs on the UI thread. Example: with p_shoTimer
            ' = 1000, each retry waits 2 seconds, up to 4 seconds per tick.
            System.Threading.Thread.Sleep(p_shoTimer * 2)
            Try
                m_daDataAdapterSync99 = New OleDb.OleDbDataAdapter(strSQL99, m_ConnectionW)
                m_recSelectSync99.Clear()
                m_daDataAdapterSync99.Fill(m_recSelectSync99)
            Catch excError2 As Exception
                System.Threading.Thread.Sleep(p_shoTimer * 2)
                Try
                    m_daDataAdapterSync99 = New OleDb.OleDbDataAdapter(strSQL99, m_ConnectionW)
                    m_recSelectSync99.Clear()
                    m_daDataAdapterSync99.Fill(m_recSelectSync99)
                Catch excError3 As Exception
                    MsgBox("Unable to Read Sync times in TimerSync Tick Event")
                End Try
            End Try
        End Try

        If m_recSelectSync99.Rows.Count > 0 Then
            strSyncStatus = Trim(m_recSelectSync99.Rows(0).Item("SyncStatus").ToString)
            dteLocalTime = Trim(m_recSelectSync99.Rows(0).Item("SyncTime").ToString)
            strRecordStatus = Trim(m_recSelectSync99.Rows(0).Item("RecordStatus").ToString)
            ' The text is converted to Date using the current culture's date format.
            If dteLocalTime > "" Then dteSyncTime = dteLocalTime
        End If

        lblSync.Text = strSyncStatus
        lblRecord.Text = strRecordStatus

        ' The counter stops at 15 and the restart check needs more than 10. The first 10 ticks
        ' after start-up, or after a restart, therefore never restart RPSync.
        If m_shoAldenia < 15 Then m_shoAldenia = m_shoAldenia + 1

        If m_shoAldenia > 10 Then
            'Get number of minutes since dteSyncTime 
            'and dteToday
            Try
                ' DateDiff with DateInterval.Minute counts minute boundaries crossed, not whole
                ' minutes elapsed. A failed calculation is treated as 3 minutes, which forces a
                ' restart.
                lngMinutes = DateDiff(DateInterval.Minute, dteSyncTime, dteToday)
            Catch excError As Exception
                lngMinutes = 3
            End Try

            'Stop if syncing did not stop between 
            'SyncTimer Ticks
            If lngMinutes > 2 Then
                For intWhichProgram = 0 To p_Programs.GetUpperBound(0)
                    If p_Programs(intWhichProgram).ProcessName = strProcessName Then
                        ' Every process named RPSync is killed; the match is on the name without
                        ' the .exe extension.
                        p_Programs(intWhichProgram).Kill()
                    End If
                Next
                'Allow Kill command to fully purge RPSync from memory
                Call System.Threading.Thread.Sleep(p_shoTimer)
                'Set aldenia = 0 to start counting minutes again
                m_shoAldenia = 0
                'Just restart RPSync, don't change anything
                If p_strCompanyID <> p_strBrisanixID Then
                    Try
                        ' m_shoWhereToGo is set to 1 before the start and put back to 0 if the
                        ' start fails.
                        m_shoWhereToGo = 1
                        If p_shoBrisanixTest = 0 Then
                            Process.Start("C:\RecoveryPro\Application\Application Files\RPSync_1_0_0_0\RPSync.exe")
                        Else
                            Process.Start("F:\RecoveryPro\RPSync.exe")
                        End If
                    Catch excError As Exception
                        MsgBox("There was an error starting RPSync.exe. Please contact customer support!", MsgBoxStyle.Information)
                        m_shoWhereToGo = 0
                    End Try
                End If
                If p_strCompanyID = p_strBrisanixID Then
                    MsgBox("Brisanix - RPSync stopped responding and is now restarting.   lngMinutes = " & lngMinutes & "      dteSyncTime = " & dteSyncTime & "     dteToday = " & dteToday & "      strRecordStatus = " & strRecordStatus)
                    Try
                        m_shoWhereToGo = 1
                        Process.Start("F:\RecoveryPro\RPSync.exe")
                    Catch excError As Exception
                        MsgBox("There was an error starting RPSync.exe. Please contact customer support!", MsgBoxStyle.Information)
                        m_shoWhereToGo = 0
                    End Try
                End If
            End If
        End If

        'Use this time to update RecoveryPro's Sync time
        dteToday = Now
        ' RPTime is written on every tick, even when the read above failed. The date is turned
        ' into text using the current culture.
        strSQL99 = "UPDATE SyncIDTable SET RPTime = '" & dteToday & "';"
        If (m_ConnectionW.State = ConnectionState.Closed) Or (m_ConnectionW.State = ConnectionState.Broken) Then
            GetConnectionW()
        End If

        m_commandW.CommandText = strSQL99

        Try
            m_commandW.ExecuteNonQuery()
        Catch excError As Exception

            System.Threading.Thread.Sleep(p_shoTimer * 2)
            Try
                m_commandW.CommandText = strSQL99
                m_commandW.ExecuteNonQuery()
            Catch excError2 As Exception
                System.Threading.Thread.Sleep(p_shoTimer * 2)
                Try
                    m_commandW.CommandText = strSQL99
                    m_commandW.ExecuteNonQuery()
                Catch excError3 As Exception
                    MsgBox("Unable to update RecoveryPro's Sync Time")
                End Try
            End Try
        End Try

        TimerSync.Enabled = True
        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub cmdReLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReLog.Click

        'Warn user if user requests screen to re-log on as a different user

        Dim strMessage As String = "Are You Sure You Want To Switch Users?"
        Dim strTitle As String = "Switch Users?"
        ' DefaultButton2 makes No the default, so pressing Enter does not switch users.
        Dim shoStyle As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2
        Dim shoResponse As MsgBoxResult
        shoResponse = MsgBox(strMessage, shoStyle, strTitle)
        If shoResponse = MsgBoxResult.Yes Then
            ' p_shoReLog is set before Close, so it is already 1 while the form closes.
            p_shoReLog = 1
            Me.Close()
            Exit Sub
        Else
            Exit Sub
        End If

    End Sub

    Private Sub cmdOrphaned_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOrphaned.Click

        ' This Sub populates the listbox with all orphaned records
        '
        ' VARIABLE LIST
        ' p_strLastList     The global variable that holds the last searched list 
        '
        Cursor.Current = Cursors.WaitCursor
        p_strLastList = "orphaned"
        Populate_Main()
        Cursor.Current = Cursors.Default
        Exit Sub

    End Sub

    Private Sub TimerUser_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUser.Tick
        ' The timer is off while UserTimer and DoEvents run, so DoEvents cannot start a nested
        ' tick. It is turned back on last.
        TimerUser.Enabled = False
        UserTimer()
        System.Windows.Forms.Application.DoEvents()
        TimerUser.Enabled = True
    End Sub


End Class
