Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the form closes; the empty body adds no cleanup.
    ''' </summary>
    Private Sub frmAccount_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub
End Class
