Imports System.Data.OleDb

Partial Public Class frmRPAdmin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A form closed in its own Load (no administrative privileges) returns from Show under .NET, with no
    ''' Shown; Mono disposes it there, then raises Shown on the disposed form, which is not passed on, and can
    ''' fail to make the disposed form visible. That failure is the refusal, not an error.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        ' The When filter swallows an ObjectDisposedException only once the form is already
        ' disposed; any other exception, or one raised while the form is still alive, still
        ' propagates.
        Try
            MyBase.SetVisibleCore(value)
        Catch ex As ObjectDisposedException When Me.IsDisposed
        End Try
    End Sub

    ''' <summary>
    ''' Skipping the base call keeps frmAdmin_Shown from running on a refused form, where lstDB is
    ''' empty and reading lstDB.Items(0) would throw.
    ''' </summary>
    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        If Not Me.IsDisposed Then MyBase.OnShown(e)
    End Sub

    ''' <summary>
    ''' Each lstDB entry is a display name, 200 spaces and the one-digit slot number (1 for the
    ''' local database, 2 to 5 for the online ones). The padding pushes the digit out of view, and
    ''' Right(…, 1) reads it back in Shown and in the double-click handler.
    ''' </summary>
    Private Sub frmAdmin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        ' The wait cursor stays until GetConnection sets the default cursor once the first
        ' connection has opened.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'only the databases this user administers
        lstDB.Items.Clear()
        ' A slot is offered only when it has an online ID and the admin flag for that slot equals
        ' 1.
        For i = 1 To 5
            If p_strOnlineID(i) > "" And p_shoIsAdmin(i) = 1 Then
                Select Case i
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
        Next

        ' Setting p_shoDontCloseMain keeps the menu open (cmdAdmin reads it after Show).
        If lstDB.Items.Count = 0 Then
            MsgBox("You do not have administrative privileges to enter this screen!", MsgBoxStyle.Exclamation)
            p_shoDontCloseMain = 1
            ' Closing inside Load is what SetVisibleCore and OnShown are written around; Exit Sub
            ' stops any later Load code from running on the closing form.
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub frmAdmin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' DoEvents lets the maximized form paint before the database queries block the UI thread.
        Me.WindowState = FormWindowState.Maximized
        System.Windows.Forms.Application.DoEvents()

        ' With several databases the user picks one in Panel2 (lstDB double-click).
        If lstDB.Items.Count > 1 Then
            Panel2.Visible = True
        Else
            ' With a single entry, the slot comes from its last character. For example, "Your
            ' Local Database" + 200 spaces + "1" gives "1", so Val sets p_shoDataBase to 1. This
            ' works only because every slot number has one digit.
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Items(0), 1))
            DoOnShow()
        End If

    End Sub

    ''' <summary>
    ''' lstDB.Text is the text of the selected item, so the same last-digit rule gives the slot.
    ''' </summary>
    Private Sub lstDB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDB.DoubleClick
        If lstDB.SelectedIndex > -1 Then
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Text, 1))
            ' The panel is hidden and painted away before the queries in DoOnShow start.
            Panel2.Visible = False
            System.Windows.Forms.Application.DoEvents()
            DoOnShow()
        End If
    End Sub

    ''' <summary>
    ''' PopulateUsers runs first because it sets lblUserName, which PopulateAccounts reads as its
    ''' collector filter. The timer starts only now because TimerUser_Tick needs p_shoDataBase to be
    ''' set.
    ''' </summary>
    Private Sub DoOnShow()

        PopulateUsers()
        PopulateAccounts()

        TimerUser.Enabled = True

    End Sub

    ''' <summary>
    ''' Fills lstUsers with "&lt; Select All &gt;" and the collectors (Users) of the chosen database.
    ''' </summary>
    Private Sub PopulateUsers()
        Dim i As Short

        ' m_strOldClick is always the first item and the starting label, so the list is never
        ' empty after this call. The handlers below use that to tell whether a database has been
        ' chosen.
        lstUsers.Items.Clear()
        lstUsers.Items.Add(m_strOldClick)

        m_strSQL = "SELECT UserName FROM Users"
        ' The OnlineID filter applies to every online slot, and to the local slot when
        ' p_shoHasOnline is 1. The parameter at the AddWithValue line is added under the same
        ' condition, so the single ? always has a value.
        If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then m_strSQL = m_strSQL & " WHERE OnlineID = ?"
        m_strSQL = m_strSQL & ";"

        Select Case p_shoDataBase
            Case 1
                ' For slot 1, users are read from m_ConnectionDB1 when both online and internet
                ' flags are 1, otherwise from m_Connection2. TimerUser_Tick makes the same choice,
                ' but PopulateAccounts reads slot 1 from m_Connection.
                If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                    GetConnection(m_ConnectionDB1)
                    m_daDataAdapterID = New OleDbDataAdapter(m_strSQL, m_ConnectionDB1)
                Else
                    GetConnection(m_Connection2)
                    m_daDataAdapterID = New OleDbDataAdapter(m_strSQL, m_Connection2)
                End If
            Case 2
                GetConnection(m_ConnectionDB2)
                m_daDataAdapterID = New OleDbDataAdapter(m_strSQL, m_ConnectionDB2)
            Case 3
                GetConnection(m_ConnectionDB3)
                m_daDataAdapterID = New OleDbDataAdapter(m_strSQL, m_ConnectionDB3)
            Case 4
                GetConnection(m_ConnectionDB4)
                m_daDataAdapterID = New OleDbDataAdapter(m_strSQL, m_ConnectionDB4)
            Case 5
                GetConnection(m_ConnectionDB5)
                m_daDataAdapterID = New OleDbDataAdapter(m_strSQL, m_ConnectionDB5)
        End Select
        If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then m_daDataAdapterID.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))

        ' Fill appends rows to an existing table, so clearing first stops users of a previously
        ' chosen database from piling up.
        m_recSelectID.Clear()
        m_daDataAdapterID.Fill(m_recSelectID)

        For i = 0 To m_recSelectID.Rows.Count - 1
            ' Names are trimmed because the selected one becomes lblUserName, which is compared
            ' with WhoAssigned.
            lstUsers.Items.Add(Trim(m_recSelectID.Rows(i).Item("UserName").ToString))
        Next i

        lblUserName.Text = m_strOldClick

    End Sub

    ''' <summary>
    ''' Lists the accounts assigned to the collector in lblUserName (every account for "&lt; Select All &gt;"),
    ''' up to txtNumber of them ordered by the date last worked, with their count and totals.
    ''' </summary>
    Private Sub PopulateAccounts()
        Dim i As Integer
        Dim l_lngShow As Long
        Dim l_strLine As String
        Dim l_strDate As String
        Dim l_decAmount As Decimal
        Dim l_decTotal As Decimal
        Dim l_decTotalJ As Decimal
        Dim l_decTotalC As Decimal

        ' Panel3 holds the progress bar and the cancel button. Clearing m_shoCancel and calling
        ' DoEvents shows the panel before the query runs.
        Panel3.Visible = True
        ProgressBar1.Value = 0
        m_shoCancel = 0
        System.Windows.Forms.Application.DoEvents()

        lstAccess.Items.Clear()

        m_strSQL = "SELECT AccountNumber, JD_Agreement_Name, WhoAssigned, LastWorked, Amount, Judgment, Collection FROM Judgment"
        m_strSQL = m_strSQL & " WHERE AccountNumber > ''"
        ' The filter is skipped only when the label holds the literal "< Select All >" text.
        If lblUserName.Text <> "< Select All >" Then m_strSQL = m_strSQL & " AND WhoAssigned = ?"
        ' Unlike PopulateUsers, this adds the OnlineID filter only for the online slots 2 to 5,
        ' never for the local one.
        If p_shoDataBase > 1 Then m_strSQL = m_strSQL & " AND OnlineID = ?"
        If rdoFirst.Checked = True Then
            m_strSQL = m_strSQL & " ORDER BY LastWorked DESC;"
        Else
            m_strSQL = m_strSQL & " ORDER BY LastWorked;"
        End If

        Select Case p_shoDataBase
            Case 1
                GetConnection(m_Connection)
                m_daDataAdapter = New OleDbDataAdapter(m_strSQL, m_Connection)
            Case 2
                GetConnection(m_ConnectionDB2)
                m_daDataAdapter = New OleDbDataAdapter(m_strSQL, m_ConnectionDB2)
            Case 3
                GetConnection(m_ConnectionDB3)
                m_daDataAdapter = New OleDbDataAdapter(m_strSQL, m_ConnectionDB3)
            Case 4
                GetConnection(m_ConnectionDB4)
                m_daDataAdapter = New OleDbDataAdapter(m_strSQL, m_ConnectionDB4)
            Case 5
                GetConnection(m_ConnectionDB5)
                m_daDataAdapter = New OleDbDataAdapter(m_strSQL, m_ConnectionDB5)
        End Select
        ' OleDb binds ? placeholders by position, so these parameters are added in the same order
        ' as their placeholders: WhoAssigned first, then OnlineID.
        If lblUserName.Text <> "< Select All >" Then m_daDataAdapter.SelectCommand.Parameters.AddWithValue("WhoAssigned", lblUserName.Text)
        If p_shoDataBase > 1 Then m_daDataAdapter.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))

        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        ' A blank or zero number shows every account.
        l_lngShow = Val(txtNumber.Text)
        ' Only the listed lines are limited. For example, txtNumber "25" with 100 rows lists 25
        ' accounts, but the count and totals still cover all 100. Text that Val reads as 0, such
        ' as letters, lists everything.
        If l_lngShow <= 0 Then l_lngShow = m_recSelect.Rows.Count

        ' A maximum of Count + 1 keeps Value = i + 1 in range for every row and still leaves a
        ' valid range when there are no rows.
        ProgressBar1.Maximum = m_recSelect.Rows.Count + 1
        For i = 0 To m_recSelect.Rows.Count - 1
            ' Val turns a null Amount (empty text) into 0, so that row adds nothing to the totals.
            l_decAmount = Val(m_recSelect.Rows(i).Item("Amount").ToString)
            l_decTotal = l_decTotal + l_decAmount
            ' The flags are compared upper-cased against "TRUE", so a boolean column's "True" text
            ' matches. The two totals are independent, so an account flagged as both adds its
            ' amount to each.
            If UCase(m_recSelect.Rows(i).Item("Judgment").ToString) = "TRUE" Then l_decTotalJ = l_decTotalJ + l_decAmount
            If UCase(m_recSelect.Rows(i).Item("Collection").ToString) = "TRUE" Then l_decTotalC = l_decTotalC + l_decAmount

            ' Cancel only stops adding lines. The loop still runs over every row, so the count and
            ' totals stay complete.
            If i < l_lngShow And m_shoCancel = 0 Then
                ' Date last worked, account, debtor, collector; the account number after the "#" at the far right.
                l_strDate = m_recSelect.Rows(i).Item("LastWorked").ToString
                ' Values that are not dates, such as a null LastWorked, are shown as they are.
                If IsDate(l_strDate) Then l_strDate = Format(CDate(l_strDate), "yyyy/MM/dd")
                l_strLine = l_strDate & Space(12)
                ' Each Left cut fixes a column: the date gets 12 characters, the account number
                ' 22, and the debtor name 32 (starting at 35 and 67). Longer values are cut in the
                ' visible column, but the full account number is kept after the "#".
                l_strLine = Microsoft.VisualBasic.Left(l_strLine, 12) & Trim(m_recSelect.Rows(i).Item("AccountNumber").ToString) & Space(22)
                l_strLine = Microsoft.VisualBasic.Left(l_strLine, 34) & Trim(m_recSelect.Rows(i).Item("JD_Agreement_Name").ToString) & Space(32)
                l_strLine = Microsoft.VisualBasic.Left(l_strLine, 66) & Trim(m_recSelect.Rows(i).Item("WhoAssigned").ToString)
                ' The 100 spaces push "#" and the account number out of view. cmdAccount_Click
                ' reads everything after the last "#", so a "#" inside the debtor or collector
                ' name does no harm.
                l_strLine = l_strLine & Space(100) & "#" & Trim(m_recSelect.Rows(i).Item("AccountNumber").ToString)
                lstAccess.Items.Add(l_strLine)
            End If

            ProgressBar1.Value = i + 1
            System.Windows.Forms.Application.DoEvents()
        Next i

        m_lngTotalAccounts = m_recSelect.Rows.Count
        lblNumberOfAccounts.Text = "# Accounts - This User: " & m_lngTotalAccounts
        lblTotalBalance.Text = FormatCurrency(l_decTotal)
        lblTotalJ.Text = FormatCurrency(l_decTotalJ)
        lblTotalC.Text = FormatCurrency(l_decTotalC)

        Panel3.Visible = False

    End Sub

    Private Sub lstUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUsers.Click
        If lstUsers.SelectedIndex < 0 Then Exit Sub
        ' Clicking the collector already shown does not run the query again.
        If lstUsers.Text = lblUserName.Text Then Exit Sub
        lblUserName.Text = lstUsers.Text
        PopulateAccounts()
    End Sub

    Private Sub rdoLast_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoLast.CheckedChanged, rdoFirst.CheckedChanged
        ' Each change unchecks one button and checks the other; the list is rebuilt once, for the checked one.
        If sender.Checked = False Or lstUsers.Items.Count = 0 Then Exit Sub
        PopulateAccounts()
    End Sub

    Private Sub txtNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumber.Leave
        ' A non-empty lstUsers means PopulateUsers has run, so a database is chosen and the query
        ' has a connection.
        If lstUsers.Items.Count = 0 Then Exit Sub
        PopulateAccounts()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' PopulateAccounts sees this flag during its per-row DoEvents and stops adding lines from
        ' the next row on.
        m_shoCancel = 1
    End Sub

    Private Sub cmdAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccount.Click
        Dim l_strItem As String

        If lstAccess.SelectedIndex < 0 Then Exit Sub

        l_strItem = lstAccess.Text
        ' InStrRev finds the last "#", so the account number is read from the hidden tail that
        ' PopulateAccounts appended.
        p_strAccountNumber = Mid(l_strItem, InStrRev(l_strItem, "#") + 1)
        ' The account screen is given the online ID of the slot the list was loaded from.
        p_strID = p_strOnlineID(p_shoDataBase)
        p_shoIsNew = 0

        ' FormClosed hands over to the account screen.
        m_shoWhereToGo = 3
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmAdmin_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The timers are stopped before the connections close, so no tick runs against a closed
        ' connection.
        Me.TimerUser.Enabled = False
        Me.TimerSync.Enabled = False

        CloseConnections()

        p_strFromScreen = "admin"
        ' Back to the menu, unless Go to Account was chosen (3), a lost connection the user gave up on
        ' ends the program, or the menu stayed open (entry refused).
        If m_shoWhereToGo = 3 Then
            frmRPAccount.Show()
        ElseIf p_shoSkipShutDown = 1 Then
            frmRPShutDown.Close()
        ElseIf p_shoDontCloseMain = 0 Then
            frmRPMenu.Show()
        End If

    End Sub

    ''' <summary>
    ''' Keeps the signed-in user's CurrentSigned and SignOutTime (UTC) fresh in the chosen database, so the
    ''' lapse test of the other sign-ins (now - 5 minutes later than either) does not take them as gone.
    ''' </summary>
    Private Sub TimerUser_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUser.Tick
        Dim l_Command As OleDbCommand

        ' The timer is paused while the write runs so a slow database cannot stack up ticks. It is
        ' switched back on at the end even when the write fails.
        TimerUser.Enabled = False

        m_strSQL = "UPDATE Users SET CurrentSigned = ?, SignOutTime = ? WHERE UserName = ?"
        If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then m_strSQL = m_strSQL & " AND OnlineID = ?"
        m_strSQL = m_strSQL & ";"

        Select Case p_shoDataBase
            Case 1
                If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                    GetConnection(m_ConnectionDB1)
                    l_Command = m_commandUserDB1
                Else
                    GetConnection(m_Connection2)
                    l_Command = m_commandUser2
                End If
            Case 2
                GetConnection(m_ConnectionDB2)
                l_Command = m_commandUserDB2
            Case 3
                GetConnection(m_ConnectionDB3)
                l_Command = m_commandUserDB3
            Case 4
                GetConnection(m_ConnectionDB4)
                l_Command = m_commandUserDB4
            ' Case Else covers slot 5, and any other value too.
            Case Else
                GetConnection(m_ConnectionDB5)
                l_Command = m_commandUserDB5
        End Select

        Try
            l_Command.CommandText = m_strSQL
            l_Command.Parameters.Clear()
            ' Both columns get the current UTC time.
            l_Command.Parameters.AddWithValue("CurrentSigned", Date.UtcNow)
            l_Command.Parameters.AddWithValue("SignOutTime", Date.UtcNow)
            ' If() turns a missing user name into an empty string, so the parameter never carries
            ' Nothing.
            l_Command.Parameters.AddWithValue("UserName", If(p_strUserID(p_shoDataBase), ""))
            ' The OnlineID condition matches the one used to build the SQL, so the parameter count
            ' matches the placeholders.
            If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then l_Command.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))
            l_Command.ExecuteNonQuery()
        Catch ex As Exception
            ' A busy database misses one tick; the next one writes the time again.
        End Try

        TimerUser.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens one of the form's connections, retrying as the other screens do, and closes the screen when the
    ''' user gives up.
    ''' </summary>
    Private Sub GetConnection(ByVal l_Connection As OleDbConnection)
        ' Resume runs the failing statement again. Errors 1 to 9 retry silently, and the tenth
        ' asks the user. intCount is never reset, so after a Yes, every further failure asks
        ' again.
        On Error GoTo DiaErr1
        Dim intCount As Short
        ' A broken connection is closed first so the next line can open it again from the Closed
        ' state.
        If l_Connection.State = ConnectionState.Broken Then l_Connection.Close()
        If l_Connection.State = ConnectionState.Closed Then l_Connection.Open()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
DiaErr1:
        intCount = intCount + 1
        If intCount < 10 Then Resume

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Only m_Connection and m_Connection2 count as local; m_ConnectionDB1 gets the online
        ' message even though it serves slot 1.
        Dim l_shoLocal As Boolean = l_Connection Is m_Connection Or l_Connection Is m_Connection2
        Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult
        If l_shoLocal Then
            ResponseValue = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?")
        Else
            ResponseValue = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?")
        End If
        If ResponseValue = MsgBoxResult.No Then
            If l_shoLocal Then
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            Else
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            End If
            ' These two flags make FormClosed take the shutdown branch instead of the account or
            ' menu screen.
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    Private Sub CloseConnections()
        ' Every connection that is open or broken is closed, including m_Connection1,
        ' m_Connection4 and m_ConnectionW, which this form never opens. Connections in any other
        ' state are left alone.
        If m_Connection.State = ConnectionState.Open Or m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection1.State = ConnectionState.Open Or m_Connection1.State = ConnectionState.Broken Then m_Connection1.Close()
        If m_Connection2.State = ConnectionState.Open Or m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        If m_Connection4.State = ConnectionState.Open Or m_Connection4.State = ConnectionState.Broken Then m_Connection4.Close()
        If m_ConnectionDB1.State = ConnectionState.Open Or m_ConnectionDB1.State = ConnectionState.Broken Then m_ConnectionDB1.Close()
        If m_ConnectionDB2.State = ConnectionState.Open Or m_ConnectionDB2.State = ConnectionState.Broken Then m_ConnectionDB2.Close()
        If m_ConnectionDB3.State = ConnectionState.Open Or m_ConnectionDB3.State = ConnectionState.Broken Then m_ConnectionDB3.Close()
        If m_ConnectionDB4.State = ConnectionState.Open Or m_ConnectionDB4.State = ConnectionState.Broken Then m_ConnectionDB4.Close()
        If m_ConnectionDB5.State = ConnectionState.Open Or m_ConnectionDB5.State = ConnectionState.Broken Then m_ConnectionDB5.Close()
        If m_ConnectionW.State = ConnectionState.Open Or m_ConnectionW.State = ConnectionState.Broken Then m_ConnectionW.Close()
    End Sub

End Class
