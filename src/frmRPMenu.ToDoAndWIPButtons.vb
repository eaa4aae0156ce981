Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connections close before frmRPToDoList is shown. m_shoWhereToGo is set before Me.Close, so
    ''' closing events raised by Close already see 1.
    ''' </summary>
    Private Sub cmdToDoList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdToDoList.Click
        Cursor.Current = Cursors.WaitCursor
        CloseConnections()
        frmRPToDoList.Show()
        m_shoWhereToGo = 1
        Me.Close()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same order as cmdToDoList_Click, but showing frmRPWIP.
    ''' </summary>
    Private Sub cmdWIP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdWIP.Click
        Cursor.Current = Cursors.WaitCursor
        CloseConnections()
        frmRPWIP.Show()
        m_shoWhereToGo = 1
        Me.Close()
        Cursor.Current = Cursors.Default
    End Sub

End Class
