' Saves the open account and then prints a monthly statement or a pay-as-you-go letter for it,
' first for the first judgment creditor and again for the second one when that box is filled in.
' NewIDNumber builds an ID from the current date and time, with separators removed, followed by
' the computer number. PrintMonthlyORPayAsYouGO empties the working tables Payment2, Creditors,
' Judgment and Payment1, and resets MonthlyStatementsTable. It then writes the creditor, account
' number and online ID into that table, runs the Populate routine that matches the chosen template
' and prints reportDocument1. Every SQL step shares m_commandW and m_ConnectionW, and reopens the
' connection through GetConnectionW when it is closed or broken.
Imports CrystalDecisions.CrystalReports.Engine

Imports CrystalDecisions.Shared


Imports System.Drawing.Printing

Imports System.Data.OleDb

Imports System.Data.OleDb.OleDbConnection

Imports System.IO

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creditor IDs for the statement; the first is always printed, and the second is printed only
    ''' when its trimmed text is not empty.
    ''' </summary>
    Public WithEvents txtJudgmentCreditor1ID As TextBox
    Public WithEvents txtJudgmentCreditor2ID As TextBox

#Region "Variable Declarations"

    ''' <summary>
    ''' Recreated on each print run; its query decides whether the first creditor's report is
    ''' printed.
    ''' </summary>
    Private m_daDataAdapterW As OleDbDataAdapter

    ''' <summary>
    ''' Set by NewIDNumber to the date-time characters followed by p_strComputerNumber.
    ''' </summary>
    Private m_strNewIDNumber As String

#End Region

#Region "New ID Number"

    ''' <summary>
    ''' Walks CStr(Now) one character at a time and keeps everything except spaces, colons and
    ''' slashes, so digits and any AM/PM letters stay. Other separators, such as dots or dashes from
    ''' another culture's date format, are kept as they are.
    ''' </summary>
    Private Sub NewIDNumber()

        Dim strNewString As String = ""

        Dim shoCounter As Int16

        Dim datDate As Date = Now

        Dim strTest As String = CStr(datDate)

        Dim strLetter As String

        For shoCounter = 1 To Len(strTest)

            strLetter = Mid(strTest, shoCounter, 1)

            If strLetter <> " " And strLetter <> ":" And strLetter <> "/" Then

                strNewString = strNewString & strLetter

            End If

        Next

        Me.m_strNewIDNumber = strNewString & p_strComputerNumber

        ' CStr(Now) only changes once per second, so sleeping 1100 ms makes sure the next call on
        ' this computer builds a different ID.
        System.Threading.Thread.Sleep(1100)

    End Sub

#End Region

#Region "Print Monthly or Pay As You Go Statement"

    ''' <summary>
    ''' Runs the whole save, prepare, print and clean-up sequence for one or two creditors. It
    ''' restores the buttons and the cursor on every return path that is reached.
    ''' </summary>
    Private Sub PrintMonthlyORPayAsYouGO()

        Dim shoCounter As Int16

        Cursor.Current = Cursors.WaitCursor

        DisableButtons()

        Dim strSQL As String

        Dim shoTotalCounter As Int16

        Dim strFileName As String

        Dim shoNewCounter As Int16

        Dim strWarningMessage As String = "Make sure to turn on your printer and insert " _
                                       & "the proper paper based on the document that " _
                                       & "you are going to print.     " _
                                       & "THIS RECORD WILL BE SAVED PRIOR TO PRINT!"

        ' Cancelling here returns before anything is saved or changed.
        Dim msgResult = MsgBox(strWarningMessage, MsgBoxStyle.OkCancel, "Ready to Save and Print?")

        If msgResult = MsgBoxResult.Cancel Then

            EnableButtons()

            Cursor.Current = Cursors.Default

            Exit Sub

        End If

        ' An empty template path stops the print before saving, because there would be no report
        ' file to load.
        If m_strTempStatementPath = "" Then

            Timer4.Enabled = False

            MsgBox("You do not have a statement letter set up for the Monthly Statement - Go to Preferences")

            EnableButtons()

            Cursor.Current = Cursors.Default

            Exit Sub

        End If

        ' Panel2 and ProgressBar1 show progress. Timer4 is switched on here and switched off again
        ' on each later exit.
        Panel2.Visible = True

        ' Set Progress Bar Properties.

        ProgressBar1.Maximum = 100

        ProgressBar1.Minimum = 0

        ProgressBar1.Value = 0

        ' Set the initial value of status bar.

        m_shoStatusBar = 0

        Timer4.Enabled = True

        ' The record is saved before the print dialog, so it stays saved even if the user then
        ' cancels the dialog, as the warning message says.
        SaveAll()

        ' The late-bound WScript.Network COM object is used to change the Windows default printer
        ' to the one picked in PrintDialog1. It is set to m_strOldPrinter only at the normal end
        ' of this method.
        Dim objNetwork = CreateObject("WScript.Network")

        If PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then

            Panel2.Visible = False

            Timer4.Enabled = False

            EnableButtons()

            Cursor.Current = Cursors.Default

            Exit Sub

        End If

        ' Dump the existing printer settings.

        objNetwork.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)

        ' The four working tables are emptied before each creditor, so rows from an earlier run or
        ' from the first creditor cannot appear in the report.
        strSQL = "DELETE Payment2.* FROM Payment2;"

        ' This check runs before every statement, because GetConnectionW is the only place that
        ' reopens m_ConnectionW.
        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        'Delete Creditors table.

        strSQL = "DELETE Creditors.* FROM Creditors;"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        'Delete Judgment table.

        strSQL = "DELETE Judgment.* FROM Judgment;"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        'Delete Payment1 table.

        strSQL = "DELETE Payment1.* FROM Payment1;"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        ' Blanks these columns in every row of MonthlyStatementsTable before the creditor's values
        ' are written.
        strSQL = "UPDATE MonthlyStatementsTable SET CreditorID = '',"

        strSQL = strSQL & " AccountNumber = '', OnlineID = '';"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        ' GetHeaderName runs before GetLetterHeader, and both run before the error trap is set, so
        ' a failure in them is not handled by ErrorHandler.
        Call GetHeaderName()

        Call GetLetterHeader()

        ' From here on, any runtime error jumps to ErrorHandler, which resumes at the statement
        ' after the one that failed.
        On Error GoTo ErrorHandler

        '==========================================================================================
        '==========================================================================================

        strSQL = "UPDATE MonthlyStatementsTable SET"

        ' OleDb parameters are matched by position, so the AddWithValue calls below must stay in
        ' the same order as the ? marks.
        strSQL = strSQL & " CreditorID = ?"

        strSQL = strSQL & ", AccountNumber = ?"

        strSQL = strSQL & ", OnlineID = ?;"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.Parameters.Clear()

        m_commandW.Parameters.AddWithValue("@CreditorID", Me.txtJudgmentCreditor1ID.Text)

        m_commandW.Parameters.AddWithValue("@AccountNumber", Me.lblAccountNumber.Text)

        ' If() turns a Nothing online ID into an empty string, so the parameter always has a
        ' value.
        m_commandW.Parameters.AddWithValue("@OnlineID", If(p_strOnlineID(p_shoDataBase), ""))

        m_commandW.ExecuteNonQuery()

        m_commandW.Parameters.Clear()

        'Lets now loop both records till we have a number that sticks.

        Do

            ' The update is repeated until it reports exactly one affected row or until the
            ' counter passes 50, which is at most 51 passes. shoTotalCounter is not reset before
            ' the second creditor's loop. For example, if this loop stops after 3 passes, the
            ' second loop can run only 48 more.
            shoTotalCounter = shoTotalCounter + 1

            strSQL = "UPDATE MonthlyStatementsTable"

            strSQL = strSQL & " SET CreditorID = ?"

            strSQL = strSQL & " WHERE CreditorID = ?"

            strSQL = strSQL & " AND OnlineID = ?;"

            If m_ConnectionW.State = ConnectionState.Closed Or _
               m_ConnectionW.State = ConnectionState.Broken Then

                Call GetConnectionW()

            End If

            m_commandW.CommandText = strSQL

            m_commandW.Parameters.Clear()

            m_commandW.Parameters.AddWithValue("@NewCreditorID", Me.txtJudgmentCreditor1ID.Text)

            m_commandW.Parameters.AddWithValue("@CreditorID", Me.txtJudgmentCreditor1ID.Text)

            m_commandW.Parameters.AddWithValue("@OnlineID", If(p_strOnlineID(p_shoDataBase), ""))

            ' ExecuteNonQuery returns the number of rows the update matched, and that count ends
            ' the loop when it is 1.
            shoNewCounter = m_commandW.ExecuteNonQuery()

            m_commandW.Parameters.Clear()

        Loop Until shoTotalCounter > 50 Or shoNewCounter = 1

        '==========================================================================================
        '==========================================================================================

        m_strCreditorID = Me.txtJudgmentCreditor1ID.Text

        ' Recreate the AccountNumber.

        m_strAccountNumber = Me.lblAccountNumber.Text

        ' Determine whether the user is printing a "Pay as you go" or a "Monthly Statement" letter.

        ' Populate4Query will determine what ReportLine record will be printed in Payment.

        ' Populate4Query1 will add the PaymentPlan Records to the ReportLine but will
        ' skip the Payment Record.

        If m_strTempStatementPath = m_strPayAsYouGoPath Then

            ' The template path picks the routine. If the path matches neither stored path,
            ' neither routine runs and the report is still printed.
            Call Populate4Query1()

        End If

        If m_strTempStatementPath = m_strMonthlyStatementPath Then

            Call Populate4Query()

        End If

        ' Pauses for p_shoTimer milliseconds after the data is filled and before the report file
        ' is loaded.
        System.Threading.Thread.Sleep(p_shoTimer)

        Me.reportDocument1.FileName = m_strTempStatementPath

        ' Returns the account numbers where this creditor, judgment and Payment1 row join up,
        ' OweTotal is not zero and the online ID matches. No rows means there is no balance, so
        ' nothing is printed.
        strSQL = "SELECT Judgment.AccountNumber FROM"

        strSQL = strSQL & " MonthlyStatementsTable"

        strSQL = strSQL & " INNER JOIN ((Judgment INNER JOIN Creditors ON Judgment.CreditorID = Creditors.IDNUMBER)"

        strSQL = strSQL & " INNER JOIN Payment1 ON Judgment.AccountNumber = Payment1.AccountNumber) ON MonthlyStatementsTable.CreditorID = Creditors.IDNUMBER"

        strSQL = strSQL & " WHERE(((Payment1.OweTotal) <> 0))"

        strSQL = strSQL & " AND judgment.OnlineID = ?;"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_daDataAdapterW = New OleDbDataAdapter(strSQL, m_ConnectionW)

        m_daDataAdapterW.SelectCommand.Parameters.AddWithValue("@OnlineID", If(p_strOnlineID(p_shoDataBase), ""))

        ' Clearing first stops rows from an earlier fill being counted in the row check below.
        m_recSelectW.Clear()

        m_daDataAdapterW.Fill(m_recSelectW)

        If m_recSelectW.Rows.Count = 0 Then

            MsgBox("You do not owe this creditor any money or they do not owe you any!", MsgBoxStyle.Information)

        Else

            ' Prints one collated copy; passing 0 and 0 as the page range prints all pages.
            Me.reportDocument1.PrintToPrinter(1, True, 0, 0)

        End If

        '==========================================================================================
        '==========================================================================================


        ' Now lets see if we have a second creditor to print.

        If Trim(Me.txtJudgmentCreditor2ID.Text) > "" Then
            ' Same clear-and-reset sequence as for the first creditor, so the second creditor's
            ' report holds only its own rows.
            strSQL = "DELETE Payment2.* FROM Payment2;"

            If m_ConnectionW.State = ConnectionState.Closed Or _
               m_ConnectionW.State = ConnectionState.Broken Then

                Call GetConnectionW()

            End If

            m_commandW.CommandText = strSQL

            m_commandW.ExecuteNonQuery()

            'Delete Creditors table.

            strSQL = "DELETE Creditors.* FROM Creditors;"

            If m_ConnectionW.State = ConnectionState.Closed Or _
               m_ConnectionW.State = ConnectionState.Broken Then

                Call GetConnectionW()

            End If

            m_commandW.CommandText = strSQL

            m_commandW.ExecuteNonQuery()

            'Delete Judgment table.

            strSQL = "DELETE Judgment.* FROM Judgment;"

            If m_ConnectionW.State = ConnectionState.Closed Or _
               m_ConnectionW.State = ConnectionState.Broken Then

                Call GetConnectionW()

            End If

            m_commandW.CommandText = strSQL

            m_commandW.ExecuteNonQuery()

            'Delete Payment1 table.

            strSQL = "DELETE Payment1.* FROM Payment1;"

            If m_ConnectionW.State = ConnectionState.Closed Or _
               m_ConnectionW.State = ConnectionState.Broken Then

                Call GetConnectionW()

            End If

            m_commandW.CommandText = strSQL

            m_commandW.ExecuteNonQuery()

            strSQL = "UPDATE MonthlyStatementsTable SET CreditorID = '',"

            strSQL = strSQL & " AccountNumber = '', OnlineID = '';"

            If m_ConnectionW.State = ConnectionState.Closed Or _
               m_ConnectionW.State = ConnectionState.Broken Then

                Call GetConnectionW()

            End If

            m_commandW.CommandText = strSQL

            m_commandW.ExecuteNonQuery()

            '==========================================================================================
            '==========================================================================================

            strSQL = "UPDATE MonthlyStatementsTable SET"

            strSQL = strSQL & " CreditorID = ?"

            strSQL = strSQL & ", AccountNumber = ?"

            strSQL = strSQL & ", OnlineID = ?;"

            If m_ConnectionW.State = ConnectionState.Closed Or _
               m_ConnectionW.State = ConnectionState.Broken Then

                Call GetConnectionW()

            End If

            m_commandW.CommandText = strSQL

            m_commandW.Parameters.Clear()

            m_commandW.Parameters.AddWithValue("@CreditorID", Me.txtJudgmentCreditor2ID.Text)

            m_commandW.Parameters.AddWithValue("@AccountNumber", Me.lblAccountNumber.Text)

            m_commandW.Parameters.AddWithValue("@OnlineID", If(p_strOnlineID(p_shoDataBase), ""))

            m_commandW.ExecuteNonQuery()

            m_commandW.Parameters.Clear()

            'Lets now loop both records till we have a number that sticks.

            Do

                shoTotalCounter = shoTotalCounter + 1

                strSQL = "UPDATE MonthlyStatementsTable"

                strSQL = strSQL & " SET CreditorID = ?"

                strSQL = strSQL & " WHERE CreditorID = ?"

                strSQL = strSQL & " AND OnlineID = ?;"

                If m_ConnectionW.State = ConnectionState.Closed Or _
                   m_ConnectionW.State = ConnectionState.Broken Then

                    Call GetConnectionW()

                End If

                m_commandW.CommandText = strSQL

                m_commandW.Parameters.Clear()

                m_commandW.Parameters.AddWithValue("@NewCreditorID", Me.txtJudgmentCreditor2ID.Text)

                m_commandW.Parameters.AddWithValue("@CreditorID", Me.txtJudgmentCreditor2ID.Text)

                m_commandW.Parameters.AddWithValue("@OnlineID", If(p_strOnlineID(p_shoDataBase), ""))

                shoNewCounter = m_commandW.ExecuteNonQuery()

                m_commandW.Parameters.Clear()

            Loop Until shoTotalCounter > 50 Or shoNewCounter = 1

            '==========================================================================================
            '==========================================================================================

            m_strCreditorID = Me.txtJudgmentCreditor2ID.Text

            ' Recreate the AccountNumber.

            m_strAccountNumber = Me.lblAccountNumber.Text

            ' Determine whether the user is printing a "Pay as you go" or a "Monthly Statement" letter.

            ' Populate4Query will determine what ReportLine record will be printed in Payment.

            ' Populate4Query1 will add the PaymentPlan Records to the ReportLine but will
            ' skip the Payment Record.

            If m_strTempStatementPath = m_strPayAsYouGoPath Then

                ' The second creditor goes through the same choice of routine as the first, but no
                ' OweTotal query is run before printing.
                Call Populate4Query1()

            End If

            If m_strTempStatementPath = m_strMonthlyStatementPath Then

                Call Populate4Query()

            End If

            strFileName = m_strTempStatementPath

            If strFileName > "" Then

                ' Drops the last five characters of the path and adds "2.rpt". For example,
                ' "Monthly1.rpt" (12 characters) becomes "Monthly" plus "2.rpt", which gives
                ' "Monthly2.rpt".
                strFileName = Strings.Left(strFileName, Len(strFileName) - 5)

                strFileName = strFileName & "2.rpt"

            End If

            Me.reportDocument1.FileName = strFileName

            ' Prints the second creditor's report from the derived file, without the zero-balance
            ' check used for the first creditor.
            Me.reportDocument1.PrintToPrinter(1, True, 0, 0)

        End If

        ' Getting rid of all of the temporary files.

        strSQL = "DELETE Payment2.* FROM Payment2;"

        ' The working tables are emptied again after printing, so their rows do not remain until
        ' the next print run.
        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        'Delete Creditors table.

        strSQL = "DELETE Creditors.* FROM Creditors;"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        'Delete Judgment table.

        strSQL = "DELETE Judgment.* FROM Judgment;"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        'Delete Payment1 table.

        strSQL = "DELETE Payment1.* FROM Payment1;"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        ' Leaves MonthlyStatementsTable with blank creditor, account and online ID values once
        ' printing is finished.
        strSQL = "UPDATE MonthlyStatementsTable SET CreditorID = '',"

        strSQL = strSQL & " AccountNumber = '', OnlineID = '';"

        If m_ConnectionW.State = ConnectionState.Closed Or _
           m_ConnectionW.State = ConnectionState.Broken Then

            Call GetConnectionW()

        End If

        m_commandW.CommandText = strSQL

        m_commandW.ExecuteNonQuery()

        ' We are going to remove all extra records before we leave.

        m_strHeaderName = "'" & "rpsresetmain" & "'"

        ' m_strHeaderName is set with its own single quotes before GetLetterHeader is called.
        Call GetLetterHeader()

        Panel2.Visible = False

        Timer4.Enabled = False

        EnableButtons()

        Cursor.Current = Cursors.Default

        ' Sets the default printer to m_strOldPrinter. This runs only on this normal exit; the
        ' earlier returns happen before the default printer is changed.
        objNetwork.SetDefaultPrinter(m_strOldPrinter)

        Exit Sub

' shoCounter starts at 0, so only the first trapped error shows the invalid-path message. Later
' errors resume without a message. For example, if the report file cannot be loaded, the message
' appears once and the method carries on with its clean-up.
ErrorHandler:

        Cursor.Current = Cursors.Default

        If shoCounter = 0 Then

            Timer4.Enabled = False

            strWarningMessage = "You have an invalid path for " _
                              & "the Monthly Statement letter - " _
                              & "Go to Preferences."

            MsgBox(strWarningMessage, MsgBoxStyle.Critical)

            shoCounter = 1

            ' Timer4 is stopped while the message box is open and started again afterwards. The
            ' wait cursor is then restored before execution resumes.
            Timer4.Enabled = True

        End If

        Cursor.Current = Cursors.WaitCursor

        Resume Next

    End Sub

#End Region

End Class
