' Prints a statement of account for the account shown on the form through a Crystal Reports
' template. The click handler makes the printer chosen in PrintDialog1 the Windows default through
' WScript.Network and empties four work tables. It copies grid rows 2 to 5 into Payment2, makes
' sure Payment2 holds a row for the account, stamps MonthlyDetailTable with the account, online ID
' and debtor ID, and prints the template. Afterwards it empties the work tables again, blanks
' MonthlyDetailTable and makes m_strOldPrinter the default again. Every SQL step shares
' m_ConnectionW and m_commandW, calling GetConnectionW first whenever the connection is closed or
' broken.
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Management
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ServiceProcess
Imports System.Threading
Imports System.Drawing.Printing

Imports System.IO.File

Partial Public Class frmRPAccount
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilt on each print to fill m_recSelect with the Payment2 rows that match the account and
    ''' online ID.
    ''' </summary>
    Private m_daDataAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Set from lblAccountNumber just before GetHeaderName, GetLetterHeader and Populate4Query3 are
    ''' called.
    ''' </summary>
    Private m_strAccountNumber As String

    ''' <summary>
    ''' Template file handed to reportDocument1; when it is empty nothing is printed and the user is
    ''' sent to Preferences instead.
    ''' </summary>
    Private m_strJDStatementOfAccountPath As String
    ''' <summary>
    ''' Reset to 0 at the start of each print, together with ProgressBar1, when Timer4 is switched
    ''' on.
    ''' </summary>
    Private m_shoStatusBar As Short

    ''' <summary>
    ''' Set to the selected debtor's ID number before the report helpers run.
    ''' </summary>
    Private m_strCreditorID As String
    ''' <summary>
    ''' Set to the already quoted text 'rpsresetmain' after printing, before GetLetterHeader is
    ''' called a second time.
    ''' </summary>
    Private m_strHeaderName As String

    ''' <summary>
    ''' Made the Windows default printer again before each Exit Sub in the print handler.
    ''' </summary>
    Private m_strOldPrinter As String

    ''' <summary>
    ''' ID numbers of the two debtor tabs; rdoDebtor1 and rdoDebtor2 choose which one goes into
    ''' MonthlyDetailTable.IDNumber.
    ''' </summary>
    Friend WithEvents txtIdNumber1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIdNumber2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text is the account number used as the key in every Payment2 and MonthlyDetailTable
    ''' statement.
    ''' </summary>
    Public WithEvents lblAccountNumber As System.Windows.Forms.Label
    ''' <summary>
    ''' The Date, Payment, Rebate, RecoveryFees, CreditorFees and CourtCosts boxes numbered 2 to 5
    ''' form four grid rows; box N fills index N of the matching array in the print handler.
    ''' </summary>
    Friend WithEvents txtDate4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPayment2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPayment3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPayment4 As System.Windows.Forms.TextBox
    Friend WithEvents txtRebate2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRebate3 As System.Windows.Forms.TextBox
    Friend WithEvents txtRebate4 As System.Windows.Forms.TextBox
    Friend WithEvents txtRecoveryFees2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRecoveryFees3 As System.Windows.Forms.TextBox
    Friend WithEvents txtRecoveryFees4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditorFees2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditorFees3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCreditorFees4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCourtCosts4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCourtCosts3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCourtCosts2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Loaded from m_strJDStatementOfAccountPath and printed without naming a printer, so it goes
    ''' to the Windows default set from PrintDialog1.
    ''' </summary>
    Friend WithEvents reportDocument1 As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Friend WithEvents rdoDebtor2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDebtor1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Switched off while a message box is open and back on afterwards; stopped once printing ends.
    ''' </summary>
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Paused while CheckInternet runs and restarted only when the check passes.
    ''' </summary>
    Friend WithEvents TimerInternet As System.Windows.Forms.Timer
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog


#Region "Print"
    ''' <summary>
    ''' Order matters: the work tables are cleared, the record is saved, the grid rows are written,
    ''' MonthlyDetailTable is stamped, the report prints, and then everything is cleared again so
    ''' the next print starts empty.
    ''' </summary>
    Private Sub cmdJDStatementOfAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJDStatementOfAccount.Click

        Dim shoStop As Short
        Dim strIDNumber As String = ""
        Dim strAccountNumber As String = lblAccountNumber.Text
        Dim strSQL As String
        Dim shoIndex, shoIndex2 As Short
        Dim shoCounter As Short
        Dim shoRecordsAffected As Short
        Dim blnPrinting As Boolean

        ' Only indexes 2 to 5 are filled, matching the text box suffixes; indexes 0 and 1 stay
        ' Nothing.
        Dim strDate(5) As String
        Dim strCourtCosts1(5) As String
        Dim strCreditorFees1(5) As String
        Dim strPayment1(5) As String
        Dim strRebate1(5) As String
        Dim strRecoveryFees1(5) As String

        Dim strPayment2(12) As String
        Dim strRebate2(12) As String
        Dim strRecoveryFees2(12) As String
        Dim strCreditorFees2(12) As String
        Dim strCourtCosts2(12) As String

        Dim WSHShell = CreateObject("WScript.Network")

        ' Cancelling here leaves the tables and the default printer untouched.
        If PrintDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        WSHShell.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)

        ' Emptied before the debtor checks, so even an aborted click leaves no earlier rows in the
        ' report tables.
        strSQL = "DELETE Payment1.* FROM Payment1;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        strSQL = "DELETE Debtors.* FROM Debtors;"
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

        strSQL = "DELETE Payment2.* FROM Payment2;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        ' Both debtor checks come after the clears, so leaving here still restores the default
        ' printer and leaves the tables empty.
        If rdoDebtor1.Checked = False And rdoDebtor2.Checked = False Then
            MsgBox("You need to populate a debtor tab and then select your debtor prior to printing (bottom left of the Print Manual Forms tab).")
            WSHShell.SetDefaultPrinter(m_strOldPrinter)
            Exit Sub
        End If

        If rdoDebtor1.Checked = True Then strIDNumber = txtIdNumber1.Text
        If rdoDebtor2.Checked = True Then strIDNumber = txtIdNumber2.Text

        If strIDNumber = "" Then
            MsgBox("You need to populate a debtor tab and then select your debtor prior to printing.")
            WSHShell.SetDefaultPrinter(m_strOldPrinter)
            Exit Sub
        End If

        Dim strPromptMessage As String
        Dim vbFormatButtons As MsgBoxStyle
        Dim strFormatCaption As String
        Dim FormatResponse As MsgBoxResult

        strPromptMessage = "Make sure to turn on your printer and insert the proper paper based on the document that you are going to print.     THIS RECORD WILL BE SAVED PRIOR TO PRINT!"
        vbFormatButtons = MsgBoxStyle.OkCancel
        strFormatCaption = "Ready to Save and Print?"
        FormatResponse = MsgBox(strPromptMessage, vbFormatButtons, strFormatCaption)
        ' Cancel calls EnableButtons even though DisableButtons has not run yet on this path.
        If FormatResponse = MsgBoxResult.Cancel Then
            EnableButtons()
            Cursor.Current = Cursors.Default
            WSHShell.SetDefaultPrinter(m_strOldPrinter)
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Panel2.Visible = True
        ProgressBar1.Maximum = 100
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        m_shoStatusBar = 0
        Timer4.Enabled = True
        DisableButtons()

        ' Runs before the text boxes are read, so the saved record and the printed rows come from
        ' the same screen values.
        SaveAll()

        strDate(2) = txtDate2.Text
        strDate(3) = txtDate3.Text
        strDate(4) = txtDate4.Text
        strDate(5) = txtDate5.Text

        strPayment1(2) = txtPayment2.Text
        strPayment1(3) = txtPayment3.Text
        strPayment1(4) = txtPayment4.Text
        strPayment1(5) = txtPayment5.Text

        strRebate1(2) = txtRebate2.Text
        strRebate1(3) = txtRebate3.Text
        strRebate1(4) = txtRebate4.Text
        strRebate1(5) = txtRebate5.Text

        strRecoveryFees1(2) = txtRecoveryFees2.Text
        strRecoveryFees1(3) = txtRecoveryFees3.Text
        strRecoveryFees1(4) = txtRecoveryFees4.Text
        strRecoveryFees1(5) = txtRecoveryFees5.Text

        strCreditorFees1(2) = txtCreditorFees2.Text
        strCreditorFees1(3) = txtCreditorFees3.Text
        strCreditorFees1(4) = txtCreditorFees4.Text
        strCreditorFees1(5) = txtCreditorFees5.Text

        strCourtCosts1(2) = txtCourtCosts2.Text
        strCourtCosts1(3) = txtCourtCosts3.Text
        strCourtCosts1(4) = txtCourtCosts4.Text
        strCourtCosts1(5) = txtCourtCosts5.Text


        ' A row is written only when its payment text differs from "$0.00"; the test is on the
        ' displayed text, so a blank box or "0.00" still inserts a row. With payments $25.00,
        ' $0.00, $0.00, $10.00, rows 2 and 5 are inserted. Every text value has its apostrophes
        ' doubled, Tagged is '1', and m_decAppInterest(N) is joined in its default string form.
        For shoIndex = 2 To 5
            If strPayment1(shoIndex) <> "$0.00" Then
                strSQL = "INSERT INTO payment2 (AccountNumber, PaymentDate,"
                strSQL = strSQL & " Payment, Rebate, Recovery_Fees, OJC_Fees,"
                strSQL = strSQL & " Court_Costs, AppInterest, Tagged, OnlineID)"
                strSQL = strSQL & " VALUES ('" & Strings.Replace(strAccountNumber, "'", "''") & "', '"
                strSQL = strSQL & Strings.Replace(strDate(shoIndex), "'", "''") & "', '"
                strSQL = strSQL & Strings.Replace(strPayment1(shoIndex), "'", "''") & "', '"
                strSQL = strSQL & Strings.Replace(strRebate1(shoIndex), "'", "''") & "', '"
                strSQL = strSQL & Strings.Replace(strRecoveryFees1(shoIndex), "'", "''") & "', '"
                strSQL = strSQL & Strings.Replace(strCreditorFees1(shoIndex), "'", "''") & "', '"
                strSQL = strSQL & Strings.Replace(strCourtCosts1(shoIndex), "'", "''") & "', '"
                strSQL = strSQL & m_decAppInterest(shoIndex) & "', '1', '"
                strSQL = strSQL & Strings.Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "');"
                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()
            End If
        Next

        ' From here on, a runtime error jumps to SkipPrint, whose Resume Next carries on with the
        ' next statement, so the cleanup below still runs after a failure.
        On Error GoTo SkipPrint

        If m_strJDStatementOfAccountPath > "" Then

            ' When p_shoDataBase is above 1, printing needs a connection; with none, the handler
            ' stops and the rows just inserted stay in the work tables until the next print clears
            ' them.
            If p_shoDataBase > 1 Then
                TimerInternet.Enabled = False
                CheckInternet()
                If p_shoHasInternet = 0 Then
                    Panel2.Visible = False
                    Timer4.Enabled = False
                    EnableButtons()
                    Cursor.Current = Cursors.Default
                    WSHShell.SetDefaultPrinter(m_strOldPrinter)
                    Exit Sub
                End If
                TimerInternet.Enabled = True
            End If

            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                WSHShell.SetDefaultPrinter(m_strOldPrinter)
                Exit Sub
            End If

            ' When every grid payment was $0.00, this finds no row, and a placeholder with today's
            ' date and NULL amounts is added so Payment2 still holds one row for the account.
            strSQL = "SELECT AccountNumber FROM Payment2"
            strSQL = strSQL & " WHERE AccountNumber = '" & Strings.Replace(strAccountNumber, "'", "''") & "'"
            strSQL = strSQL & " AND OnlineID = '" & Strings.Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionW)
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            If m_recSelect.Rows.Count = 0 Then
                strSQL = "INSERT INTO payment2 (AccountNumber, PaymentDate,"
                strSQL = strSQL & " Payment, Rebate, Recovery_Fees, OJC_Fees,"
                strSQL = strSQL & " Court_Costs, AppInterest, Tagged, OnlineID)"
                strSQL = strSQL & " VALUES ('" & Strings.Replace(strAccountNumber, "'", "''") & "'"
                ' Today is joined in its default string form, which follows the current culture's
                ' date format.
                strSQL = strSQL & ", '" & Today & "'"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL, '1', '"
                strSQL = strSQL & Strings.Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "');"
                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()
            End If

            ' Set before the three helpers run, so they see the selected debtor and account.
            m_strCreditorID = strIDNumber
            m_strAccountNumber = strAccountNumber
            GetHeaderName()
            GetLetterHeader()
            Populate4Query3()

            ' With no WHERE clause, every row of MonthlyDetailTable is stamped with the account,
            ' online ID and debtor ID.
            strSQL = "UPDATE MonthlyDetailTable SET"
            strSQL = strSQL & " AccountNumber = '" & Strings.Replace(strAccountNumber, "'", "''") & "'"
            strSQL = strSQL & ", OnlineID = '" & Strings.Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
            strSQL = strSQL & ", IDNumber = '" & Strings.Replace(strIDNumber, "'", "''") & "';"
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_commandW.CommandText = strSQL
            m_commandW.ExecuteNonQuery()

            ' Runs the same update up to 51 times with no pause until exactly one row is reported.
            ' If the table holds two matching rows, every pass returns 2 and all 51 passes run.
            Do
                shoCounter = shoCounter + 1

                strSQL = "UPDATE MonthlyDetailTable"
                strSQL = strSQL & " SET AccountNumber = '" & Strings.Replace(strAccountNumber, "'", "''") & "'"
                strSQL = strSQL & " WHERE AccountNumber = '" & Strings.Replace(strAccountNumber, "'", "''") & "'"
                strSQL = strSQL & " AND OnlineID = '" & Strings.Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                shoRecordsAffected = m_commandW.ExecuteNonQuery()

            Loop Until shoCounter > 50 Or shoRecordsAffected = 1

            ' True only around loading and printing the template, so an error raised there is
            ' reported as a bad template path.
            blnPrinting = True
            reportDocument1.FileName = m_strJDStatementOfAccountPath
            ' One copy, collated; 0 for both page numbers prints every page.
            reportDocument1.PrintToPrinter(1, True, 0, 0)
            blnPrinting = False


        End If
        ' shoStop is local and still 0 here, so the Preferences message appears on every click
        ' when no template path is set.
        If m_strJDStatementOfAccountPath = "" And shoStop = 0 Then
            Timer4.Enabled = False
            MsgBox("You do not have a statement letter set up for the Statement of Account - Go to Preferences")
            shoStop = 1
            Timer4.Enabled = True
        End If


        ' Same clears as at the start, so the shared work tables are left empty after a print or a
        ' handled error.
        strSQL = "DELETE Payment1.* FROM Payment1;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        strSQL = "DELETE Debtors.* FROM Debtors;"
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

        strSQL = "DELETE Payment2.* FROM Payment2;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        ' Blanks the keys stamped above on every row, so a later report cannot pick up this
        ' account.
        strSQL = "UPDATE MonthlyDetailTable SET AccountNumber = '', IDNumber = ''"
        strSQL = strSQL & ", OnlineID = '';"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        ' Resets the header state and loads the letter header again after printing.
        m_strHeaderName = "'rpsresetmain'"
        GetLetterHeader()

        ' Hides the progress panel, stops Timer4, turns the buttons back on and makes the old
        ' default printer current again.
        Panel2.Visible = False
        Timer4.Enabled = False
        EnableButtons()
        Cursor.Current = Cursors.Default
        WSHShell.SetDefaultPrinter(m_strOldPrinter)
        Exit Sub

' Reached from any runtime error after On Error GoTo. shoIndex2 makes the error message
' appear only once per click, even if several statements fail.
SkipPrint:
        ' shoIndex2 is 0 only at the first error of a click; later errors skip the message box.
        Cursor.Current = Cursors.Default
        If shoIndex2 = 0 Then
            Timer4.Enabled = False
            ' The message depends on whether the error came from loading or printing the template
            ' or from an earlier step.
            If blnPrinting Then
                strPromptMessage = "You have an invalid path for the Statement Of Account letter - Go to Preferences."
            Else
                strPromptMessage = "An error occurred while preparing the Statement Of Account: " & Err.Description
            End If
            MsgBox(strPromptMessage, MsgBoxStyle.Critical)
            shoIndex2 = 1
            Timer4.Enabled = True
        End If

        ' Shows the wait cursor again because Resume Next goes on with the rest of the print and
        ' cleanup.
        Cursor.Current = Cursors.WaitCursor
        Resume Next
        WSHShell.SetDefaultPrinter(m_strOldPrinter)
    End Sub

#End Region

End Class
