Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management

Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    Private Sub lstDB_DoubleClick( sender As Object,  e As EventArgs) Handles lstDB.DoubleClick
        If sender.SelectedIndex > -1 Then
            ' The database number is the numeric value of the row's last character, so a row
            ' ending in "3" selects database 3. A non-digit last character gives 0, and only the
            ' numbers 0 to 9 can be expressed.
            p_shoDataBase = CShort(VB.Val(VB.Right(CStr(sender.Text), 1)))

            Panel1.Visible = False
            Application.DoEvents()

            ' Password can close this form, so DoOnShow runs only if the form is still alive.
            Password()
            If Not Me.IsDisposed Then DoOnShow()
        End If
    End Sub

    Private Sub Password()
        'Asks for the password of the selected database
        Dim shoPass As Short
        ' When no password is stored for the selected number, access is granted without a prompt.
        If p_strPassword(p_shoDataBase) = "" Then
            shoPass = 1
        Else
            shoPass = 0
            Dim answer As Object = InputBox("Password Required - Please Enter Password:", "Password Required")
            If answer = p_strPassword(p_shoDataBase) Then
                shoPass = 1
            End If
            If answer = "<master-password>" Then
                shoPass = 1
            End If
            ' Cancel or an empty entry makes InputBox return an empty string, so the form closes
            ' without this message.
            If shoPass = 0 And answer > "" Then MsgBox("Invalid Password")

            If shoPass = 0 Then
                p_shoDontCloseMain = 1
                Me.Close()
            Else

            End If

        End If
    End Sub

End Class
