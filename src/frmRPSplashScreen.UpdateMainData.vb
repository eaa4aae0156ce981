Partial Public NotInheritable Class frmRPSplashScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Brings the main database up to the current layout with the same groups that UpdateBKData runs on
    ''' the backup: for the call, the backup's connection and command stand for the main database's.
    ''' </summary>
    Private Sub UpdateMainData()
        Dim cnnBK As System.Data.OleDb.OleDbConnection = m_ConnectionBK
        Dim cmdBK As System.Data.OleDb.OleDbCommand = m_commandBK

        m_ConnectionBK = m_ConnectionMain
        m_commandBK = m_commandMain
        Try
            UpdateBKData()
        Finally
            m_ConnectionBK = cnnBK
            m_commandBK = cmdBK
        End Try
    End Sub

End Class
