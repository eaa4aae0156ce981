Imports System.Data.OleDb

''' <summary>
''' The dialer's connections and work fields, its start (database choice, password, creditor and
''' last-result lists), the criteria pickers and buttons, and its close.
''' </summary>
Partial Public Class frmRPPhoneDialer
    Inherits System.Windows.Forms.Form

    ' The main and backup databases, the power dialer's exchange database (Contact1 in
    ' Contact2.mdb, the file the splash requires beside Contact1.mdb and that nothing else opens),
    ' the manual dialing list the account screen walks (Contact1.mdb) and the online databases.
    Dim m_Connection As New OleDbConnection(p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost)
    Dim m_Connection1 As New OleDbConnection(p_strConnectionString & p_strRecoveryProPathBK & p_strMainPassPost)
    Dim m_Connection6 As New OleDbConnection(p_strOnlinePath7A)
    Dim m_Connection7 As New OleDbConnection(p_strOnlinePath7)
    Dim m_ConnectionDB2 As New OleDbConnection(p_strOnlinePathDB2)
    Dim m_ConnectionDB3 As New OleDbConnection(p_strOnlinePathDB3)
    Dim m_ConnectionDB4 As New OleDbConnection(p_strOnlinePathDB4)
    Dim m_ConnectionDB5 As New OleDbConnection(p_strOnlinePathDB5)
    ''' <summary>
    ''' Each command starts with empty text and stays bound to its own connection, so CommandText
    ''' has to be set before the command runs.
    ''' </summary>
    Dim m_command As New OleDbCommand("", m_Connection)
    Dim m_command1 As New OleDbCommand("", m_Connection1)
    Dim m_command6 As New OleDbCommand("", m_Connection6)
    Dim m_command7 As New OleDbCommand("", m_Connection7)
    Dim m_commandDB2 As New OleDbCommand("", m_ConnectionDB2)
    Dim m_commandDB3 As New OleDbCommand("", m_ConnectionDB3)
    Dim m_commandDB4 As New OleDbCommand("", m_ConnectionDB4)
    Dim m_commandDB5 As New OleDbCommand("", m_ConnectionDB5)
    ''' <summary>
    ''' FillSelected builds a new adapter on every call, and that adapter holds the last statement
    ''' and its OnlineID parameter.
    ''' </summary>
    Dim m_daDataAdapter As OleDbDataAdapter
    Dim m_daDataAdapterAccounts As OleDbDataAdapter
    ''' <summary>
    ''' This is the shared result table for FillSelected, and each call empties it. A caller must
    ''' read what it needs before the next FillSelected call replaces the rows.
    ''' </summary>
    Dim m_recSelect As New DataTable
    Dim m_recSelectAccounts As New DataTable
    Dim m_shoBarMax As Short
    ''' <summary>
    ''' Set to 1 by DoOnShow only when m_Connection6 opens. The power dialer and save buttons are
    ''' enabled only when it is 1.
    ''' </summary>
    Dim m_shoHasDialer As Short
    ''' <summary>
    ''' Set to 1 by cmdPowerDialer and to 0 by cmdManualDialer, before PopulateContact1DB runs.
    ''' </summary>
    Dim m_shoPowerDialer As Short
    Dim m_shoStatusBar As Short
    ' 1 when the screen closes to hand the manual dialing list to the account screen.
    Dim m_shoWhereToGo As Short
    Dim m_strSQL As String
    ''' <summary>
    ''' Filled from the first PreferencesOther row. When no row comes back, these keep their earlier
    ''' values, which are Nothing on the first load.
    ''' </summary>
    Dim m_strUserDefinedType1 As String
    Dim m_strUserDefinedType2 As String
    Dim m_strUserDefinedType3 As String

    ''' <summary>
    ''' Lists only the slots whose online ID is not empty, so the list can hold anywhere from zero
    ''' to five entries, and slot 1 is the local database.
    ''' </summary>
    Private Sub frmRPPhoneDialer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim shoX As Short
        For shoX = 1 To 5
            ' The slot number is the entry's last character, read back by Shown and lstDB.
            If p_strOnlineID(shoX) > "" Then
                ' The 200 spaces push the slot digit out of view in the list box while keeping it
                ' as the text's final character. For example, the first entry ends in
                ' "...Database" followed by spaces and then "1".
                Select Case shoX
                    Case 1
                        lstDB.Items.Add("Your Local Database" & Space(200) & "1")
                    Case 2
                        lstDB.Items.Add(p_strOnlineName1 & Space(200) & "2")
                    Case 3
                        lstDB.Items.Add(p_strOnlineName2 & Space(200) & "3")
                    Case 4
                        lstDB.Items.Add(p_strOnlineName3 & Space(200) & "4")
                    Case 5
                        lstDB.Items.Add(p_strOnlineName4 & Space(200) & "5")
                End Select
            End If
        Next shoX
    End Sub

    ''' <summary>
    ''' With one database there is nothing to choose, so the password and the loading run at once.
    ''' With several, Panel1 waits for a double-click in lstDB.
    ''' </summary>
    Private Sub frmRPPhoneDialer_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The form is maximized and DoEvents lets it paint before the password prompt and the
        ' queries take over the thread.
        Me.WindowState = FormWindowState.Maximized
        Application.DoEvents()
        If lstDB.Items.Count > 1 Then
            Panel1.Visible = True
        Else
            ' Reading only the last character works because slot numbers are the single digits 1
            ' to 5. Val("1") gives 1, which selects the local database branches everywhere else.
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(CStr(lstDB.Items(0)), 1))
            Password()
            DoOnShow()
        End If
    End Sub

    Private Sub lstDB_DoubleClick(sender As Object, e As EventArgs) Handles lstDB.DoubleClick
        If lstDB.SelectedIndex > -1 Then
            ' lstDB.Text is the selected entry, so this reads back the slot digit that Load
            ' appended.
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Text, 1))
            Panel1.Visible = False
            Application.DoEvents()
            Password()
            DoOnShow()
        End If
    End Sub

    Private Sub frmRPPhoneDialer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers are turned off first, so no Tick fires while the connections are being
        ' closed.
        TimerSync.Enabled = False
        TimerUser.Enabled = False
        ' Every connection this form may have opened is closed before control passes to another
        ' screen.
        CloseConnections()
        ' 1: the manual list is made and the account screen works through it; otherwise back to the menu.
        If m_shoWhereToGo = 1 Then
            ' No account is handed over: the account screen opens on the list's first.
            p_strAccountNumber = ""
            ' Showing the next screen from FormClosed means every route out of the form, including
            ' a failed password or connection, lands on either the account screen or the menu.
            frmRPAccount.Show()
        Else
            frmRPMenu.Show()
        End If
    End Sub

    ''' <summary>Asks for the selected database's password, when it has one, and closes the screen on a wrong one.</summary>
    Private Sub Password()
        ' shoPass is 1 when access is granted: either the database has no password or the typed
        ' text matches.
        Dim shoPass As Short
        ' An empty password entry for the chosen slot means no prompt is shown.
        If p_strPassword(p_shoDataBase) = "" Then
            shoPass = 1
        Else
            shoPass = 0
            ' InputBox returns an empty string on Cancel.
            Dim answer As Object = InputBox("Password Required - Please Enter Password:", "Password Required")
            If answer = p_strPassword(p_shoDataBase) Then
                shoPass = 1
            End If
            ' The "Invalid Password" message appears only for a wrong, non-empty answer. Cancel or
            ' an empty answer closes the screen without it.
            If shoPass = 0 And answer > "" Then MsgBox("Invalid Password")
            If shoPass = 0 Then
                p_shoDontCloseMain = 1
                ' Closing runs FormClosed, where m_shoWhereToGo is still 0, so the menu is shown
                ' again.
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens m_daDataAdapter on strSQL against the database chosen in p_shoDataBase (the online
    ''' ones with the OnlineID parameter for the statement's one "?") and fills m_recSelect.
    ''' </summary>
    Private Sub FillSelected(ByVal strSQL As String)
        ' Each case reopens its connection only when it is Closed or Broken, so an already open
        ' connection is reused across calls.
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' The local database takes no parameter. For the online slots, OleDb fills "?" markers by
        ' position, so the statement must hold exactly one "?" and it is filled with this slot's
        ' OnlineID.
        If p_shoDataBase > 1 Then
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))
        End If
        m_recSelect.Clear()
        ' The columns are dropped along with the rows so the table takes on the shape of the new
        ' query instead of merging it with the previous one.
        m_recSelect.Columns.Clear()
        m_daDataAdapter.Fill(m_recSelect)
    End Sub

    ''' <summary>
    ''' Loads the user-defined status types (PreferencesOther), fills the creditor and last-result
    ''' pickers, finds whether the power dialer's database can be opened, and enables the criteria
    ''' and the buttons.
    ''' </summary>
    Private Sub DoOnShow()
        ' Each of the three queries below is run through FillSelected, and its rows are copied out
        ' of m_recSelect before the next query replaces them.
        Dim strSQL As String
        Dim lngI As Long
        Cursor.Current = Cursors.WaitCursor
        strSQL = "SELECT UserDefinedType1, UserDefinedType2, UserDefinedType3 FROM PreferencesOther"
        ' For online databases, the rows are limited to the chosen slot's OnlineID, which
        ' FillSelected binds to the "?".
        If p_shoDataBase > 1 Then strSQL = strSQL & " WHERE OnlineID = ?"
        FillSelected(strSQL & ";")
        ' Only the first row is read. With no rows, the three type fields keep their previous
        ' values.
        If m_recSelect.Rows.Count > 0 Then
            m_strUserDefinedType1 = Trim(m_recSelect.Rows(0).Item("UserDefinedType1").ToString)
            m_strUserDefinedType2 = Trim(m_recSelect.Rows(0).Item("UserDefinedType2").ToString)
            m_strUserDefinedType3 = Trim(m_recSelect.Rows(0).Item("UserDefinedType3").ToString)
        End If
        ' Creditor entries are the name, padding, then "#" and the creditor's ID.
        lstNameList.Items.Clear()
        strSQL = "SELECT C_CreditorsIDName, IdNumber FROM Creditors"
        If p_shoDataBase > 1 Then strSQL = strSQL & " WHERE OnlineID = ?"
        FillSelected(strSQL & " ORDER BY C_CreditorsIDName;")
        For lngI = 0 To m_recSelect.Rows.Count - 1
            ' The 100 spaces keep the ID out of view in the list. lstNameList_Click later splits
            ' the item at the last "#", so a name that itself contains "#" still splits correctly.
            lstNameList.Items.Add(Trim(m_recSelect.Rows(lngI).Item("C_CreditorsIDName").ToString) & Space(100) & "#" & Trim(m_recSelect.Rows(lngI).Item("IdNumber").ToString))
        Next lngI
        ' The results the debtors' last calls were left with.
        lstLastResults.Items.Clear()
        ' LastResult > '' leaves out empty results, and it also leaves out NULL ones, since a
        ' comparison with NULL is never true. DISTINCT lists each result once.
        strSQL = "SELECT DISTINCT LastResult FROM Debtors WHERE LastResult > ''"
        ' "AND" is used here because the statement already has a WHERE clause.
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = ?"
        FillSelected(strSQL & " ORDER BY LastResult;")
        For lngI = 0 To m_recSelect.Rows.Count - 1
            lstLastResults.Items.Add(Trim(m_recSelect.Rows(lngI).Item("LastResult").ToString))
        Next lngI
        ' The power buttons are offered only when the power dialer's database opens.
        m_shoHasDialer = 0
        Try
            ' The connection opened by this check is left open until CloseConnections runs. A
            ' failure here only hides the power features and shows no error.
            If m_Connection6.State = ConnectionState.Closed Or m_Connection6.State = ConnectionState.Broken Then m_Connection6.Open()
            m_shoHasDialer = 1
        Catch ex As Exception
            m_shoHasDialer = 0
        End Try
        ' The criteria panels and the manual dialer are enabled whether or not the power dialer's
        ' database opened.
        Panel2.Enabled = True
        Panel5.Enabled = True
        Panel6.Enabled = True
        cmdManualDialer.Enabled = True
        If m_shoHasDialer = 1 Then
            cmdPowerDialer.Enabled = True
            cmdSave.Enabled = True
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstNameList_Click(sender As Object, e As EventArgs) Handles lstNameList.Click
        Dim strItem As String
        If lstNameList.SelectedIndex > -1 Then
            strItem = lstNameList.Text
            ' The creditor name is everything before the last "#", trimmed of the padding. For an
            ' item built as "Smith Co", then spaces, then "#12", this gives "Smith Co" here and
            ' "12" for the ID.
            lblCreditor.Text = Trim(Microsoft.VisualBasic.Left(strItem, InStrRev(strItem, "#") - 1))
            ' Both reads assume the item holds a "#", and every item DoOnShow adds has one.
            txtIdNumber.Text = Trim(Microsoft.VisualBasic.Right(strItem, Len(strItem) - InStrRev(strItem, "#")))
            ' Choosing a creditor also ticks its criterion, so the pick takes effect without a
            ' second click.
            chkCreditor.Checked = True
        End If
    End Sub

    Private Sub chkState_CheckedChanged(sender As Object, e As EventArgs) Handles chkState.CheckedChanged
        ' The state list can be used only while its criterion is checked.
        lstStates.Enabled = chkState.Checked
    End Sub

    Private Sub lstStates_Click(sender As Object, e As EventArgs) Handles lstStates.Click
        ' Entries read "CA   California": the state code is the first two characters.
        If lstStates.SelectedIndex > -1 Then
            txtState.Text = Microsoft.VisualBasic.Left(lstStates.Text, 2)
        End If
    End Sub

    Private Sub lstLastResults_Click(sender As Object, e As EventArgs) Handles lstLastResults.Click
        If lstLastResults.SelectedIndex > -1 Then
            ' The chosen result is copied to the label and its criterion is ticked, in the same
            ' way as a creditor pick.
            lblLastResults.Text = lstLastResults.Text
            chkLastResults.Checked = True
        End If
    End Sub

    Private Sub cmdPowerDialer_Click(sender As Object, e As EventArgs) Handles cmdPowerDialer.Click
        m_shoPowerDialer = 1
        ' Panel3 is shown while the list is built, and DoEvents paints it before the long call
        ' blocks the thread.
        Panel3.Visible = True
        Application.DoEvents()
        PopulateContact1DB()
        ' Only the power path hides Panel3 again after PopulateContact1DB returns.
        Panel3.Visible = False
    End Sub

    Private Sub cmdManualDialer_Click(sender As Object, e As EventArgs) Handles cmdManualDialer.Click
        m_shoPowerDialer = 0
        ' Entries from an earlier manual run are cleared before the list is rebuilt.
        lstAccounts.Items.Clear()
        Panel3.Visible = True
        Application.DoEvents()
        PopulateContact1DB()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        SaveCampaign()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' A value of 0 makes FormClosed return to the menu instead of the account screen.
        m_shoWhereToGo = 0
        Me.Close()
    End Sub

    Private Sub CloseConnections()
        ' Only Open and Broken connections are closed, so connections that were never opened are
        ' skipped.
        If m_Connection.State = ConnectionState.Open Or m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection1.State = ConnectionState.Open Or m_Connection1.State = ConnectionState.Broken Then m_Connection1.Close()
        If m_Connection6.State = ConnectionState.Open Or m_Connection6.State = ConnectionState.Broken Then m_Connection6.Close()
        If m_Connection7.State = ConnectionState.Open Or m_Connection7.State = ConnectionState.Broken Then m_Connection7.Close()
        If m_ConnectionDB2.State = ConnectionState.Open Or m_ConnectionDB2.State = ConnectionState.Broken Then m_ConnectionDB2.Close()
        If m_ConnectionDB3.State = ConnectionState.Open Or m_ConnectionDB3.State = ConnectionState.Broken Then m_ConnectionDB3.Close()
        If m_ConnectionDB4.State = ConnectionState.Open Or m_ConnectionDB4.State = ConnectionState.Broken Then m_ConnectionDB4.Close()
        If m_ConnectionDB5.State = ConnectionState.Open Or m_ConnectionDB5.State = ConnectionState.Broken Then m_ConnectionDB5.Close()
    End Sub

    ''' <summary>
    ''' Rewrites boolean comparisons in m_strSQL so that TRUE and FALSE are sent as quoted text
    ''' literals for the online databases. Only five exact patterns are handled: "= TRUE", ", TRUE",
    ''' "= FALSE", ", FALSE" and "&lt;&gt; FALSE", each with exactly one space.
    ''' </summary>
    Private Sub OnlineSQL()

        Dim intI As Short

        ' Each loop runs until InStr finds no match, replacing one occurrence per pass. The TRUE
        ' loops run before the FALSE loops, and no TRUE pattern can match inside a FALSE one.
        Do

            ' The search runs on an upper-cased copy, so "= true" also matches, but the literal
            ' written back is always the upper-case 'TRUE'. The positions carry over because UCase
            ' does not change the length of the text.
            intI = InStr(UCase(m_strSQL), "= TRUE")
            If intI > 0 Then

                ' Keeps everything before the match, writes the quoted literal, and keeps what
                ' follows the six matched characters. For "X = TRUE" (length 8), intI is 3, Left
                ' gives "X ", and Right takes 8 - 3 - 5 = 0 characters, giving "X = 'TRUE'". The
                ' loop ends because the inserted quote breaks the pattern at that spot, so each
                ' pass removes one occurrence.
                m_strSQL = Strings.Left(m_strSQL, intI - 1) & "= " & "'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 5)

            End If

        Loop Until intI = 0

        ' This loop catches TRUE as a list item, as in a VALUES or IN list, where a comma and a
        ' space come before it.
        Do

            intI = InStr(UCase(m_strSQL), ", TRUE")
            If intI > 0 Then

                ' Same arithmetic as the "= TRUE" case, because ", TRUE" is also six characters
                ' long.
                m_strSQL = Strings.Left(m_strSQL, intI - 1) & ", " & "'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 5)

            End If

        Loop Until intI = 0

        Do

            intI = InStr(UCase(m_strSQL), "= FALSE")
            If intI > 0 Then

                ' "= FALSE" is seven characters, so the tail is Len - intI - 6. For "A = FALSE"
                ' (length 9), intI is 3 and the tail is 0 characters.
                m_strSQL = Strings.Left(m_strSQL, intI - 1) & "= " & "'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 6)


            End If

        Loop Until intI = 0

        ' The tail arithmetic is the same as for "= FALSE", because ", FALSE" is also seven
        ' characters long.
        Do

            intI = InStr(UCase(m_strSQL), ", FALSE")
            If intI > 0 Then

                m_strSQL = Strings.Left(m_strSQL, intI - 1) & ", " & "'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 6)

            End If

        Loop Until intI = 0

        Do

            intI = InStr(UCase(m_strSQL), "<> FALSE")
            If intI > 0 Then

                ' "<> FALSE" is eight characters, so the tail is Len - intI - 7. No "=" pattern
                ' above can match this text, so the order of the loops does not matter for it.
                m_strSQL = Strings.Left(m_strSQL, intI - 1) & "<> " & "'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - intI - 7)

            End If

        Loop Until intI = 0

    End Sub

    ''' <summary>
    ''' Opens m_Connection, first closing it if it is Broken. Any failure jumps to Retry_Connection,
    ''' whose plain Resume runs the failed statement again.
    ''' </summary>
    Private Sub GetConnection()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_Connection.State = ConnectionState.Broken Then
            m_Connection.Close()
        End If

        If m_Connection.State = ConnectionState.Closed Then
            m_Connection.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
Retry_Connection:
        ' intAttempts starts at 0 on each call. The first nine failures retry at once without
        ' telling the user.
        intAttempts = intAttempts + 1

        ' Once the count reaches 10, each further failure asks the user, since Yes resumes without
        ' resetting the count.
        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Your local server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            ' Answering No shows a message and closes the form, and FormClosed then returns to the
            ' menu because m_shoWhereToGo is 0.
            If intResponse = vbNo Then
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same retry scheme as GetConnection, applied to the backup connection m_Connection1.
    ''' </summary>
    Private Sub GetConnection1()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_Connection1.State = ConnectionState.Broken Then
            m_Connection1.Close()
        End If

        If m_Connection1.State = ConnectionState.Closed Then
            m_Connection1.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Your local server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same retry scheme as GetConnection, applied to the power dialer's connection m_Connection6.
    ''' </summary>
    Private Sub GetConnection6()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_Connection6.State = ConnectionState.Broken Then
            m_Connection6.Close()
        End If

        If m_Connection6.State = ConnectionState.Closed Then
            m_Connection6.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Your local server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same retry scheme as GetConnection, applied to m_Connection7.
    ''' </summary>
    Private Sub GetConnection7()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_Connection7.State = ConnectionState.Broken Then
            m_Connection7.Close()
        End If

        If m_Connection7.State = ConnectionState.Closed Then
            m_Connection7.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Your local server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same retry scheme for the second online slot. It shows online-server messages, and on
    ''' success it does not reset the cursor.
    ''' </summary>
    Private Sub GetConnectionDB2()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionDB2.State = ConnectionState.Broken Then
            m_ConnectionDB2.Close()
        End If

        If m_ConnectionDB2.State = ConnectionState.Closed Then
            m_ConnectionDB2.Open()
        End If

        ' The caller's wait cursor stays in place after a successful open.
        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Online server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as GetConnectionDB2, but for the third online slot.
    ''' </summary>
    Private Sub GetConnectionDB3()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionDB3.State = ConnectionState.Broken Then
            m_ConnectionDB3.Close()
        End If

        If m_ConnectionDB3.State = ConnectionState.Closed Then
            m_ConnectionDB3.Open()
        End If

        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Online server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as GetConnectionDB2, but for the fourth online slot.
    ''' </summary>
    Private Sub GetConnectionDB4()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionDB4.State = ConnectionState.Broken Then
            m_ConnectionDB4.Close()
        End If

        If m_ConnectionDB4.State = ConnectionState.Closed Then
            m_ConnectionDB4.Open()
        End If

        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Online server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as GetConnectionDB2, but for the fifth online slot.
    ''' </summary>
    Private Sub GetConnectionDB5()
        Dim intAttempts As Short
        On Error GoTo Retry_Connection
        If m_ConnectionDB5.State = ConnectionState.Broken Then
            m_ConnectionDB5.Close()
        End If

        If m_ConnectionDB5.State = ConnectionState.Closed Then
            m_ConnectionDB5.Open()
        End If

        Exit Sub
Retry_Connection:
        intAttempts = intAttempts + 1

        If intAttempts < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim strMessage As String = "Online server is busy. Do you want to try to reconnect?"
            Dim intStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
            Dim strTitle As String = "Server Busy - Retry?"
            Dim intResponse As MsgBoxResult = MsgBox(strMessage, intStyle, strTitle)
            If intResponse = vbNo Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub
End Class
