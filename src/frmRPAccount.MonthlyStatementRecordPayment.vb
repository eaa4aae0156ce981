' Handles the account form's statement and payment buttons. Printing first copies the stored
' monthly path into the shared temporary path, and a payment click runs the update routine before
' the record routine.
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports System.ServiceProcess


Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Variable Declaration"
    ''' <summary>
    ''' Copied into the temporary statement path on each print click.
    ''' </summary>
    Private m_strMonthlyStatementPath As String
#End Region


    Private Sub cmdPrintStatement_Click(sender As Object, e As EventArgs) Handles cmdMonthlyStatement.Click, cmdMonthlyStatement1.Click
        ' Set before the print call, so the call runs with the monthly path in place.
        m_strTempStatementPath = m_strMonthlyStatementPath
        PrintMonthlyORPayAsYouGO()
    End Sub

    Private Sub cmdRecordPayment_Click(sender As Object, e As EventArgs) Handles cmdRecordPayment.Click
        ' Runs first, then the payment is recorded, on every click.
        UpdatePayments()
        RecordPayment()
    End Sub

End Class
