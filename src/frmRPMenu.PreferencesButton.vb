''' <summary>
''' The menu's Preferences button: the preferences screen opens and the menu closes, unless that screen's Load
''' refused the user (no administrative privileges) and set p_shoDontCloseMain, as cmdAdmin reads it.
''' </summary>
Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    Private Sub cmdPreferences_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreferences.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        CloseConnections()
        p_shoDontCloseMain = 0
        frmRPPreferences.Show()
        If p_shoDontCloseMain = 0 Then
            m_shoWhereToGo = 1
            Me.Close()
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

End Class
