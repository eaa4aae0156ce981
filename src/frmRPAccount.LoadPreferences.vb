Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs the first-show setup for the account screen. It loads five preference tables and the
    ''' Status table into the form's fields and controls, then colours the buttons. For an online
    ''' database (p_shoDataBase above 1) it closes the form instead of loading whenever
    ''' p_shoHasInternet is 0 at one of its checkpoints.
    ''' </summary>
    Private Sub DoOnShownOnce()
        ' Set before any early exit, so the flag reads 1 even when the form closes below for lack
        ' of a connection.
        m_shoOnShow = 1
        Dim l_strSQL As String
        Dim l_strActivate As String
        Dim l_shoIndex As Short
        Dim l_strLetter As String
        ' Only values above 1 take this branch. For 1 or anything lower, the timer is left
        ' untouched and loading starts at once with no connection test.
        If p_shoDataBase > 1 Then
            ' The timer is stopped while CheckInternet runs and is restarted only when a
            ' connection is found. If the form closes here, the timer stays off.
            TimerInternet.Enabled = False
            ' p_shoHasInternet is read straight after this call, so the decision below rests on
            ' the value CheckInternet leaves in it.
            CheckInternet()
            ' Only 0 counts as "no connection". Any non-zero value lets loading go on.
            If p_shoHasInternet = 0 Then
                ' The flag is set before Close() so it is already in place when the closing events
                ' run, since Close raises them synchronously.
                m_shoSkipClose = 1
                ' Exit Sub follows at once, so no query runs and no control is filled while the
                ' form is closing.
                Me.Close()
                Exit Sub
            Else
                ' This is the only place in the method that turns the timer back on. A local
                ' database never touches TimerInternet here.
                TimerInternet.Enabled = True
            End If
        End If
        ' Every preference query follows the same pattern. Build the SQL, pick the connection for
        ' p_shoDataBase, add the OnlineID parameter for online databases, then fill the shared
        ' m_recSelect table.
        l_strSQL = "SELECT PreferencesOther.* FROM PreferencesOther"
        ' The local database gets no WHERE clause and reads the whole table. Only its first row is
        ' used further down.
        If p_shoDataBase > 1 Then
            ' OleDb parameters are positional, so the single "?" is bound by order. The name
            ' passed to AddWithValue is not used for matching.
            l_strSQL = l_strSQL & " WHERE OnlineID = ?;"
        End If
        ' Values 1 to 5 select a connection. Any other value matches no case, so m_daDataAdapter
        ' keeps whatever adapter it held before.
        Select Case p_shoDataBase
            ' Case 1 uses m_Connection and GetConnection. Cases 2 to 5 each use their own numbered
            ' connection field and routine.
            Case 1
                ' Only a Closed or Broken connection is reopened. Any other state reuses the
                ' connection as it stands.
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    ' The adapter is built after this call. So whatever connection object
                    ' GetConnection leaves in m_Connection is the one the adapter, and therefore
                    ' Fill, works with.
                    GetConnection()
                End If
                ' A fresh adapter replaces the previous one for each query, with l_strSQL as its
                ' select text. Fill opens a closed connection itself and closes it again
                ' afterwards, and it leaves an already open connection open.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
            ' Cases 2 to 5 repeat the same steps: check the state, reopen, build the adapter. The
            ' same block is repeated for all six queries, so a change to one case usually belongs
            ' in every case of every query.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
        End Select
        ' The parameter can only be added after the Select Case, because the SelectCommand belongs
        ' to the adapter just created there.
        If p_shoDataBase > 1 Then
            ' p_strOnlineID is indexed by the database number, so each online database filters on
            ' its own ID.
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))
        End If
        ' m_recSelect is reused by every query in this method. Clearing its rows first makes
        ' Rows(0) below come from this table and not the previous one.
        m_recSelect.Clear()
        ' Clear removes rows but not columns. The columns of each table read earlier therefore
        ' stay in m_recSelect's schema. Any column the current query does not return reads as
        ' DBNull, and its ToString gives "".
        m_daDataAdapter.Fill(m_recSelect)
        Dim l_strState As String
        ' l_strStateName is not used for a state name here. It only holds the UserDefinedType text
        ' before Val converts it.
        Dim l_strStateName As String
        ' Only the first row is read. If the table has no rows, the state list, fees, paths,
        ' upload settings and user-defined values keep whatever they held before.
        If m_recSelect.Rows.Count > 0 Then
            ' The clear sits inside the row check. An empty table keeps the old state items, and a
            ' filled one replaces them instead of appending to them.
            cboStateName.Items.Clear()
            ' The leading blank entry lets the user leave the state unselected. Blank State1 to
            ' State4 values are skipped, so the list holds between one and five items.
            cboStateName.Items.Add("")
            ' A DBNull column turns into "" through ToString, so the test below drops it just like
            ' a blank or all-space value.
            l_strState = Trim(m_recSelect.Rows(0).Item("State1").ToString)
            ' Comparing with "" as greater-than is true for any non-empty string, so this works as
            ' a non-empty test after Trim.
            If l_strState > "" Then
                cboStateName.Items.Add(l_strState)
            End If
            l_strState = Trim(m_recSelect.Rows(0).Item("State2").ToString)
            If l_strState > "" Then
                cboStateName.Items.Add(l_strState)
            End If
            l_strState = Trim(m_recSelect.Rows(0).Item("State3").ToString)
            If l_strState > "" Then
                cboStateName.Items.Add(l_strState)
            End If
            l_strState = Trim(m_recSelect.Rows(0).Item("State4").ToString)
            If l_strState > "" Then
                cboStateName.Items.Add(l_strState)
            End If
            ' CShort throws on a blank or non-numeric value, so both fee columns must hold a
            ' number that fits in a Short. The Val calls further down return 0 for text like that
            ' instead.
            m_shoJCJudgmentFee = CShort(Trim(m_recSelect.Rows(0).Item("JCJudgmentFee").ToString))
            ' CShort rounds a decimal value, so "12.6" gives 13. If the judgment fee on the line
            ' above throws, this fee and every later field in the block stay unread.
            m_shoJCCollectionFee = CShort(Trim(m_recSelect.Rows(0).Item("JCCollectionFee").ToString))
            ' The statement paths and the settlement value are stored trimmed with no default. A
            ' blank column leaves an empty string in the field.
            m_strMonthlyStatementPath = Trim(m_recSelect.Rows(0).Item("JCMonthlyStatement").ToString)
            m_strPayAsYouGoPath = Trim(m_recSelect.Rows(0).Item("PayAsYouGo").ToString)
            m_strStatementOfAccountPath = Trim(m_recSelect.Rows(0).Item("JCStatementOfAccount").ToString)
            m_strJCPaymentsPath = Trim(m_recSelect.Rows(0).Item("JCPayments").ToString)
            m_strJDStatementOfAccountPath = Trim(m_recSelect.Rows(0).Item("JDStatementOfAccount").ToString)
            m_strSettlement = Trim(m_recSelect.Rows(0).Item("Settlement").ToString)
            ' Username and password are read before the server. All three fallbacks are applied
            ' together after the server's slash check.
            m_strFTPUsername = Trim(m_recSelect.Rows(0).Item("FTPUsername").ToString)
            m_strFTPPassword = Trim(m_recSelect.Rows(0).Item("FTPPassword").ToString)
            ' The server is trimmed here, so a value with surrounding spaces is checked for its
            ' trailing slash and its length without them.
            m_strFTPServer = Trim(m_recSelect.Rows(0).Item("FTPServer").ToString)
            ' A blank server, password or username falls back to a built-in default, so none of
            ' the three is empty after this block.
            If m_strFTPServer = "" Then
                m_strFTPServer = "ftp://ftp.docstore.example/Uploads/"
            End If
            ' Guarantees a trailing slash. For example, a server ending in "/Uploads" becomes
            ' "/Uploads/".
            If Not Strings.Right(m_strFTPServer, 1) = "/" Then
                ' This runs after the blank-server fallback, so the built-in default also goes
                ' through the same slash check.
                m_strFTPServer = m_strFTPServer & "/"
            End If
            If m_strFTPPassword = "" Then
                m_strFTPPassword = "<FTP_PASSWORD>"
            End If
            If m_strFTPUsername = "" Then
                m_strFTPUsername = "uploaduser"
            End If
            Dim l_shoPosition As Short
            ' InStr is 1-based and returns 0 when the server holds no dot at all.
            l_shoPosition = InStr(m_strFTPServer, ".")
            If l_shoPosition < 11 Then
                l_shoPosition = InStr(m_strFTPServer, ".")
                ' Right with Len minus the dot position keeps only what follows the first dot, so
                ' the dot itself is dropped.
                m_strHttpServer = Strings.Right(m_strFTPServer, Len(m_strFTPServer) - l_shoPosition)
                m_strHttpServer = "http://www." & m_strHttpServer
            Else
                If InStr(m_strFTPServer, "ftp://") = 1 Then
                    m_strHttpServer = Strings.Right(m_strFTPServer, Len(m_strFTPServer) - 6)
                    m_strHttpServer = "http://www." & m_strHttpServer
                End If
            End If
            ' By this point the server is never empty, so the warning fires only for lengths 1 to
            ' 9, counting the trailing slash.
            If Len(m_strFTPServer) > 0 And Len(m_strFTPServer) < 10 Then
                ' MsgBox is modal, so loading waits until the user dismisses it and then carries
                ' on with the short server value unchanged.
                MsgBox("Your web address:  " & m_strFTPServer & "  is not valid. You will not be able to attach documents to this account!", MsgBoxStyle.Critical)
            End If
            l_strStateName = Trim(m_recSelect.Rows(0).Item("UserDefinedType1").ToString)
            ' Val reads the leading number and returns 0 for a blank or non-numeric value. For
            ' example, "2abc" gives 2.
            m_shoUserDefinedType1 = Val(l_strStateName)
            l_strStateName = Trim(m_recSelect.Rows(0).Item("UserDefinedType2").ToString)
            ' Val returns a Double, and storing it in a Short rounds half to even and throws
            ' OverflowException outside -32768 to 32767. For example, "2.5" gives 2 and "3.5"
            ' gives 4.
            m_shoUserDefinedType2 = Val(l_strStateName)
            l_strStateName = Trim(m_recSelect.Rows(0).Item("UserDefinedType3").ToString)
            m_shoUserDefinedType3 = Val(l_strStateName)
            m_strUserDefinedName1 = Trim(m_recSelect.Rows(0).Item("UserDefinedName1").ToString)
            m_strUserDefinedName2 = Trim(m_recSelect.Rows(0).Item("UserDefinedName2").ToString)
            m_strUserDefinedName3 = Trim(m_recSelect.Rows(0).Item("UserDefinedName3").ToString)
        End If
        ' The fallback captions go only to the radio buttons. The m_strUserDefinedName fields keep
        ' the blank when no name is stored.
        Dim l_strUserDefinedName1 As String = m_strUserDefinedName1
        Dim l_strUserDefinedName2 As String = m_strUserDefinedName2
        Dim l_strUserDefinedName3 As String = m_strUserDefinedName3
        ' The test reads the field, not the local copy, so the field's blank value decides whether
        ' the fallback caption is used.
        If m_strUserDefinedName1 = "" Then
            l_strUserDefinedName1 = "User Defined 1"
        End If
        If m_strUserDefinedName2 = "" Then
            l_strUserDefinedName2 = "User Defined 2"
        End If
        If m_strUserDefinedName3 = "" Then
            l_strUserDefinedName3 = "User Defined 3"
        End If
        ' These captions are set even when PreferencesOther had no row. In that case they come
        ' from whatever the name fields already held.
        rdoUserDefined1.Text = l_strUserDefinedName1
        rdoUserDefined2.Text = l_strUserDefinedName2
        rdoUserDefined3.Text = l_strUserDefinedName3
        ' The connection flag is checked again before each later table, and the form closes if it
        ' has been cleared since the start. For a local database (p_shoDataBase 1) the check never
        ' fires.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            m_shoSkipClose = 1
            Me.Close()
            Exit Sub
        End If
        ' The second query reads PreferencesCollections through the same connection and parameter
        ' steps as the first.
        l_strSQL = "SELECT PreferencesCollections.* FROM PreferencesCollections"
        If p_shoDataBase > 1 Then
            l_strSQL = l_strSQL & " WHERE OnlineID = ?;"
        End If
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
        End Select
        If p_shoDataBase > 1 Then
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))
        End If
        m_recSelect.Clear()
        ' This refill replaces the PreferencesOther row, which is no longer needed now that its
        ' values have been copied into fields.
        m_daDataAdapter.Fill(m_recSelect)
        ' As with the other tables, only Rows(0) is used. With no row, the collection letter
        ' flags, names and day counts keep their earlier values.
        If m_recSelect.Rows.Count > 0 Then
            ' Letters 1 and 12 are always marked active. Only letters 2 to 11 depend on the stored
            ' flags.
            m_shoActiveLetter_c(1) = 1
            ' l_strActivate is reused for each of the ten flag columns. It holds only the trimmed
            ' text of the column being tested.
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter2_c").ToString)
            ' The comparison is case-insensitive against "TRUE", which matches a Boolean column's
            ' "True". Any other value, including a blank from DBNull, leaves the flag as it was,
            ' because flags are only ever set to 1 here and never cleared.
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(2) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter3_c").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(3) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter4_c").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(4) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter5_c").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(5) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter6_c").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(6) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter7_c").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(7) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter8_c").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(8) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter9_c").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(9) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter10_c").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(10) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter11_c").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_c(11) = 1
            End If
            ' Letter 12 is set last, after the flags. No stored column is read for its activation.
            m_shoActiveLetter_c(12) = 1
            ' Collection letter names cover indexes 2 to 11. A blank name defaults to "Letter N",
            ' where N equals the index.
            m_strCollectionLetter(2) = Trim(m_recSelect.Rows(0).Item("letter2_c").ToString)
            If m_strCollectionLetter(2) = "" Then
                m_strCollectionLetter(2) = "Letter 2"
            End If
            m_strCollectionLetter(3) = Trim(m_recSelect.Rows(0).Item("letter3_c").ToString)
            If m_strCollectionLetter(3) = "" Then
                m_strCollectionLetter(3) = "Letter 3"
            End If
            m_strCollectionLetter(4) = Trim(m_recSelect.Rows(0).Item("letter4_c").ToString)
            If m_strCollectionLetter(4) = "" Then
                m_strCollectionLetter(4) = "Letter 4"
            End If
            m_strCollectionLetter(5) = Trim(m_recSelect.Rows(0).Item("letter5_c").ToString)
            If m_strCollectionLetter(5) = "" Then
                m_strCollectionLetter(5) = "Letter 5"
            End If
            m_strCollectionLetter(6) = Trim(m_recSelect.Rows(0).Item("letter6_c").ToString)
            If m_strCollectionLetter(6) = "" Then
                m_strCollectionLetter(6) = "Letter 6"
            End If
            m_strCollectionLetter(7) = Trim(m_recSelect.Rows(0).Item("letter7_c").ToString)
            If m_strCollectionLetter(7) = "" Then
                m_strCollectionLetter(7) = "Letter 7"
            End If
            m_strCollectionLetter(8) = Trim(m_recSelect.Rows(0).Item("letter8_c").ToString)
            If m_strCollectionLetter(8) = "" Then
                m_strCollectionLetter(8) = "Letter 8"
            End If
            m_strCollectionLetter(9) = Trim(m_recSelect.Rows(0).Item("letter9_c").ToString)
            If m_strCollectionLetter(9) = "" Then
                m_strCollectionLetter(9) = "Letter 9"
            End If
            m_strCollectionLetter(10) = Trim(m_recSelect.Rows(0).Item("letter10_c").ToString)
            If m_strCollectionLetter(10) = "" Then
                m_strCollectionLetter(10) = "Letter 10"
            End If
            m_strCollectionLetter(11) = Trim(m_recSelect.Rows(0).Item("letter11_c").ToString)
            If m_strCollectionLetter(11) = "" Then
                m_strCollectionLetter(11) = "Letter 11"
            End If
            ' Day counts are read for letters 2 to 12. Index 1 is not read from the row.
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter2C_Days").ToString)
            ' Val stops at the first character that is not part of a number. For example, "30
            ' days" gives 30. Non-numeric text gives 0, which is still 0 after the negation below.
            m_shoLetterDays_c(2) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter3C_Days").ToString)
            m_shoLetterDays_c(3) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter4C_Days").ToString)
            m_shoLetterDays_c(4) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter5C_Days").ToString)
            m_shoLetterDays_c(5) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter6C_Days").ToString)
            m_shoLetterDays_c(6) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter7C_Days").ToString)
            m_shoLetterDays_c(7) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter8C_Days").ToString)
            m_shoLetterDays_c(8) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter9C_Days").ToString)
            m_shoLetterDays_c(9) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter10C_Days").ToString)
            m_shoLetterDays_c(10) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter11C_Days").ToString)
            m_shoLetterDays_c(11) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter12C_Days").ToString)
            m_shoLetterDays_c(12) = Val(l_strLetter)
            ' x - x - x leaves -x, so every stored day count is negated. For example, 30 becomes
            ' -30. Index 1 is negated from whatever it already held.
            For l_shoIndex = 1 To 12
                ' Each element is computed from its own value only, so the result does not depend
                ' on the order in which the indexes are visited.
                m_shoLetterDays_c(l_shoIndex) = m_shoLetterDays_c(l_shoIndex) - m_shoLetterDays_c(l_shoIndex) - m_shoLetterDays_c(l_shoIndex)
            Next l_shoIndex
        End If
        ' At this point the other preferences and the collection letters are already in their
        ' fields. A close here leaves the judgment, search, solicitation and status data unread.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            m_shoSkipClose = 1
            Me.Close()
            Exit Sub
        End If
        ' The third query reads PreferencesJudgments, using the same connection and OnlineID
        ' steps.
        l_strSQL = "SELECT PreferencesJudgments.* FROM PreferencesJudgments"
        If p_shoDataBase > 1 Then
            l_strSQL = l_strSQL & " WHERE OnlineID = ?;"
        End If
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
        End Select
        If p_shoDataBase > 1 Then
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))
        End If
        m_recSelect.Clear()
        ' This refill drops the collections row, whose values are already copied into the _c
        ' arrays.
        m_daDataAdapter.Fill(m_recSelect)
        ' The judgment letters follow the same rules as the collection letters. Letters 1 and 12
        ' are always active, names 2 to 11 default to "Letter N", and day counts 2 to 12 are read.
        If m_recSelect.Rows.Count > 0 Then
            m_shoActiveLetter_j(1) = 1
            ' As with the collection flags, a value other than TRUE does not clear a judgment flag
            ' that an earlier load set to 1.
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter2_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(2) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter3_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(3) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter4_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(4) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter5_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(5) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter6_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(6) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter7_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(7) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter8_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(8) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter9_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(9) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter10_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(10) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter11_j").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_j(11) = 1
            End If
            m_shoActiveLetter_j(12) = 1
            m_strJudgmentLetter(2) = Trim(m_recSelect.Rows(0).Item("letter2_j").ToString)
            If m_strJudgmentLetter(2) = "" Then
                m_strJudgmentLetter(2) = "Letter 2"
            End If
            m_strJudgmentLetter(3) = Trim(m_recSelect.Rows(0).Item("letter3_j").ToString)
            If m_strJudgmentLetter(3) = "" Then
                m_strJudgmentLetter(3) = "Letter 3"
            End If
            m_strJudgmentLetter(4) = Trim(m_recSelect.Rows(0).Item("letter4_j").ToString)
            If m_strJudgmentLetter(4) = "" Then
                m_strJudgmentLetter(4) = "Letter 4"
            End If
            m_strJudgmentLetter(5) = Trim(m_recSelect.Rows(0).Item("letter5_j").ToString)
            If m_strJudgmentLetter(5) = "" Then
                m_strJudgmentLetter(5) = "Letter 5"
            End If
            m_strJudgmentLetter(6) = Trim(m_recSelect.Rows(0).Item("letter6_j").ToString)
            If m_strJudgmentLetter(6) = "" Then
                m_strJudgmentLetter(6) = "Letter 6"
            End If
            m_strJudgmentLetter(7) = Trim(m_recSelect.Rows(0).Item("letter7_j").ToString)
            If m_strJudgmentLetter(7) = "" Then
                m_strJudgmentLetter(7) = "Letter 7"
            End If
            m_strJudgmentLetter(8) = Trim(m_recSelect.Rows(0).Item("letter8_j").ToString)
            If m_strJudgmentLetter(8) = "" Then
                m_strJudgmentLetter(8) = "Letter 8"
            End If
            m_strJudgmentLetter(9) = Trim(m_recSelect.Rows(0).Item("letter9_j").ToString)
            If m_strJudgmentLetter(9) = "" Then
                m_strJudgmentLetter(9) = "Letter 9"
            End If
            m_strJudgmentLetter(10) = Trim(m_recSelect.Rows(0).Item("letter10_j").ToString)
            If m_strJudgmentLetter(10) = "" Then
                m_strJudgmentLetter(10) = "Letter 10"
            End If
            m_strJudgmentLetter(11) = Trim(m_recSelect.Rows(0).Item("letter11_j").ToString)
            If m_strJudgmentLetter(11) = "" Then
                m_strJudgmentLetter(11) = "Letter 11"
            End If
            ' l_strLetter is reused for each day column and is only a holder for the trimmed text
            ' that Val parses.
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter2J_Days").ToString)
            m_shoLetterDays_j(2) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter3J_Days").ToString)
            m_shoLetterDays_j(3) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter4J_Days").ToString)
            m_shoLetterDays_j(4) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter5J_Days").ToString)
            m_shoLetterDays_j(5) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter6J_Days").ToString)
            m_shoLetterDays_j(6) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter7J_Days").ToString)
            m_shoLetterDays_j(7) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter8J_Days").ToString)
            m_shoLetterDays_j(8) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter9J_Days").ToString)
            m_shoLetterDays_j(9) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter10J_Days").ToString)
            m_shoLetterDays_j(10) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter11J_Days").ToString)
            m_shoLetterDays_j(11) = Val(l_strLetter)
            l_strLetter = Trim(m_recSelect.Rows(0).Item("Letter12J_Days").ToString)
            m_shoLetterDays_j(12) = Val(l_strLetter)
            ' Negates the judgment day counts the same way. For example, 45 becomes -45.
            For l_shoIndex = 1 To 12
                m_shoLetterDays_j(l_shoIndex) = m_shoLetterDays_j(l_shoIndex) - m_shoLetterDays_j(l_shoIndex) - m_shoLetterDays_j(l_shoIndex)
            Next l_shoIndex
        End If
        ' A close at this check leaves the collection and judgment letters loaded but the search
        ' captions, solicitation letters and status lists unread.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            m_shoSkipClose = 1
            Me.Close()
            Exit Sub
        End If
        ' The fourth query reads PreferencesSearches for the checkbox captions.
        l_strSQL = "SELECT PreferencesSearches.* FROM PreferencesSearches"
        If p_shoDataBase > 1 Then
            l_strSQL = l_strSQL & " WHERE OnlineID = ?;"
        End If
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
        End Select
        If p_shoDataBase > 1 Then
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))
        End If
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)
        Dim l_strSearch As String
        ' Columns search02 to search15 each label a pair of checkboxes, Needed1 and Needed2, with
        ' the same text. A blank column clears both captions. If the table has no row, the
        ' captions stay unchanged.
        If m_recSelect.Rows.Count > 0 Then
            ' The columns start at search02, and each checkbox name carries the same two-digit
            ' number as its column. No search01 column is read here.
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search02").ToString)
            If l_strSearch > "" Then
                ' Both checkboxes of a pair always end up with the same caption, whether it holds
                ' text or is blank.
                chkSearch02_Needed1.Text = l_strSearch
                chkSearch02_Needed2.Text = l_strSearch
            Else
                chkSearch02_Needed1.Text = ""
                chkSearch02_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search03").ToString)
            If l_strSearch > "" Then
                chkSearch03_Needed1.Text = l_strSearch
                chkSearch03_Needed2.Text = l_strSearch
            Else
                chkSearch03_Needed1.Text = ""
                chkSearch03_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search04").ToString)
            If l_strSearch > "" Then
                chkSearch04_Needed1.Text = l_strSearch
                chkSearch04_Needed2.Text = l_strSearch
            Else
                chkSearch04_Needed1.Text = ""
                chkSearch04_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search05").ToString)
            If l_strSearch > "" Then
                chkSearch05_Needed1.Text = l_strSearch
                chkSearch05_Needed2.Text = l_strSearch
            Else
                chkSearch05_Needed1.Text = ""
                chkSearch05_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search06").ToString)
            If l_strSearch > "" Then
                chkSearch06_Needed1.Text = l_strSearch
                chkSearch06_Needed2.Text = l_strSearch
            Else
                chkSearch06_Needed1.Text = ""
                chkSearch06_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search07").ToString)
            If l_strSearch > "" Then
                chkSearch07_Needed1.Text = l_strSearch
                chkSearch07_Needed2.Text = l_strSearch
            Else
                chkSearch07_Needed1.Text = ""
                chkSearch07_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search08").ToString)
            If l_strSearch > "" Then
                chkSearch08_Needed1.Text = l_strSearch
                chkSearch08_Needed2.Text = l_strSearch
            Else
                chkSearch08_Needed1.Text = ""
                chkSearch08_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search09").ToString)
            If l_strSearch > "" Then
                chkSearch09_Needed1.Text = l_strSearch
                chkSearch09_Needed2.Text = l_strSearch
            Else
                chkSearch09_Needed1.Text = ""
                chkSearch09_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search10").ToString)
            If l_strSearch > "" Then
                chkSearch10_Needed1.Text = l_strSearch
                chkSearch10_Needed2.Text = l_strSearch
            Else
                chkSearch10_Needed1.Text = ""
                chkSearch10_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search11").ToString)
            If l_strSearch > "" Then
                chkSearch11_Needed1.Text = l_strSearch
                chkSearch11_Needed2.Text = l_strSearch
            Else
                chkSearch11_Needed1.Text = ""
                chkSearch11_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search12").ToString)
            If l_strSearch > "" Then
                chkSearch12_Needed1.Text = l_strSearch
                chkSearch12_Needed2.Text = l_strSearch
            Else
                chkSearch12_Needed1.Text = ""
                chkSearch12_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search13").ToString)
            If l_strSearch > "" Then
                chkSearch13_Needed1.Text = l_strSearch
                chkSearch13_Needed2.Text = l_strSearch
            Else
                chkSearch13_Needed1.Text = ""
                chkSearch13_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search14").ToString)
            If l_strSearch > "" Then
                chkSearch14_Needed1.Text = l_strSearch
                chkSearch14_Needed2.Text = l_strSearch
            Else
                chkSearch14_Needed1.Text = ""
                chkSearch14_Needed2.Text = ""
            End If
            l_strSearch = Trim(m_recSelect.Rows(0).Item("search15").ToString)
            If l_strSearch > "" Then
                chkSearch15_Needed1.Text = l_strSearch
                chkSearch15_Needed2.Text = l_strSearch
            Else
                chkSearch15_Needed1.Text = ""
                chkSearch15_Needed2.Text = ""
            End If
        End If
        ' If the form closes here, the search captions are already set, while the solicitation
        ' letters and status lists are not.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            m_shoSkipClose = 1
            Me.Close()
            Exit Sub
        End If
        ' The fifth query reads PreferencesSolicitations with the same connection and parameter
        ' steps.
        l_strSQL = "SELECT PreferencesSolicitations.* FROM PreferencesSolicitations"
        If p_shoDataBase > 1 Then
            l_strSQL = l_strSQL & " WHERE OnlineID = ?;"
        End If
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
        End Select
        If p_shoDataBase > 1 Then
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))
        End If
        m_recSelect.Clear()
        ' This refill drops the searches row. Its captions are already on the checkboxes.
        m_daDataAdapter.Fill(m_recSelect)
        ' Unlike the collection and judgment letters, no solicitation letter is forced active
        ' here. Only indexes 2 to 11 are set, and only from their stored flags.
        If m_recSelect.Rows.Count > 0 Then
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter2_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                ' Indexes 1 and 12 of m_shoActiveLetter_s are never written in this method, so
                ' they keep whatever value they already had.
                m_shoActiveLetter_s(2) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter3_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_s(3) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter4_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_s(4) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter5_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_s(5) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter6_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_s(6) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter7_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_s(7) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter8_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_s(8) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter9_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_s(9) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter10_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_s(10) = 1
            End If
            l_strActivate = Trim(m_recSelect.Rows(0).Item("ActivateLetter11_s").ToString)
            If UCase(l_strActivate) = "TRUE" Then
                m_shoActiveLetter_s(11) = 1
            End If
            ' The solicitation default caption is one lower than the array index. For example,
            ' index 2 shows "Letter 1" and index 11 shows "Letter 10". Checkboxes chkLetter02 to
            ' chkLetter11 follow the array index, not the caption.
            m_strSolicitationLetter(2) = Trim(m_recSelect.Rows(0).Item("letter2_S").ToString)
            If m_strSolicitationLetter(2) = "" Then
                m_strSolicitationLetter(2) = "Letter 1"
            End If
            ' Each caption is copied right after its default is applied, so a blank column shows
            ' the default text on the checkbox.
            chkLetter02.Text = m_strSolicitationLetter(2)
            m_strSolicitationLetter(3) = Trim(m_recSelect.Rows(0).Item("letter3_S").ToString)
            If m_strSolicitationLetter(3) = "" Then
                m_strSolicitationLetter(3) = "Letter 2"
            End If
            chkLetter03.Text = m_strSolicitationLetter(3)
            m_strSolicitationLetter(4) = Trim(m_recSelect.Rows(0).Item("letter4_S").ToString)
            If m_strSolicitationLetter(4) = "" Then
                m_strSolicitationLetter(4) = "Letter 3"
            End If
            chkLetter04.Text = m_strSolicitationLetter(4)
            m_strSolicitationLetter(5) = Trim(m_recSelect.Rows(0).Item("letter5_S").ToString)
            If m_strSolicitationLetter(5) = "" Then
                m_strSolicitationLetter(5) = "Letter 4"
            End If
            chkLetter05.Text = m_strSolicitationLetter(5)
            m_strSolicitationLetter(6) = Trim(m_recSelect.Rows(0).Item("letter6_S").ToString)
            If m_strSolicitationLetter(6) = "" Then
                m_strSolicitationLetter(6) = "Letter 5"
            End If
            chkLetter06.Text = m_strSolicitationLetter(6)
            m_strSolicitationLetter(7) = Trim(m_recSelect.Rows(0).Item("letter7_S").ToString)
            If m_strSolicitationLetter(7) = "" Then
                m_strSolicitationLetter(7) = "Letter 6"
            End If
            chkLetter07.Text = m_strSolicitationLetter(7)
            m_strSolicitationLetter(8) = Trim(m_recSelect.Rows(0).Item("letter8_S").ToString)
            If m_strSolicitationLetter(8) = "" Then
                m_strSolicitationLetter(8) = "Letter 7"
            End If
            chkLetter08.Text = m_strSolicitationLetter(8)
            m_strSolicitationLetter(9) = Trim(m_recSelect.Rows(0).Item("letter9_S").ToString)
            If m_strSolicitationLetter(9) = "" Then
                m_strSolicitationLetter(9) = "Letter 8"
            End If
            chkLetter09.Text = m_strSolicitationLetter(9)
            m_strSolicitationLetter(10) = Trim(m_recSelect.Rows(0).Item("letter10_S").ToString)
            If m_strSolicitationLetter(10) = "" Then
                m_strSolicitationLetter(10) = "Letter 9"
            End If
            chkLetter10.Text = m_strSolicitationLetter(10)
            m_strSolicitationLetter(11) = Trim(m_recSelect.Rows(0).Item("letter11_S").ToString)
            If m_strSolicitationLetter(11) = "" Then
                m_strSolicitationLetter(11) = "Letter 10"
            End If
            ' chkLetter11 is the last solicitation checkbox set. No checkbox is captioned for
            ' index 1 or 12.
            chkLetter11.Text = m_strSolicitationLetter(11)
        End If
        ' The status combos are emptied and given a leading blank before the connection check.
        ' This way a close at the next step still leaves them holding only the blank entry.
        cboAccountStatus.Items.Clear()
        cboAccountStatus1.Items.Clear()
        cboLastResult1.Items.Clear()
        cboLastResult2.Items.Clear()
        cboJudgeType.Items.Clear()
        cboCollectionType.Items.Clear()
        cboAccountStatus.Items.Add("")
        cboAccountStatus1.Items.Add("")
        cboJudgeType.Items.Add("")
        cboCollectionType.Items.Add("")
        cboLastResult1.Items.Add("")
        cboLastResult2.Items.Add("")
        ' A close at this check leaves all six status combos holding only the blank entry added
        ' just above.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            m_shoSkipClose = 1
            Me.Close()
            Exit Sub
        End If
        ' The sixth and last query reads the Status table, which feeds the drop-down lists instead
        ' of single-row settings.
        l_strSQL = "SELECT Status.* FROM Status"
        If p_shoDataBase > 1 Then
            l_strSQL = l_strSQL & " WHERE OnlineID = ?;"
        End If
        Select Case p_shoDataBase
            Case 1
                ' For the local database the statement gets its terminating ";" here. The online
                ' statements already end with ";" after the WHERE clause.
                l_strSQL = l_strSQL & ";"
                ' The local database reads every Status row. The online databases read only the
                ' rows whose OnlineID matches the current database.
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
        End Select
        If p_shoDataBase > 1 Then
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))
        End If
        m_recSelect.Clear()
        ' This refill drops the solicitations row. All its values are already stored in fields and
        ' checkbox captions.
        m_daDataAdapter.Fill(m_recSelect)
        Dim l_strStatus As String
        Dim l_strStatusType As String
        ' An empty Status table leaves each combo with just its blank first entry.
        If m_recSelect.Rows.Count > 0 Then
            ' Unlike the preference tables, every Status row is read. The loop index is a Short,
            ' which caps the row count at 32767.
            For l_shoIndex = 0 To m_recSelect.Rows.Count - 1
                ' The Short loop index widens to Integer for the Rows lookup. Both values are
                ' trimmed, so stray spaces in the table do not reach the lists.
                l_strStatus = Trim(m_recSelect.Rows(l_shoIndex).Item("StatusName").ToString)
                ' The match is on exact text after Trim. " 1" becomes "1" and matches, but "01"
                ' stays "01" and matches none of the four types.
                l_strStatusType = Trim(m_recSelect.Rows(l_shoIndex).Item("StatusType").ToString)
                ' StatusType is compared as text, and each row goes to the lists for its type.
                ' Type "1" fills both account status combos, "2" fills both last result combos,
                ' "3" fills the judge type combo and "4" fills the collection type combo. Any
                ' other type is ignored.
                If l_strStatusType = "1" Then
                    ' There is no duplicate check. The same StatusName stored twice with type 1
                    ' appears twice in both account status combos.
                    cboAccountStatus.Items.Add(l_strStatus)
                    cboAccountStatus1.Items.Add(l_strStatus)
                End If
                ' These are separate Ifs rather than ElseIf. Each row still reaches at most one
                ' group, because its type is a single string compared for equality.
                If l_strStatusType = "2" Then
                    cboLastResult1.Items.Add(l_strStatus)
                    cboLastResult2.Items.Add(l_strStatus)
                End If
                If l_strStatusType = "3" Then
                    cboJudgeType.Items.Add(l_strStatus)
                End If
                If l_strStatusType = "4" Then
                    cboCollectionType.Items.Add(l_strStatus)
                End If
            Next l_shoIndex
        End If
        ' No connection check precedes these three calls. They always run once the Status lists
        ' are filled, in the order garnishees, court, pool.
        PopulateGarnishees()
        PopulateCourt()
        PopulatePool()
        ' Every button gets the default back colour here and the default font colour in the
        ' matching block below. A new button needs a line in both blocks to match the rest.
        cmdAddNew.BackColor = p_clrBackColorDefault
        cmdCancel.BackColor = p_clrBackColorDefault
        cmdSend1.BackColor = p_clrBackColorDefault
        cmdSend2.BackColor = p_clrBackColorDefault
        cmdScore1.BackColor = p_clrBackColorDefault
        cmdScore2.BackColor = p_clrBackColorDefault
        cmdLockUnlock.BackColor = p_clrBackColorDefault
        cmdLockUnlockCreditor1.BackColor = p_clrBackColorDefault
        cmdLockUnlockCreditor2.BackColor = p_clrBackColorDefault
        cmdLockUnlockDebtor.BackColor = p_clrBackColorDefault
        cmdRecordPayment.BackColor = p_clrBackColorDefault
        cmdRemove.BackColor = p_clrBackColorDefault
        cmdDeleteAccount.BackColor = p_clrBackColorDefault
        cmdResetDates.BackColor = p_clrBackColorDefault
        cmdResetDates1.BackColor = p_clrBackColorDefault
        cmdNote2Debtor1.BackColor = p_clrBackColorDefault
        cmdResetDates2.BackColor = p_clrBackColorDefault
        cmdNote2Debtor2.BackColor = p_clrBackColorDefault
        cmdPrevious.BackColor = p_clrBackColorDefault
        cmdNext.BackColor = p_clrBackColorDefault
        cmdSave.BackColor = p_clrBackColorDefault
        cmdViewAllPayments.BackColor = p_clrBackColorDefault
        cmdSubprime.BackColor = p_clrBackColorDefault
        cmdCourtsSheriffs.BackColor = p_clrBackColorDefault
        cmdOtherAddresses.BackColor = p_clrBackColorDefault
        cmdNewEmployOrBank1.BackColor = p_clrBackColorDefault
        cmdNewEmployOrBank2.BackColor = p_clrBackColorDefault
        cmdNewGarnishees.BackColor = p_clrBackColorDefault
        cmdViewNotes.BackColor = p_clrBackColorDefault
        cmdAddGarnishment.BackColor = p_clrBackColorDefault
        cmdDeleteGarn.BackColor = p_clrBackColorDefault
        cmdAddNewCreditor1.BackColor = p_clrBackColorDefault
        cmdAddNewCreditor2.BackColor = p_clrBackColorDefault
        cmdPayAsYouGo.BackColor = p_clrBackColorDefault
        cmdPayAsYouGo1.BackColor = p_clrBackColorDefault
        cmdMonthlyStatement.BackColor = p_clrBackColorDefault
        cmdMonthlyStatement1.BackColor = p_clrBackColorDefault
        cmdStatementOfAccount.BackColor = p_clrBackColorDefault
        cmdStatementOfAccount1.BackColor = p_clrBackColorDefault
        cmdJDStatementOfAccount.BackColor = p_clrBackColorDefault
        cmdPrint.BackColor = p_clrBackColorDefault
        cmdLetterSave1.BackColor = p_clrBackColorDefault
        cmdPaidSearches1.BackColor = p_clrBackColorDefault
        cmdPaidSearches2.BackColor = p_clrBackColorDefault
        cmdNew1.BackColor = p_clrBackColorDefault
        cmdDelete1.BackColor = p_clrBackColorDefault
        cmdNamePath1.BackColor = p_clrBackColorDefault
        cmdOpenLetter1.BackColor = p_clrBackColorDefault
        cmdOpenLetter3.BackColor = p_clrBackColorDefault
        cmdRemoveCreditor1.BackColor = p_clrBackColorDefault
        cmdRemoveCreditor2.BackColor = p_clrBackColorDefault
        cmdSpellCheck.BackColor = p_clrBackColorDefault
        cmdSpellCheck1.BackColor = p_clrBackColorDefault
        cmdSpellCheck2.BackColor = p_clrBackColorDefault
        cmdSpellCheck3.BackColor = p_clrBackColorDefault
        cmdSubmit.BackColor = p_clrBackColorDefault
        cmdSubmit1.BackColor = p_clrBackColorDefault
        cmdSubmit2.BackColor = p_clrBackColorDefault
        cmdMoveJC1.BackColor = p_clrBackColorDefault
        ' cmdPopRestore is the last button given the default back colour. The font block below
        ' ends with the same button.
        cmdPopRestore.BackColor = p_clrBackColorDefault
        ' The font block lists the buttons in a slightly different order than the back-colour
        ' block, for example the RemoveCreditor buttons come first. Each line is independent, so
        ' the order has no effect.
        cmdRemoveCreditor1.ForeColor = p_clrFontColorDefault
        cmdRemoveCreditor2.ForeColor = p_clrFontColorDefault
        cmdAddNew.ForeColor = p_clrFontColorDefault
        cmdCancel.ForeColor = p_clrFontColorDefault
        cmdSend1.ForeColor = p_clrFontColorDefault
        cmdSend2.ForeColor = p_clrFontColorDefault
        cmdScore1.ForeColor = p_clrFontColorDefault
        cmdScore2.ForeColor = p_clrFontColorDefault
        cmdLockUnlock.ForeColor = p_clrFontColorDefault
        cmdLockUnlockCreditor1.ForeColor = p_clrFontColorDefault
        cmdLockUnlockCreditor2.ForeColor = p_clrFontColorDefault
        cmdLockUnlockDebtor.ForeColor = p_clrFontColorDefault
        cmdRecordPayment.ForeColor = p_clrFontColorDefault
        cmdDeleteAccount.ForeColor = p_clrFontColorDefault
        cmdRemove.ForeColor = p_clrFontColorDefault
        cmdResetDates.ForeColor = p_clrFontColorDefault
        cmdResetDates1.ForeColor = p_clrFontColorDefault
        cmdNote2Debtor1.ForeColor = p_clrFontColorDefault
        cmdResetDates2.ForeColor = p_clrFontColorDefault
        cmdNote2Debtor2.ForeColor = p_clrFontColorDefault
        cmdPrevious.ForeColor = p_clrFontColorDefault
        cmdNext.ForeColor = p_clrFontColorDefault
        cmdSave.ForeColor = p_clrFontColorDefault
        cmdViewAllPayments.ForeColor = p_clrFontColorDefault
        cmdSubprime.ForeColor = p_clrFontColorDefault
        cmdCourtsSheriffs.ForeColor = p_clrFontColorDefault
        cmdOtherAddresses.ForeColor = p_clrFontColorDefault
        cmdNewEmployOrBank1.ForeColor = p_clrFontColorDefault
        cmdNewEmployOrBank2.ForeColor = p_clrFontColorDefault
        cmdNewGarnishees.ForeColor = p_clrFontColorDefault
        cmdViewNotes.ForeColor = p_clrFontColorDefault
        cmdAddGarnishment.ForeColor = p_clrFontColorDefault
        cmdDeleteGarn.ForeColor = p_clrFontColorDefault
        cmdAddNewCreditor1.ForeColor = p_clrFontColorDefault
        cmdAddNewCreditor2.ForeColor = p_clrFontColorDefault
        cmdPayAsYouGo.ForeColor = p_clrFontColorDefault
        cmdPayAsYouGo1.ForeColor = p_clrFontColorDefault
        cmdMonthlyStatement.ForeColor = p_clrFontColorDefault
        cmdMonthlyStatement1.ForeColor = p_clrFontColorDefault
        cmdStatementOfAccount.ForeColor = p_clrFontColorDefault
        cmdStatementOfAccount1.ForeColor = p_clrFontColorDefault
        cmdJDStatementOfAccount.ForeColor = p_clrFontColorDefault
        cmdPrint.ForeColor = p_clrFontColorDefault
        cmdLetterSave1.ForeColor = p_clrFontColorDefault
        cmdPaidSearches1.ForeColor = p_clrFontColorDefault
        cmdPaidSearches2.ForeColor = p_clrFontColorDefault
        cmdNew1.ForeColor = p_clrFontColorDefault
        cmdDelete1.ForeColor = p_clrFontColorDefault
        cmdNamePath1.ForeColor = p_clrFontColorDefault
        cmdOpenLetter1.ForeColor = p_clrFontColorDefault
        cmdOpenLetter3.ForeColor = p_clrFontColorDefault
        cmdSpellCheck.ForeColor = p_clrFontColorDefault
        cmdSpellCheck1.ForeColor = p_clrFontColorDefault
        cmdSpellCheck2.ForeColor = p_clrFontColorDefault
        cmdSpellCheck3.ForeColor = p_clrFontColorDefault
        cmdSubmit.ForeColor = p_clrFontColorDefault
        cmdSubmit1.ForeColor = p_clrFontColorDefault
        cmdSubmit2.ForeColor = p_clrFontColorDefault
        cmdMoveJC1.ForeColor = p_clrFontColorDefault
        ' The method ends after this line, with no further connection check, so the button colours
        ' are applied only when every query above has run.
        cmdPopRestore.ForeColor = p_clrFontColorDefault
    End Sub
End Class
