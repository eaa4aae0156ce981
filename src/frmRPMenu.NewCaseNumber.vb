Imports System.Data
Imports System.Data.SqlClient
Imports System.Management
Imports System.ServiceProcess
Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a new account record under the number in txtNewCaseNumber, in the database chosen by
    ''' p_shoDataBase, then opens the account screen and closes this menu. The steps run in a fixed
    ''' order: check the number, optionally step to a free generated number, run FindCaseNumber,
    ''' read defaults from PreferencesOther, insert the Judgment row, add a sync row, mark the
    ''' account type, and delete rows for the same number from six other tables. NewPoolClick
    ''' disables the buttons before calling here, so each validation exit calls EnableButtons again.
    ''' </summary>
    Private Sub NewCaseNumber()
        Dim m_strCounty_Prefix, m_strCounty, m_strCounty_PostFix, m_strCourt As String
        Dim m_strSOL, m_strMyJudgmentFee As String
        Dim m_strMyCollectionFee, m_strJCJudgmentFee, m_strState As String
        ' These locals receive the defaults read from PreferencesOther. They start as empty
        ' strings so that, when no preferences row comes back, the insert below still runs and
        ' stores empty strings in those columns instead of failing on Nothing.
        m_strCounty_Prefix = ""
        m_strCounty = ""
        m_strCounty_PostFix = ""
        m_strCourt = ""
        m_strSOL = ""
        m_strMyJudgmentFee = ""
        m_strMyCollectionFee = ""
        m_strJCJudgmentFee = ""
        m_strState = ""
        ' The trimmed, upper-cased number is written back into the text box, so every later read
        ' of txtNewCaseNumber.Text sees the same form: the checks below, the lookup loop,
        ' FindCaseNumber and the insert. Example: " ab-12 " becomes "AB-12".
        txtNewCaseNumber.Text = Trim(UCase(txtNewCaseNumber.Text))
        ' m_lngLen is used only as the numeric counter when a generated number is advanced. Being
        ' a Long, it does not overflow on any counter that fits the string form used here.
        Dim m_lngLen As Long
        Dim m_strTemp, m_strHold, m_strHoldChar As String
        ' m_strTemp first holds the number for the character checks, then is reused for every SQL
        ' statement built in this method.
        m_strTemp = txtNewCaseNumber.Text
        'check case number for reserved characters
        If InStr(m_strTemp, "#") > 0 Then
            ' A '#' anywhere in the number ends the method. EnableButtons undoes the
            ' DisableButtons done in NewPoolClick, and focus goes back to the box so the number
            ' can be edited and tried again.
            MsgBox("You can not use a '#' sign in your new case number.", vbCritical)
            EnableButtons()
            txtNewCaseNumber.Focus()
            Exit Sub
        End If
        ' Apostrophes are refused because the number is placed between single quotes in each
        ' statement below. Unlike the preference fields further down, it is not escaped, so this
        ' check is what keeps those literals intact.
        If InStr(m_strTemp, "'") > 0 Then
            MsgBox("You can not use an apostrophe ( ' ) sign in your new case number.", vbCritical)
            EnableButtons()
            txtNewCaseNumber.Focus()
            Exit Sub
        End If
        ' The length check keeps the prefix test to numbers of three or more characters. Since the
        ' text was upper-cased above, "rps7" has already become "RPS7" and is refused, while "RP7"
        ' and "XRPS" pass.
        If Len(m_strTemp) > 2 Then
            If (UCase(Strings.Left(m_strTemp, 3)) = "RPS") Then
                MsgBox("'RPS' is a reserved word and can not be used at the beginning of your case number.", vbCritical)
                EnableButtons()
                txtNewCaseNumber.Focus()
                Exit Sub
            End If
        End If

        ' The wait cursor is set only after every check has passed, so a refused number never
        ' shows it.
        Cursor.Current = Cursors.WaitCursor
        ' m_shoAddNew is set to 1 before FindCaseNumber runs. After that call it is the only value
        ' that decides whether the account is created.
        m_shoAddNew = 1
        ' With chkUseNextCol checked, the number as typed is tested first. Only when a row already
        ' uses it is a new number built from m_strColPrefix and the counter m_strNextColCase, and
        ' tested in turn.
        If chkUseNextCol.Checked = True Then
            ' Each pass runs one query. A run of numbers already in use costs one query per number
            ' until a free one is found.
            Do
                ' The lookup reads only AccountNumber. Any row at all counts as a collision,
                ' whatever its other columns hold.
                m_strTemp = "SELECT AccountNumber FROM Judgment"
                m_strTemp = m_strTemp & " WHERE AccountNumber = '" & txtNewCaseNumber.Text & "'"
                ' For databases 2 to 5 the lookup also matches OnlineID, so the same number held
                ' under another online ID does not count as taken. That clause brings its own
                ' closing semicolon.
                If p_shoDataBase > 1 Then
                    m_strTemp = m_strTemp & " AND OnlineID = '" & p_strID & "';"
                End If
                ' Each branch opens its connection only when it is Closed or Broken, then builds a
                ' fresh OleDbDataAdapter on it. GetConnection, shown above, retries ten times
                ' before asking the user, and answering No there closes the menu. The numbered
                ' helpers for databases 2 to 5 are called the same way.
                Select Case p_shoDataBase
                    ' Database 1 gets no OnlineID clause, so its semicolon is added here instead.
                    ' Each query therefore ends with exactly one.
                    Case 1  'Access
                        m_strTemp = m_strTemp & ";"
                        If m_Connection.State = ConnectionState.Closed Or
                            m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_Connection)
                    ' Database 2 uses m_ConnectionDB2. Databases 3, 4 and 5 below follow the same
                    ' pattern with their own connection and helper.
                    Case 2  'DB2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or
                            m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_ConnectionDB2)
                    Case 3  'DB3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or
                            m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_ConnectionDB3)
                    Case 4  'DB4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or
                            m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_ConnectionDB4)
                    Case 5  'DB5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or
                            m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_ConnectionDB5)
                End Select
                ' Fill adds rows to whatever the table already holds, so the Clear is needed.
                ' Without it, rows from an earlier pass or an earlier query would keep Rows.Count
                ' above zero, and the loop would never end.
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
                If m_recSelect.Rows.Count > 0 Then
                    ' Val reads the counter text as a number; text that is not numeric gives 0.
                    ' Str turns the result back into text with a leading space for positive
                    ' values, and Trim$ removes that space. Example: a counter of "105" becomes
                    ' "106".
                    m_lngLen = Val(m_strNextColCase)
                    m_lngLen = m_lngLen + 1
                    m_strNextColCase = Trim$(Str(m_lngLen))
                    ' The generated number is upper-cased and trimmed the same way as a typed one,
                    ' then tested on the next pass. Example: prefix "C" and counter "106" give
                    ' "C106".
                    txtNewCaseNumber.Text = Trim(UCase(m_strColPrefix + m_strNextColCase))
                End If
            Loop Until m_recSelect.Rows.Count = 0
            ' Once a free number is found, the counter is advanced one more time, so the stored
            ' value is always one past the last number reached. Example: typed "C105" is taken,
            ' the counter "105" steps to "106", "C106" is free, and "107" is saved. If the typed
            ' number is free at once, a counter of "105" is still saved as "106".
            m_lngLen = Val(m_strNextColCase)
            m_lngLen = m_lngLen + 1
            m_strNextColCase = Trim$(Str(m_lngLen))
            ' The UPDATE has no WHERE clause, so NextColCaseNumber is set in every row of
            ' PreferencesOther. It is always sent through m_command once m_Connection is open,
            ' whichever database p_shoDataBase chose.
            m_strTemp = "UPDATE PreferencesOther SET NextColCaseNumber = '" & m_strNextColCase & "';"
            If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                GetConnection()
            End If
            m_command.CommandText = m_strTemp
            m_command.ExecuteNonQuery()
            ' With p_shoUseBK at 1, the same statement is repeated through m_command1 on
            ' m_Connection1. GetConnection1's failure message refers to the backup database, so
            ' the local copy and the backup copy get the same counter.
            If p_shoUseBK = 1 Then
                If m_Connection1.State = ConnectionState.Closed Or
                    m_Connection1.State = ConnectionState.Broken Then
                    GetConnection1()
                End If
                m_command1.CommandText = m_strTemp
                m_command1.ExecuteNonQuery()
            End If
        End If

        ' FindCaseNumber runs with the final number in the text box. The counter update above has
        ' already been written, whether or not the account goes on to be created.
        FindCaseNumber()

        ' A 0 here, after the 1 set before the lookup, stops the method before any account data is
        ' read or written.
        If m_shoAddNew = 0 Then
            Exit Sub
        End If

        ' DoEvents lets the wait cursor paint before the preference read and the inserts. It also
        ' lets other queued events run, which is why the buttons were disabled beforehand.
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' Database 1 reads PreferencesOther with no filter. Databases 2 to 5 read only the row for
        ' that database's online ID, the same value NewClick placed in p_strID.
        m_strTemp = "SELECT PreferencesOther.* FROM PreferencesOther"
        If p_shoDataBase > 1 Then
            m_strTemp = m_strTemp & " WHERE OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' The connection is chosen the same way as in the lookup loop, one branch for each of
        ' databases 1 to 5.
        Select Case p_shoDataBase
            Case 1  'Access
                m_strTemp = m_strTemp & ";"
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_Connection)
            Case 2  'DB2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_ConnectionDB2)
            Case 3  'DB3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_ConnectionDB3)
            Case 4  'DB4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_ConnectionDB4)
            Case 5  'DB5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strTemp, m_ConnectionDB5)
        End Select
        ' The same m_recSelect table served the lookup loop, so it is cleared again before this
        ' Fill.
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)
        ' Only the first row is read. With no rows, every default stays an empty string and the
        ' insert stores empty strings.
        If m_recSelect.Rows.Count > 0 Then
            ' ToString turns a DBNull field into an empty string, so a null column reads the same
            ' as an empty one, and Trim strips surrounding spaces. A column name missing from the
            ' result set throws instead.
            m_strCounty_Prefix = Trim(m_recSelect.Rows(0).Item("county_prefix").ToString)
            m_strCounty = Trim(m_recSelect.Rows(0).Item("County").ToString)
            m_strCounty_PostFix = Trim(m_recSelect.Rows(0).Item("county_postfix").ToString)
            m_strCourt = Trim(m_recSelect.Rows(0).Item("Court").ToString)
            m_strState = Trim(m_recSelect.Rows(0).Item("State").ToString)
            m_strMyJudgmentFee = Trim(m_recSelect.Rows(0).Item("MyJudgmentFee").ToString)
            m_strMyCollectionFee = Trim(m_recSelect.Rows(0).Item("MyCollectionFee").ToString)
            m_strJCJudgmentFee = Trim(m_recSelect.Rows(0).Item("JCJudgmentFee").ToString)
            ' The collection fee and collection SOL are read on every call but used only when the
            ' collection type is chosen below.
            Dim m_strJCCollectionFee = Trim(m_recSelect.Rows(0).Item("JCCollectionFee").ToString)
            m_strSOL = Trim(m_recSelect.Rows(0).Item("judgmentSOL").ToString)
            Dim m_strCSOL = Trim(m_recSelect.Rows(0).Item("collectionsol").ToString)

            ' With rdoCollection checked, the collection values overwrite the judgment ones. The
            ' insert always reads the same three variables, so it needs no branch of its own.
            ' Example: a judgment fee of "30" and a collection fee of "25" give "25" in My_FEE for
            ' a collection account.
            If rdoCollection.Checked Then
                m_strMyJudgmentFee = m_strMyCollectionFee
                m_strJCJudgmentFee = m_strJCCollectionFee
                m_strSOL = m_strCSOL
            End If

        End If


        ' p_strAccountNumber takes the final number, typed or generated. Every statement from here
        ' on uses it.
        p_strAccountNumber = txtNewCaseNumber.Text
        ' Each of the five text defaults has every apostrophe doubled so it can sit inside a
        ' single-quoted SQL literal. Example: "St. Mary's" becomes "St. Mary''s". A value with no
        ' apostrophe skips the loop and is used as read.
        m_strHold = m_strCounty_Prefix
        If InStr(m_strHold, "'") > 0 Then
            m_strTemp = ""
            ' The loop counter is an Int16, so this copy handles values of up to 32767 characters.
            ' Each character is copied in turn, and an apostrophe is written twice.
            For i As Int16 = 1 To Len(m_strHold)
                m_strHoldChar = Mid(m_strHold, i, 1)
                If m_strHoldChar = "'" Then
                    m_strTemp = m_strTemp & "'"
                End If
                m_strTemp = m_strTemp & m_strHoldChar
            Next
            m_strCounty_Prefix = m_strTemp
        End If
        ' The county name is escaped the same way as the prefix above.
        m_strHold = m_strCounty
        If InStr(m_strHold, "'") > 0 Then
            m_strTemp = ""
            For i As Int16 = 1 To Len(m_strHold)
                m_strHoldChar = Mid(m_strHold, i, 1)
                If m_strHoldChar = "'" Then
                    m_strTemp = m_strTemp & "'"
                End If
                m_strTemp = m_strTemp & m_strHoldChar
            Next
            m_strCounty = m_strTemp
        End If
        ' The county postfix is escaped the same way.
        m_strHold = m_strCounty_PostFix
        If InStr(m_strHold, "'") > 0 Then
            m_strTemp = ""
            For i As Int16 = 1 To Len(m_strHold)
                m_strHoldChar = Mid(m_strHold, i, 1)
                If m_strHoldChar = "'" Then
                    m_strTemp = m_strTemp & "'"
                End If
                m_strTemp = m_strTemp & m_strHoldChar
            Next
            m_strCounty_PostFix = m_strTemp
        End If
        ' The court name is escaped the same way.
        m_strHold = m_strCourt
        If InStr(m_strHold, "'") > 0 Then
            m_strTemp = ""
            For i As Int16 = 1 To Len(m_strHold)
                m_strHoldChar = Mid(m_strHold, i, 1)
                If m_strHoldChar = "'" Then
                    m_strTemp = m_strTemp & "'"
                End If
                m_strTemp = m_strTemp & m_strHoldChar
            Next
            m_strCourt = m_strTemp
        End If
        ' The state is escaped the same way. The fee and SOL values are inserted as read.
        m_strHold = m_strState
        If InStr(m_strHold, "'") > 0 Then
            m_strTemp = ""
            For i As Int16 = 1 To Len(m_strHold)
                m_strHoldChar = Mid(m_strHold, i, 1)
                If m_strHoldChar = "'" Then
                    m_strTemp = m_strTemp & "'"
                End If
                m_strTemp = m_strTemp & m_strHoldChar
            Next
            m_strState = m_strTemp
        End If

        ' The insert names fourteen columns, and the values below follow the same order. Every
        ' value is sent as a quoted string, so the receiving columns get text literals whatever
        ' their declared types.
        m_strTemp = "INSERT INTO Judgment (AccountNumber, COUNTY_PREFIX, COUNTY, COUNTY_POSTFIX,"
        m_strTemp = m_strTemp & " Court, State, My_FEE, JC_FEE, PercentPrincipal,"
        m_strTemp = m_strTemp & " PercentCreditorFees, PercentCourtCosts, SOL, DebtPool, OnlineID"
        m_strTemp = m_strTemp & ") VALUES ("
        ' The account number needs no escaping here because apostrophes were refused at the start.
        m_strTemp = m_strTemp & "'" & p_strAccountNumber & "',"
        m_strTemp = m_strTemp & " '" & m_strCounty_Prefix & "',"
        m_strTemp = m_strTemp & " '" & m_strCounty & "',"
        m_strTemp = m_strTemp & " '" & m_strCounty_PostFix & "',"
        m_strTemp = m_strTemp & " '" & m_strCourt & "',"
        m_strTemp = m_strTemp & " '" & m_strState & "',"
        ' My_FEE receives m_strMyJudgmentFee, which holds the collection fee when the collection
        ' type is chosen.
        m_strTemp = m_strTemp & " '" & m_strMyJudgmentFee & "',"
        ' m_strJCJudgmentFee fills four columns in a row: JC_FEE, PercentPrincipal,
        ' PercentCreditorFees and PercentCourtCosts all start with the same value.
        m_strTemp = m_strTemp & " '" & m_strJCJudgmentFee & "',"
        m_strTemp = m_strTemp & " '" & m_strJCJudgmentFee & "',"
        m_strTemp = m_strTemp & " '" & m_strJCJudgmentFee & "',"
        m_strTemp = m_strTemp & " '" & m_strJCJudgmentFee & "',"
        ' SOL receives m_strSOL, which holds the collection SOL when the collection type is
        ' chosen.
        m_strTemp = m_strTemp & " '" & m_strSOL & "',"
        ' DebtPool receives m_strPool as NewPoolClick left it after trimming: either "Main" or the
        ' full text of the chosen pool item.
        m_strTemp = m_strTemp & " '" & m_strPool & "',"
        ' OnlineID receives p_strID for every database, including database 1, where NewClick set
        ' it from p_strOnlineID(1).
        m_strTemp = m_strTemp & " '" & p_strID & "'"
        ' The semicolon is part of this statement for every database, so none of the branches
        ' below adds one.
        m_strTemp = m_strTemp & ");"
        ' Database 1 runs the insert with no Try block, so an exception there goes back to
        ' NewPoolClick and its callers. Databases 2 to 5 each catch the error and may retry once.
        Select Case p_shoDataBase
            Case 1  'Access
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = m_strTemp
                m_command.ExecuteNonQuery()
                ' The backup copy receives the insert only after the local insert has succeeded. A
                ' failure on the backup leaves the local row in place.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                        m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = m_strTemp
                    m_command1.ExecuteNonQuery()
                End If
            ' In each of databases 2 to 5, a failure whose message contains one of three texts,
            ' compared in upper case, is treated as passing. The thread sleeps and the statement
            ' runs once more. Any other message, or a second failure, shows the error text and
            ' stack trace and leaves the method. Statements already run stay as they are.
            Case 2  'DB2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                ' CommandText is set before the Try, so the retry inside the Catch runs the same
                ' statement again.
                m_commandDB2.CommandText = m_strTemp
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch Ex As Exception
                    ' The message is upper-cased so the three checks match whatever case the
                    ' provider uses.
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        ' Sleep takes milliseconds, so the pause is seven times p_shoTimer. With
                        ' p_shoTimer at 500, it is 3500 ms. The UI thread is blocked for that
                        ' time, and the window does not repaint.
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch Exx As Exception
                            ' Visual Basic fills the Err object when a Catch block is entered, so
                            ' Err.Number reports a number for the exception just caught. Exiting
                            ' here skips the account screen, so the menu stays open with its
                            ' buttons disabled.
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        ' A message matching none of the three texts is reported at once, with no
                        ' retry.
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 3 follows the same single-retry pattern on m_commandDB3 and
            ' m_ConnectionDB3.
            Case 3  'DB3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = m_strTemp
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 4 follows the same single-retry pattern on m_commandDB4 and
            ' m_ConnectionDB4.
            Case 4  'DB4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = m_strTemp
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 5 follows the same single-retry pattern on m_commandDB5 and
            ' m_ConnectionDB5.
            Case 5  'DB5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = m_strTemp
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' A row in RPSyncA records the account number and its online ID. It is written when
        ' p_shoHasOnline is 1 or the account is in databases 2 to 5. With database 1 and
        ' p_shoHasOnline not 1, this step is skipped.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' Only the two key columns are written. The statement ends with its own semicolon for
            ' every database.
            m_strTemp = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
            m_strTemp = m_strTemp & ") VALUES ("
            m_strTemp = m_strTemp & "'" & p_strAccountNumber & "',"
            m_strTemp = m_strTemp & " '" & p_strID & "'"
            m_strTemp = m_strTemp & ");"
            ' Same dispatch as the Judgment insert: database 1 runs directly and is copied to the
            ' backup when p_shoUseBK is 1, while databases 2 to 5 retry once on the three matched
            ' messages.
            Select Case p_shoDataBase
                Case 1  'Access
                    If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = m_strTemp
                    m_command.ExecuteNonQuery()
                    ' On database 1 the sync row also goes to the backup copy, so both copies list
                    ' the same new accounts.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or
                            m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = m_strTemp
                        m_command1.ExecuteNonQuery()
                    End If
                Case 2  'DB2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or
                        m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    ' Database 2 writes the sync row through m_commandDB2. Databases 3 to 5 below
                    ' do the same through their own commands.
                    m_commandDB2.CommandText = m_strTemp
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch Ex As Exception
                        If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch Exx As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 3  'DB3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or
                        m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = m_strTemp
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch Ex As Exception
                        If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch Exx As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 4  'DB4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or
                        m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = m_strTemp
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch Ex As Exception
                        If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch Exx As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 5  'DB5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or
                        m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = m_strTemp
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch Ex As Exception
                        If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch Exx As Exception
                                MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select
        End If

        ' The account type is marked by setting one column to TRUE. The column name is taken from
        ' whichever of rdoJudgment, rdoSolicitation or rdoCollection is checked.
        m_strTemp = "UPDATE judgment SET "
        If rdoJudgment.Checked = True Then
            m_strTemp = m_strTemp & "judgment"
        End If
        If rdoSolicitation.Checked = True Then
            m_strTemp = m_strTemp & "solicitation"
        End If
        If rdoCollection.Checked = True Then
            m_strTemp = m_strTemp & "collection"
        End If
        ' The WHERE clause limits the update to the row just inserted, matched by account number.
        m_strTemp = m_strTemp & " = TRUE WHERE AccountNumber = '" & p_strAccountNumber & "'"
        ' For databases 2 to 5, the OnlineID filter is added with its semicolon, and the statement
        ' goes through OnlineSQL. m_strSQL is the field OnlineSQL rewrites, so it is loaded before
        ' the call and read back after. Example: "UPDATE judgment SET collection = TRUE WHERE
        ' AccountNumber = 'C106' AND OnlineID = 'x';" comes back with "collection = 'TRUE'".
        If p_shoDataBase > 1 Then
            m_strTemp = m_strTemp & " AND OnlineID = '" & p_strID & "';"
            m_strSQL = m_strTemp
            OnlineSQL()
            m_strTemp = m_strSQL
        End If

        ' Same dispatch and retry as the earlier steps, now running the type update.
        Select Case p_shoDataBase
            Case 1  'Access
                ' For database 1 the TRUE literal stays bare, and the semicolon is added here
                ' because no OnlineID clause brought one.
                m_strTemp = m_strTemp & ";"
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = m_strTemp
                m_command.ExecuteNonQuery()
                ' The backup copy receives the same type update, so its row carries the same flag.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                        m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = m_strTemp
                    m_command1.ExecuteNonQuery()
                End If
            Case 2  'DB2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                ' For databases 2 to 5, the command text is the quoted form produced by OnlineSQL.
                m_commandDB2.CommandText = m_strTemp
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 3  'DB3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = m_strTemp
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 4  'DB4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = m_strTemp
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 5  'DB5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = m_strTemp
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' This is the first of six deletes that remove rows held under this account number from
        ' LetterTable, DebtorIndex, debtorletters, payment2, payment1 and Garnishments. On
        ' databases 2 to 5 each delete is limited to this online ID. The new account therefore
        ' starts with none of those rows left over under its number.
        m_strTemp = "DELETE FROM LetterTable WHERE AccountNumber = '" & p_strAccountNumber & "'"
        If p_shoDataBase > 1 Then
            m_strTemp = m_strTemp & " AND OnlineID = '" & p_strID & "';"
        End If
        ' Each delete uses the same dispatch as the insert: database 1 runs directly and is
        ' mirrored to the backup when p_shoUseBK is 1, while databases 2 to 5 retry once on the
        ' three matched messages.
        Select Case p_shoDataBase
            Case 1  'Access
                ' For database 1 the semicolon is added here, since no OnlineID clause was
                ' appended.
                m_strTemp = m_strTemp & ";"
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = m_strTemp
                m_command.ExecuteNonQuery()
                ' The backup copy is cleared the same way, so both copies hold the same rows for
                ' this number.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                        m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = m_strTemp
                    m_command1.ExecuteNonQuery()
                End If
            Case 2  'DB2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                ' A failure on any delete for databases 2 to 5, after the one retry, leaves the
                ' method. The Judgment row and any earlier deletes stay in place.
                m_commandDB2.CommandText = m_strTemp
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 3  'DB3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = m_strTemp
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 4  'DB4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = m_strTemp
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 5  'DB5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = m_strTemp
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select
        ' DebtorIndex rows for this number are removed next, in the same way.
        m_strTemp = "DELETE FROM DebtorIndex WHERE AccountNumber = '" & p_strAccountNumber & "'"
        If p_shoDataBase > 1 Then
            m_strTemp = m_strTemp & " AND OnlineID = '" & p_strID & "';"
        End If
        ' Same five-way dispatch. Only the table name differs from the step above.
        Select Case p_shoDataBase
            Case 1  'Access
                m_strTemp = m_strTemp & ";"
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = m_strTemp
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                        m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = m_strTemp
                    m_command1.ExecuteNonQuery()
                End If
            Case 2  'DB2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = m_strTemp
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 3  'DB3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = m_strTemp
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 4  'DB4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = m_strTemp
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 5  'DB5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = m_strTemp
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' debtorletters rows for this number are removed next, in the same way.
        m_strTemp = "DELETE FROM debtorletters WHERE AccountNumber = '" & p_strAccountNumber & "'"
        If p_shoDataBase > 1 Then
            m_strTemp = m_strTemp & " AND OnlineID = '" & p_strID & "';"
        End If
        ' Same five-way dispatch and single retry as the other deletes.
        Select Case p_shoDataBase
            Case 1  'Access
                m_strTemp = m_strTemp & ";"
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = m_strTemp
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                        m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = m_strTemp
                    m_command1.ExecuteNonQuery()
                End If
            Case 2  'DB2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = m_strTemp
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 3  'DB3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = m_strTemp
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 4  'DB4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = m_strTemp
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 5  'DB5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = m_strTemp
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' payment2 rows for this number are removed next. payment1 follows.
        m_strTemp = "DELETE FROM payment2 WHERE AccountNumber = '" & p_strAccountNumber & "'"
        If p_shoDataBase > 1 Then
            m_strTemp = m_strTemp & " AND OnlineID = '" & p_strID & "';"
        End If
        ' Same five-way dispatch and single retry as the other deletes.
        Select Case p_shoDataBase
            Case 1  'Access
                m_strTemp = m_strTemp & ";"
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = m_strTemp
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                        m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = m_strTemp
                    m_command1.ExecuteNonQuery()
                End If
            Case 2  'DB2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = m_strTemp
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 3  'DB3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = m_strTemp
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 4  'DB4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = m_strTemp
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 5  'DB5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = m_strTemp
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' payment1 rows for this number are removed next, in the same way.
        m_strTemp = "DELETE FROM payment1 WHERE AccountNumber = '" & p_strAccountNumber & "'"
        If p_shoDataBase > 1 Then
            m_strTemp = m_strTemp & " AND OnlineID = '" & p_strID & "';"
        End If
        ' Same five-way dispatch and single retry as the other deletes.
        Select Case p_shoDataBase
            Case 1  'Access
                m_strTemp = m_strTemp & ";"
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = m_strTemp
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                        m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = m_strTemp
                    m_command1.ExecuteNonQuery()
                End If
            Case 2  'DB2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = m_strTemp
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 3  'DB3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = m_strTemp
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 4  'DB4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = m_strTemp
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 5  'DB5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = m_strTemp
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' Garnishments rows for this number are removed last. After this step every write for the
        ' new account is done.
        m_strTemp = "DELETE FROM Garnishments WHERE AccountNumber = '" & p_strAccountNumber & "'"
        If p_shoDataBase > 1 Then
            m_strTemp = m_strTemp & " AND OnlineID = '" & p_strID & "';"
        End If
        ' Same five-way dispatch and single retry as the other deletes.
        Select Case p_shoDataBase
            Case 1  'Access
                m_strTemp = m_strTemp & ";"
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = m_strTemp
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or
                        m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = m_strTemp
                    m_command1.ExecuteNonQuery()
                End If
            Case 2  'DB2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = m_strTemp
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 3  'DB3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = m_strTemp
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 4  'DB4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = m_strTemp
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 5  'DB5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = m_strTemp
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch Ex As Exception
                    If InStr(UCase(Ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(Ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(Ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch Exx As Exception
                            MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Exx.Message & "   " & Exx.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Ex.Message & "   " & Ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' The cursor is reset and DoEvents lets the screen repaint before the account screen is
        ' loaded.
        Cursor.Current = Cursors.Default
        Application.DoEvents()

        ' p_lngAccountCount grows by one for the new account. It is reached only after all writes
        ' above have succeeded.
        p_lngAccountCount = p_lngAccountCount + 1
        ' p_shoNeedAccountCount and p_shoSeeCreditorPercent are raised to 1. Nothing in this
        ' method reads them again.
        p_shoNeedAccountCount = 1
        p_shoSeeCreditorPercent = 1
        ' Set before Show: the account screen's Load runs inside Show.
        p_shoIsNew = 1

        Try
            ' Connections are closed before the account screen is shown, as each handler on this
            ' menu does before handing over to another screen.
            CloseConnections()
            ' Any exception from Show is taken to mean the report runtime is missing. The message
            ' offers a download and a second attempt.
            frmRPAccount.Show()
        Catch
            MsgBox("There is a problem loading Crystal Reports. RecoveryPro will direct you to a Crystal Report Runtime download. Select ‘Run’ if it is one of the options given. If not, select ‘Save’ and save the CRRuntime_12_2_mlb.exe file on your computer where you can find it (like on your desktop). After the download is complete, run the program from the saved location. If you get this error more than once, please contact:  support@vendor.example", MsgBoxStyle.Information)
            Try
                ' Process.Start with an address opens it through the system's default handler and
                ' returns at once. The next message makes the user confirm the install has
                ' finished before Show is tried again.
                System.Diagnostics.Process.Start("http://www.vendor.example/downloads/CRRuntime_12_2_mlb.exe")
                MsgBox("Click 'OK' AFTER the Crystal Reports Runtime download and install is complete!", MsgBoxStyle.Information)
                ' Connections are closed again before the retry, since anything opened during the
                ' failed Show would otherwise stay open.
                CloseConnections()
                frmRPAccount.Show()
            Catch
                MsgBox("There was an error starting the Crystal Report Runtime download. Go to http://www.vendor.example/software.html and attempt to run the Crystal Reports Runtime download from there. RecoveryPro will not close!", MsgBoxStyle.Critical)
                ' If the download cannot be started, the user and sync timers stop, connections
                ' close, and frmRPShutDown is closed. m_shoWhereToGo is not set, and this path
                ' does not close the menu itself.
                TimerUser.Enabled = False
                TimerSync.Enabled = False
                CloseConnections()
                frmRPShutDown.Close()
                Exit Sub
            End Try
        End Try
        ' With m_shoWhereToGo at 1, frmMenu_FormClosed only resets the cursor instead of closing
        ' frmRPShutDown. The value must be set before Close, because FormClosed runs inside that
        ' call.
        m_shoWhereToGo = 1
        ' Closing the menu also stops its timers and closes its connections again through
        ' frmMenu_FormClosed. The account screen shown above stays open.
        Me.Close()
    End Sub

End Class
