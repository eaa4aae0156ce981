Imports System.Data.OleDb

Partial Public Class frmRPLicense
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A form closed in its own Load (the password veto) returns from Show under .NET, with no Shown; Mono
    ''' disposes it there, then raises Shown on the disposed form, which is not passed on, and can fail to
    ''' make the disposed form visible. That failure is the veto, not an error.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        ' The When filter swallows the exception only for a form that is already disposed; the
        ' same exception on a live form still propagates.
        Try
            MyBase.SetVisibleCore(value)
        Catch ex As ObjectDisposedException When Me.IsDisposed
        End Try
    End Sub

    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        ' Skipping the base call keeps frmLicense_Shown from running its queries and filling
        ' labels and radio buttons on a disposed form.
        If Not Me.IsDisposed Then MyBase.OnShown(e)
    End Sub

    Private Sub frmLicense_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Controls are rescaled before the password prompt. DoEvents lets pending window messages
        ' run before the modal InputBox blocks.
        SetResolution()
        System.Windows.Forms.Application.DoEvents()

        ' A wrong or cancelled password sets p_shoDontCloseMain = 1 and closes this form, which
        ' keeps the menu open (cmdLicensing reads the flag after Show).
        Password()

    End Sub

    Private Sub frmLicense_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim l_strSQL As String
        Dim l_shoPlan As Short

        ' Maximizing is done here rather than in Load, so it happens only once the password check
        ' has let the form open.
        Me.WindowState = FormWindowState.Maximized
        System.Windows.Forms.Application.DoEvents()

        'the plan, users and amount due as this install last wrote them
        l_strSQL = "SELECT NumberOfAccounts, NumberOfUsers, AmountDue FROM ProgramSettings;"

        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
            GetConnection2()
        End If

        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection2)
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        ' The plan starts from p_shoMaxAccounts and is replaced only by a positive stored value.
        ' For example, NumberOfAccounts "100" gives Val 100 and checks rdo100, while "0" or an
        ' empty field keeps the default.
        l_shoPlan = p_shoMaxAccounts
        If m_recSelect.Rows.Count > 0 Then
            If Val(m_recSelect.Rows(0).Item("NumberOfAccounts").ToString) > 0 Then l_shoPlan = Val(m_recSelect.Rows(0).Item("NumberOfAccounts").ToString)
            lblUsers.Text = Trim(m_recSelect.Rows(0).Item("NumberOfUsers").ToString)
            lblAmountDue.Text = Trim(m_recSelect.Rows(0).Item("AmountDue").ToString)
        End If
        lblCurrentAccounts.Text = p_lngAccountCount

        ' Only the listed plan sizes have their own button. Any other value, such as 150, falls to
        ' Case Else and checks rdo5.
        Select Case l_shoPlan
            Case 25
                rdo25.Checked = True
            Case 100
                rdo100.Checked = True
            Case 200
                rdo200.Checked = True
            Case 300
                rdo300.Checked = True
            Case 400
                rdo400.Checked = True
            Case 500
                rdo500.Checked = True
            Case 600
                rdo600.Checked = True
            Case 999
                rdo999.Checked = True
            Case Else
                rdo5.Checked = True
        End Select
        If p_shoAccounts100 = 1 Then chkAccounts100.Checked = True

        'the paid searches, the balance and the software payments are on the licence server
        GetConnection4()
        ' If the licence server could not be opened, the search and software lists and the search
        ' balance are left unfilled.
        If m_Connection4.State <> ConnectionState.Open Then Exit Sub

        PopulateSearchList()
        PopulateSoftwareList()

    End Sub

    Private Sub frmLicense_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The timers stop before the connections close, so no later tick fires against connections
        ' this handler has just closed.
        TimerUser.Enabled = False
        TimerSync.Enabled = False

        CloseConnections()

        p_strFromScreen = "license"
        ' A lost connection the user gave up on ends the program; otherwise back to the menu, unless it
        ' stayed open (entry refused).
        If p_shoSkipShutDown = 1 Then
            frmRPShutDown.Close()
        ElseIf p_shoDontCloseMain = 0 Then
            frmRPMenu.Show()
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On Error with Resume retries the line that failed. Failures 1 to 9 retry silently. From the
    ''' 10th on, each failure asks the user, because intCount is never reset. Answering No sets
    ''' p_shoSkipShutDown = 1 and closes the form, and FormClosed then closes frmRPShutDown instead
    ''' of showing the menu.
    ''' </summary>
    Private Sub GetConnection2()
        On Error GoTo DiaErr4
        Dim intCount As Short
        ' A broken connection is closed first because Open works only on a closed connection.
        ' After that close, the next test sees Closed and reopens it.
        If m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        If m_Connection2.State = ConnectionState.Closed Then m_Connection2.Open()
        ' The cursor is reset on success because a Yes answer below sets the wait cursor before
        ' retrying.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
DiaErr4:
        intCount = intCount + 1
        If intCount < 10 Then Resume

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?")
        If ResponseValue = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    ''' <summary>
    ''' This follows the same retry and give-up path as GetConnection2, but for the licence-server
    ''' connection. It does not reset the cursor on success, so a wait cursor set by a Yes answer
    ''' stays until something else changes it.
    ''' </summary>
    Private Sub GetConnection4()
        On Error GoTo DiaErr1
        Dim intCount As Short
        If m_Connection4.State = ConnectionState.Broken Then m_Connection4.Close()
        If m_Connection4.State = ConnectionState.Closed Then m_Connection4.Open()
        Exit Sub
DiaErr1:
        intCount = intCount + 1
        If intCount < 10 Then Resume

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Dim ResponseValue As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?")
        If ResponseValue = MsgBoxResult.No Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            p_shoSkipShutDown = 1
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    Private Sub CloseConnections()
        ' Each of the ten connections is closed only when it is open or broken; any other state is
        ' left as it is.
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
