' Scales the splash form and its child controls by the factors held in p_dblWidthPer and
' p_dblHeightPer, then recentres it on the primary monitor. It also opens three database
' connections using one shared retry pattern. SetResolution walks the form's own controls, then
' the children of MainLayoutPanel and DetailsLayoutPanel, multiplying positions, sizes and font
' sizes by those factors. Each GetConnection method closes its connection if it is broken and
' opens it if it is closed. Errors go to a handler that silently retries up to nine times, then
' lets the user keep retrying or end the application.
Imports System.Drawing.Color
Imports System.Data
Imports System.Data.OleDb
Imports System.ServiceProcess
Imports System.Management
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security.AccessControl

Partial Public NotInheritable Class frmRPSplashScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The two layout panels whose child controls SetResolution scales separately from the form's
    ''' top-level controls.
    ''' </summary>
    Friend WithEvents MainLayoutPanel As TableLayoutPanel
    Friend WithEvents DetailsLayoutPanel As TableLayoutPanel

    Private Sub SetResolution()
        Dim l_intOriginalH As Integer
        Dim l_intOriginalW As Integer
        Dim l_dblWidthPer As Double = 0
        Dim l_dblHeightPer As Double = 0
        Dim l_controlx As Control
        Dim l_Iix As Short
    
        With System.Windows.Forms.SystemInformation.PrimaryMonitorSize
            l_intOriginalH = .Height
            l_intOriginalW = .Width
        End With
        l_dblWidthPer = p_dblWidthPer
        l_dblHeightPer = p_dblHeightPer
    
        ' A factor of 0 is treated as 1, so an unset factor leaves that dimension unchanged. When
        ' both factors end up as 1, nothing is resized or moved.
        If l_dblWidthPer = 0 Then l_dblWidthPer = 1
        If l_dblHeightPer = 0 Then l_dblHeightPer = 1
    
        If l_dblWidthPer <> 1 Or l_dblHeightPer <> 1 Then
        
            Me.Height = Me.Height * l_dblHeightPer
            Me.Width = Me.Width * l_dblWidthPer
                        
            ' Any TableLayoutPanel here keeps its font and size but still has its location scaled.
            For Each l_controlx In Me.Controls
                If UCase(l_controlx.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.TABLELAYOUTPANEL" Then
                    ' The new font size is stored in a Short, so the product is rounded to a whole
                    ' number. For example, 10 * 1.25 = 12.5 rounds to even, giving 12, and 11 *
                    ' 1.25 = 13.75 gives 14.
                    l_Iix = l_controlx.Font.Size * l_dblHeightPer
                    l_controlx.Font = New Font(l_controlx.Font.FontFamily, l_Iix, l_controlx.Font.Style)
                End If
                l_controlx.Location = New Point(l_controlx.Location.X * l_dblWidthPer, l_controlx.Location.Y * l_dblHeightPer)
                If UCase(l_controlx.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.TABLELAYOUTPANEL" Then
                    l_controlx.Height = l_controlx.Height * l_dblHeightPer
                    l_controlx.Width = l_controlx.Width * l_dblWidthPer
                End If
                ' Lets the form process pending messages and repaint between controls while
                ' scaling runs.
                Application.DoEvents()
            Next
            For Each l_controlx In Me.MainLayoutPanel.Controls
                If UCase(l_controlx.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.TABLELAYOUTPANEL" Then
                    l_Iix = l_controlx.Font.Size * l_dblHeightPer
                    l_controlx.Font = New Font(l_controlx.Font.FontFamily, l_Iix, l_controlx.Font.Style)
                End If
                l_controlx.Location = New Point(l_controlx.Location.X * l_dblWidthPer, l_controlx.Location.Y * l_dblHeightPer)
                If UCase(l_controlx.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.TABLELAYOUTPANEL" Then
                    l_controlx.Height = l_controlx.Height * l_dblHeightPer
                    l_controlx.Width = l_controlx.Width * l_dblWidthPer
                End If
                Application.DoEvents()
            Next
            ' Unlike the two loops above, this one scales the height and width of every child,
            ' including a nested TableLayoutPanel. Only the font change skips those panels.
            For Each l_controlx In Me.DetailsLayoutPanel.Controls
                If UCase(l_controlx.GetType.ToString) <> "SYSTEM.WINDOWS.FORMS.TABLELAYOUTPANEL" Then
                    l_Iix = l_controlx.Font.Size * l_dblHeightPer
                    l_controlx.Font = New Font(l_controlx.Font.FontFamily, l_Iix, l_controlx.Font.Style)
                End If
                l_controlx.Location = New Point(l_controlx.Location.X * l_dblWidthPer, l_controlx.Location.Y * l_dblHeightPer)
                l_controlx.Height = l_controlx.Height * l_dblHeightPer
                l_controlx.Width = l_controlx.Width * l_dblWidthPer
                Application.DoEvents()
            Next

            ' Centres the resized form on the primary monitor. For example, with a screen height
            ' of 1080 and a form height of 600, Top = 540 - 300 = 240.
            Me.Top = (l_intOriginalH / 2) - (Me.Height / 2)
            Me.Left = (l_intOriginalW / 2) - (Me.Width / 2)
        End If
     
        Exit Sub
    End Sub
    ''' <summary>
    ''' Makes sure m_ConnectionMain is open, reopening it when it is broken or closed. A connection
    ''' that is already open is left untouched.
    ''' </summary>
    Private Sub GetConnection()

        On Error GoTo PROC_ERR

        ' A broken connection is closed first so that the Closed check below then reopens it.
        If m_ConnectionMain.State = ConnectionState.Broken Then
            m_ConnectionMain.Close()
        End If


        If m_ConnectionMain.State = ConnectionState.Closed Then
            m_ConnectionMain.Open()
        End If
        Cursor.Current = Cursors.Default

        Exit Sub

PROC_ERR:

        Dim l_strMessage As String
        Dim l_strTitle As String
        Dim l_intStyle As MsgBoxStyle
        ' Static, so the count persists across calls and is never reset. Once it reaches 10, each
        ' later error in this method goes straight to the prompt.
        Static l_intRetryCount As Integer

        l_intRetryCount = l_intRetryCount + 1
        If l_intRetryCount < 10 Then
            ' Resume re-runs the statement that raised the error, which is normally the Close or
            ' Open call.
            Resume
        End If

        Cursor.Current = Cursors.Default

        l_strMessage = "Your local server is busy. Do you want to try to reconnect?"
        l_intStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
        l_strTitle = "Server Busy - Retry?"
        Select Case MsgBox(l_strMessage, l_intStyle, l_strTitle)
            Case MsgBoxResult.No
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
                ' Closing the form returns here, so the application is then ended outright and
                ' the caller does not carry on.
                Me.Close()
                End
            Case Else
                ' Shows a wait cursor while the failing statement is retried. The success path
                ' resets the cursor to the default.
                Cursor.Current = Cursors.WaitCursor
                Resume
        End Select

    End Sub

    ''' <summary>
    ''' Same open-or-reopen pattern as GetConnection, applied to m_ConnectionBK with its own retry
    ''' count. Declining a retry shows a backup-database message and then ends the application.
    ''' </summary>
    Private Sub GetConnectionBK()

        On Error GoTo PROC_ERR

        If m_ConnectionBK.State = ConnectionState.Broken Then
            m_ConnectionBK.Close()
        End If


        If m_ConnectionBK.State = ConnectionState.Closed Then
            m_ConnectionBK.Open()
        End If
        Cursor.Current = Cursors.Default

        Exit Sub

PROC_ERR:

        Dim l_strMessage As String
        Dim l_strTitle As String
        Dim l_intStyle As MsgBoxStyle
        Static l_intRetryCount As Integer

        l_intRetryCount = l_intRetryCount + 1
        If l_intRetryCount < 10 Then
            Resume
        End If

        Cursor.Current = Cursors.Default

        l_strMessage = "Your local server is busy. Do you want to try to reconnect?"
        l_intStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
        l_strTitle = "Server Busy - Retry?"
        Select Case MsgBox(l_strMessage, l_intStyle, l_strTitle)
            Case MsgBoxResult.No
                MsgBox("There was a problem finding the RecoveryProBK.mdb (backup) database. See preferences for options or contact support. RecoveryPro will now shut down.", MsgBoxStyle.Critical)
                Me.Close()
                End
            Case Else
                Cursor.Current = Cursors.WaitCursor
                Resume
        End Select

    End Sub
    ''' <summary>
    ''' Same pattern as GetConnection, applied to m_Connection2 with its own static retry count.
    ''' </summary>
    Private Sub GetConnection2()

        On Error GoTo PROC_ERR

        If m_Connection2.State = ConnectionState.Broken Then
            m_Connection2.Close()
        End If


        If m_Connection2.State = ConnectionState.Closed Then
            m_Connection2.Open()
        End If
        Cursor.Current = Cursors.Default

        Exit Sub

PROC_ERR:

        Dim l_strMessage As String
        Dim l_strTitle As String
        Dim l_intStyle As MsgBoxStyle
        Static l_intRetryCount As Integer

        l_intRetryCount = l_intRetryCount + 1
        If l_intRetryCount < 10 Then
            Resume
        End If

        Cursor.Current = Cursors.Default

        l_strMessage = "Your local server is busy. Do you want to try to reconnect?"
        l_intStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo
        l_strTitle = "Server Busy - Retry?"
        Select Case MsgBox(l_strMessage, l_intStyle, l_strTitle)
            Case MsgBoxResult.No
                MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
                Me.Close()
                End
            Case Else
                Cursor.Current = Cursors.WaitCursor
                Resume
        End Select

    End Sub
End Class
