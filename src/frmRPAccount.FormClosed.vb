Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the form closes: stops the timers and releases the account's locks, except when
    ''' the load closed the screen for a lost connection (m_shoSkipClose = 1) or a number that is
    ''' not an account (m_shoWhereToGo = 99), then closes the connections and shows the menu again.
    ''' </summary>
    Private Sub frmAccount_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        TimerUser.Enabled = False
        TimerSync.Enabled = False
        TimerInternet.Enabled = False
        If m_shoSkipClose <> 1 And m_shoWhereToGo <> 99 Then
            DoOnClose()
        End If
        CloseConnections()
        ' Back to the menu, unless the to-do list that opened the account is still there to refresh.
        If m_shoSkipClose <> 1 And p_shoOpenfrmToDoList = 0 Then frmRPMenu.Show()
    End Sub
End Class
