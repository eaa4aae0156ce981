' Locks and unlocks groups of account controls, and saves and prints the letter chosen for the
' current account. Each lock handler reads the Enabled state of one control in its group as the
' lock flag and flips every control in the group together. Printing first confirms with the user
' and makes the printer picked in the dialog the Windows default. It then empties the Creditors,
' Judgment and Payment1 tables, saves the record, rebuilds the query data and marks this account's
' Judgment row. Next it prints the Crystal Reports file named in lblPathName, clears the mark and
' sets the default printer back to m_strOldPrinter.
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.IO
Imports System.Threading
Imports System.Math
Imports System.Drawing.Printing


Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copied into m_strTempStatementPath when either pay-as-you-go button is clicked.
    ''' </summary>
    Private m_strPayAsYouGoPath As String
    ''' <summary>
    ''' Set just before PrintMonthlyORPayAsYouGO is called, so the statement path is in place when
    ''' that routine runs.
    ''' </summary>
    Private m_strTempStatementPath As String
    ''' <summary>
    ''' A user-defined name must be non-empty for its radio button to be re-enabled on unlock. In
    ''' VB, Nothing compares equal to "", so an unset name keeps the button disabled.
    ''' </summary>
    Private m_strUserDefinedName1 As String
    Private m_strUserDefinedName2 As String
    Private m_strUserDefinedName3 As String

    Friend WithEvents rdoSolicitation As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPendingBK As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPendingJudgment As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAssigned As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPurged As System.Windows.Forms.RadioButton
    Friend WithEvents rdoJudgment As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCollection As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSatisfied As System.Windows.Forms.RadioButton
    Friend WithEvents cboInActiveCreditor1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboActiveCreditor1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtC_CreditorsIDName1 As System.Windows.Forms.TextBox
    Public WithEvents cmdAddNew As System.Windows.Forms.Button
    Public WithEvents cmdAddNewCreditor1 As System.Windows.Forms.Button
    Friend WithEvents lstLetters As System.Windows.Forms.ListBox
    Public WithEvents lblPathName As System.Windows.Forms.Label
    Public WithEvents txtCopies As System.Windows.Forms.TextBox
    Public WithEvents cmdAddNewCreditor2 As System.Windows.Forms.Button
    Friend WithEvents cboInActiveCreditor2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboActiveCreditor2 As System.Windows.Forms.ComboBox
    Public WithEvents cmdRemoveCreditor2 As System.Windows.Forms.Button
    Public WithEvents cmdRemoveCreditor1 As System.Windows.Forms.Button
    Friend WithEvents pnlYourPercent As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents rdoClosed As System.Windows.Forms.RadioButton
    Friend WithEvents rdoContractsOut As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Stops Timer1 and hides pnlYourPercent on every click, in both directions.
    ''' rdoJudgment.Enabled then serves as the lock flag for all the account-type buttons.
    ''' </summary>
    Private Sub cmdLockUnlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLockUnlock.Click

        Timer1.Enabled = False
        pnlYourPercent.Visible = False

        'determine what state we are
        If rdoJudgment.Enabled = False Then
            'set to enable
            If rdoJudgment.Checked = True Or rdoSolicitation.Checked = True Or rdoCollection.Checked = True Or rdoUserDefined1.Checked = True Or rdoUserDefined2.Checked = True Or rdoUserDefined3.Checked = True Then
                ' The reminder appears only when unlocking while the account is Judgment,
                ' Solicitation, Collection or one of the user-defined types. Unlocking from any
                ' other type is silent.
                Dim strMessage As String
                strMessage = "If you change your account type, you may want to check "
                strMessage = strMessage & "your debtor letters and solicition letters."
                MsgBox(strMessage)
            End If
            rdoSolicitation.Enabled = True
            ' Unlike the fixed types, each user-defined button is re-enabled only when its name is
            ' set. For example, if only m_strUserDefinedName1 is filled, rdoUserDefined2 and
            ' rdoUserDefined3 stay disabled.
            If m_strUserDefinedName1 > "" Then rdoUserDefined1.Enabled = True
            If m_strUserDefinedName2 > "" Then rdoUserDefined2.Enabled = True
            If m_strUserDefinedName3 > "" Then rdoUserDefined3.Enabled = True
            rdoPendingJudgment.Enabled = True
            rdoPendingBK.Enabled = True
            rdoSatisfied.Enabled = True
            rdoClosed.Enabled = True
            rdoContractsOut.Enabled = True
            rdoAssigned.Enabled = True
            rdoPurged.Enabled = True
            rdoJudgment.Enabled = True
            rdoCollection.Enabled = True
        Else
            'set to disable
            rdoJudgment.Enabled = False
            ' Locking disables the user-defined buttons whether or not they have names.
            rdoCollection.Enabled = False
            rdoSolicitation.Enabled = False
            rdoUserDefined1.Enabled = False
            rdoUserDefined2.Enabled = False
            rdoUserDefined3.Enabled = False
            rdoPendingJudgment.Enabled = False
            rdoPendingBK.Enabled = False
            rdoSatisfied.Enabled = False
            rdoClosed.Enabled = False
            rdoContractsOut.Enabled = False
            rdoAssigned.Enabled = False
            rdoPurged.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' cboActiveCreditor1.Enabled is the lock flag. Both combo boxes and the add and remove buttons
    ''' always change together.
    ''' </summary>
    Private Sub cmdLockUnlockCreditor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLockUnlockCreditor1.Click

        'determine what state we are
        If cboActiveCreditor1.Enabled = False Then
            'set to enable
            cboActiveCreditor1.Enabled = True
            cboInActiveCreditor1.Enabled = True
            cmdAddNewCreditor1.Enabled = True
            cmdRemoveCreditor1.Enabled = True
        Else
            'set to disable
            cboActiveCreditor1.Enabled = False
            cboInActiveCreditor1.Enabled = False
            cmdAddNewCreditor1.Enabled = False
            cmdRemoveCreditor1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Creditor 2 controls can be unlocked only when txtC_CreditorsIDName1 has text. Otherwise they
    ''' are forced locked, a message is shown and the handler exits, so the toggle below never runs.
    ''' </summary>
    Private Sub cmdLockUnlockCreditor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLockUnlockCreditor2.Click

        If txtC_CreditorsIDName1.Text = "" Then
            cboActiveCreditor2.Enabled = False
            cboInActiveCreditor2.Enabled = False
            cmdAddNewCreditor2.Enabled = False
            cmdRemoveCreditor2.Enabled = False
            MsgBox("You have to have a Creditor 1 before you can have a creditor 2!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        'determine what state we are
        If cboActiveCreditor2.Enabled = False Then
            'set to enable
            cboActiveCreditor2.Enabled = True
            cboInActiveCreditor2.Enabled = True
            cmdAddNewCreditor2.Enabled = True
            cmdRemoveCreditor2.Enabled = True
        Else
            'set to disable
            cboActiveCreditor2.Enabled = False
            cboInActiveCreditor2.Enabled = False
            cmdAddNewCreditor2.Enabled = False
            cmdRemoveCreditor2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' cboActiveDebtor.Enabled is the lock flag. The debtor group has only the two combo boxes and
    ''' cmdAddNew.
    ''' </summary>
    Private Sub cmdLockUnlockDebtor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLockUnlockDebtor.Click

        'determine what state we are
        If cboActiveDebtor.Enabled = False Then
            'set to enable
            cboActiveDebtor.Enabled = True
            cboInActiveDebtor.Enabled = True
            cmdAddNew.Enabled = True
        Else
            'set to disable
            cboActiveDebtor.Enabled = False
            cboInActiveDebtor.Enabled = False
            cmdAddNew.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Serves both pay-as-you-go buttons. The path must be copied before the shared statement
    ''' routine is called.
    ''' </summary>
    Private Sub cmdPayAsYouGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPayAsYouGo.Click, cmdPayAsYouGo1.Click
        m_strTempStatementPath = m_strPayAsYouGoPath
        PrintMonthlyORPayAsYouGO()
    End Sub

    ''' <summary>
    ''' Picks a print route from the report path, then runs the save, mark, print and unmark
    ''' sequence.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Dim shoTries As Short
        Dim strMsg As String
        Dim strSQL As String
        Dim shoCopies As Short
        Dim NumberofRecords As Short

        'don't try to print if the path isn't setup
        If lblPathName.Text = "" Then Exit Sub

        ' Payroll deduction and debtor status reports go to their own routines. They skip the
        ' confirmation, the table clearing and the save below.
        If InStr(lblPathName.Text, "MrptPayrollDeduction") > 0 Then
            ManualJDPrint()
            Exit Sub
        End If
        If InStr(lblPathName.Text, "MrptDebtorStatus") > 0 Then
            JDReceipt()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        ' Buttons and the letter list stay disabled while printing. The cancel branches below
        ' re-enable them before leaving.
        DisableButtons()
        lstLetters.Enabled = False

        strMsg = "Make sure to turn on your printer and insert the proper paper based on the document that you are going to print.     THIS RECORD WILL BE SAVED PRIOR TO PRINT!"
        Select Case MsgBox(strMsg, MsgBoxStyle.OkCancel, "Ready to Save and Print?")
            Case MsgBoxResult.Cancel
                EnableButtons()
                lstLetters.Enabled = True

            Case Else

                Dim objNetwork As Object
                ' A late-bound WScript.Network COM object is used to change the Windows default
                ' printer, first to the chosen printer and later back to m_strOldPrinter.
                objNetwork = CreateObject("WScript.Network")

                If PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                    EnableButtons()
                    lstLetters.Enabled = True
                    Cursor.Current = Cursors.Default
                    Exit Sub
                End If

                ' This uses the printer name chosen in the dialog's settings.
                objNetwork.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)

                'Remove the Creditors table of all contents
                strSQL = "DELETE Creditors.* FROM Creditors;"

                ' The connection is reopened before each command if it is Closed or Broken,
                ' because every statement here reuses the shared m_commandW.
                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()

                strSQL = "DELETE Judgment.* FROM Judgment;"

                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()

                'Remove payment1 table of the most recent transaction
                strSQL = "DELETE Payment1.* FROM Payment1;"

                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()

                ' SaveAll runs after the tables are emptied and before Populate4Query2. This order
                ' keeps the saved record from being wiped by the deletes.
                SaveAll()

                Cursor.Current = Cursors.WaitCursor

                ' The shared account number is set from the label before Populate4Query2 runs.
                m_strAccountNumber = lblAccountNumber.Text

                Populate4Query2()

                Cursor.Current = Cursors.WaitCursor

                'populate this query to be used for all the other letters
                strSQL = "UPDATE Judgment SET MarkLetter = TRUE WHERE AccountNumber = ?"
                strSQL = strSQL & " AND OnlineID = ?;"

                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.Parameters.Clear()
                m_commandW.Parameters.AddWithValue("@AccountNumber", lblAccountNumber.Text)
                m_commandW.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))
                m_commandW.ExecuteNonQuery()
                m_commandW.Parameters.Clear()

                ' Val reads the leading number in the text. For example, "abc" gives 0, which
                ' becomes 1 copy and is written back to the box. "2.7" is rounded to 3 when stored
                ' in a Short.
                shoCopies = Val(txtCopies.Text)
                If shoCopies = 0 Then
                    txtCopies.Text = "1"
                    shoCopies = 1
                End If

                ' From here on, an error jumps to PrintError. Its Resume Next continues at the
                ' statement after the one that failed, so unmarking, re-enabling and restoring the
                ' printer still run after a bad report path.
                On Error GoTo PrintError

                ' Repeats the mark update until it reports exactly one affected row, for at most
                ' 51 passes. shoTries starts at 0, and the loop ends once it reaches 51. If no row
                ' or more than one row matches, all 51 passes run.
                Do
                    shoTries = shoTries + 1

                    strSQL = "UPDATE Judgment"
                    strSQL = strSQL & " SET MarkLetter = TRUE"
                    strSQL = strSQL & " WHERE AccountNumber = ?"
                    strSQL = strSQL & " AND MarkLetter = True"
                    strSQL = strSQL & " AND OnlineID = ?;"

                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    m_commandW.CommandText = strSQL
                    m_commandW.Parameters.Clear()
                    m_commandW.Parameters.AddWithValue("@AccountNumber", lblAccountNumber.Text)
                    m_commandW.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))
                    NumberofRecords = m_commandW.ExecuteNonQuery()
                    m_commandW.Parameters.Clear()

                Loop Until shoTries > 50 Or NumberofRecords = 1

                ' The report file is loaded from the label's path, so an invalid path fails here
                ' and goes to PrintError.
                reportDocument1.FileName = lblPathName.Text

                ' Prints the requested copies, collated. The start and end page values of 0 print
                ' the whole report.
                reportDocument1.PrintToPrinter(shoCopies, True, 0, 0)

                ' Clears the mark after printing, so this account's row does not stay marked for
                ' the next letter.
                strSQL = "UPDATE Judgment SET MarkLetter = FALSE WHERE AccountNumber = ?"
                strSQL = strSQL & " AND OnlineID = ?;"

                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.Parameters.Clear()
                m_commandW.Parameters.AddWithValue("@AccountNumber", lblAccountNumber.Text)
                m_commandW.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))
                m_commandW.ExecuteNonQuery()
                m_commandW.Parameters.Clear()

                EnableButtons()
                lstLetters.Enabled = True

                Cursor.Current = Cursors.Default

                ' Puts back the default printer that was in place before the dialog changed it.
                objNetwork.SetDefaultPrinter(m_strOldPrinter)

                Exit Sub

' Tells the user the report path is invalid, then restores the wait cursor before resuming.
PrintError:

                Cursor.Current = Cursors.Default
                strMsg = "You have an invalid path: " & lblPathName.Text
                strMsg = strMsg & "  You will need to go to Preferences and check your path."
                MsgBox(strMsg, MsgBoxStyle.Critical)
                Cursor.Current = Cursors.WaitCursor
                ' Execution continues at the statement after the one that failed, not at a fixed
                ' point.
                Resume Next

                objNetwork.SetDefaultPrinter(m_strOldPrinter)

        End Select

    End Sub

End Class
