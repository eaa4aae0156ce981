' Holds the menu form's public control fields, declared WithEvents so Handles clauses can bind to
' them, and its closing handler, which disables four timers, calls CloseConnections, then branches
' on m_shoWhereToGo.
Imports System.Net.Mail

Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Public WithEvents lblLeadTotal As Label
    Public WithEvents lblLeadHead As Label
    Public WithEvents cmdGarnishees As Button
    Public WithEvents cmdUserDefined2 As Button
    Public WithEvents cmdUserDefined3 As Button
    Public WithEvents cmdReLog As Button
    Public WithEvents cmdOrphaned As Button
    Public WithEvents Label12 As Label
    Public WithEvents cmdLoanMod As Button
    Public WithEvents cmdContractsOut As Button
    Public WithEvents cmdPICases As Button
    Public WithEvents cmdSubPrime As Button
    Public WithEvents cmdProcessServing As Button
    Public WithEvents cmdClosed As Button
    Public WithEvents ButtonColor As Button
    Public WithEvents lblHeader As Label
    Public WithEvents Label13 As Label
    Public WithEvents cmdMarylandData As Button
    Public WithEvents cmdResetResolution As Button

#Region "Shut Down"

    Private Sub frmMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The timers are disabled first so no further Tick events fire while the form is being
        ' torn down.
        TimerUser.Enabled = False
        TimerSync.Enabled = False
        TimerFlash.Enabled = False
        TimerFlashDelay.Enabled = False

        CloseConnections()

        ' Zero closes frmRPShutDown; any other value leaves that form open and only resets the
        ' cursor.
        If m_shoWhereToGo = 0 Then
            frmRPShutDown.Close()
        Else
            '==================================
            ' LOG IN, reset cursor
            '==================================
            Cursor.Current = Cursors.Default
        End If

    End Sub

#End Region

End Class
