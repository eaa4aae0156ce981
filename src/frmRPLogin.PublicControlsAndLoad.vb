' Declares the login form's public labels and list boxes and, when the form loads, calls
' SetResolution and then processes queued window messages.
Imports System.Security.Permissions
Imports SharedCode
Imports System.ServiceProcess
Imports System.Management

Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    Public WithEvents lblCompanyName As System.Windows.Forms.Label
    Public WithEvents lblCompanyID As System.Windows.Forms.Label
    Public WithEvents lstAccounts As System.Windows.Forms.ListBox
    Public WithEvents lstMain As System.Windows.Forms.ListBox

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SetResolution()
        ' Handles pending messages, such as repaints, right after SetResolution and before the
        ' Load handler returns.
        Application.DoEvents()

    End Sub

End Class
