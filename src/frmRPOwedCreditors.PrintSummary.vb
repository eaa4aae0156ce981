' Routes the summary request: with the email flag at 0 it prints directly, and at 1 it prefills
' the email subject and message and shows Panel1 instead.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

    Private Sub cmdSummary_Click(sender As System.Object, e As System.EventArgs) Handles cmdSummary.Click
        ' Clearing the flag makes this button always take the print branch.
        m_shoSendEmail = 0
        PrintSummary()
    End Sub
    Private Sub PrintSummary()

        If m_shoSendEmail = 1 Then
            MsgBox("Since you choose to send email, they will only be sent to creditors with email addresses. The rest will be printed. RecoveryPro has to convert the statements to .pdf format, create the email, and attach the document. This will naturally take longer than a regular print. Please be patient.", MsgBoxStyle.Information)
            txtSubject.Text = "Statement From " & m_strCompanyName
            txtMessage.Text = "Please see the attached statement from " & m_strCompanyName
            Panel1.Visible = True
        End If
        ' A flag other than 0 or 1 skips both branches.
        If m_shoSendEmail = 0 Then PrintSummary1()

    End Sub

End Class
