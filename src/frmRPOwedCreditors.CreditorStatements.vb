Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Drawing.Printing


Partial Public Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints creditor monthly statements, statements of account and payment sheets for the entries
    ''' in lstCreditorList. It makes two passes over the list. The first prints one monthly
    ''' statement for each distinct creditor ID and check digit. The second copies each open
    ''' account's payments, balances, judgment and creditor rows from the selected database into
    ''' staging tables on the working connection, then prints that account's reports. The staging
    ''' tables are emptied before the run, at the start of each account and after the run. The
    ''' Finally block restores the controls, the progress panel and the default printer.
    ''' </summary>
    Private Sub cmdStatement_Click(sender As Object, e As EventArgs) Handles cmdStatement.Click
        Dim strSQL As String
        Dim iCount As Short
        Dim iCount1 As Short
        Dim strAccountNumber As String
        Dim strLetter As String
        Dim iList As Short
        Dim iList1 As Short
        Dim I As Short
        Dim iRow As Short
        Dim iIndex As Short
        Dim strPath As String
        Dim strLinkFile As String
        Dim strChar As String
        Dim iCounter As Short
        Dim iCreditorPaymentCount As Short
        Dim iMonthlyMsg1 As Short
        Dim iMonthlyMsg2 As Short
        Dim iAccountMsg1 As Short
        Dim iAccountMsg2 As Short
        Dim iPaymentsMsg1 As Short
        Dim iPaymentsMsg2 As Short
        Dim p_dtePayments2() As String
        Dim p_curCourtCosts2() As String
        Dim p_curCreditorFees2() As String
        Dim p_curPayments2() As String
        Dim p_curRebates2() As String
        Dim p_curRecovery_Fees2() As String
        Dim dtePayments() As String
        Dim curAppPrincipal() As String
        Dim curAppCreditorFees() As String
        Dim curAppCourtCosts() As String
        Dim strCreditorMemo() As String
        Dim iChoice As MsgBoxResult

        'see if anything is in the list.. if not get out!
        If lstCreditorList.Items.Count = 0 Then
            ' An empty list ends the click here, before any table is cleared or any control is
            ' disabled. chkNotice is left checked and hidden, which is the same state the Finally
            ' block leaves after a full run.
            MsgBox("There are no statements to print!")
            chkNotice.Checked = True
            chkNotice.Visible = False
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        'pause the system and clean up all the attorney data 
        'because it disables the delete function
        'first we delete all attorney payments previously set 
        'with the list and process running 
        strSQL = "DELETE Payment2.* FROM Payment2;"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            ' Every statement in this method reopens m_ConnectionW only when its state is Closed
            ' or Broken. Any other state, such as Open, reuses the connection as it is.
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        ' Every write in this method goes through the shared m_commandW by replacing its
        ' CommandText. The row count that ExecuteNonQuery returns is ignored everywhere except in
        ' the two retry loops further down.
        m_commandW.ExecuteNonQuery()

        'second clear out the list of attorneys in the array
        strSQL = "DELETE Creditors.* FROM Creditors;"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        'now clear the judgment info out
        strSQL = "DELETE Judgment.* FROM Judgment;"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        'finally lets clear out the Account Data
        strSQL = "DELETE Payment1.* FROM Payment1;"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        ' These four deletes run before the user is asked to print. A cancel at the prompt
        ' therefore still leaves Payment2, Creditors, Judgment and Payment1 empty on the working
        ' connection.
        m_commandW.ExecuteNonQuery()

        ''now we can continue

        lstPrinted.Items.Clear()
        ' Both lists are per-run bookkeeping. lstDebtors collects the distinct list entries that
        ' the second pass works through. lstPrinted records each creditor ID plus check digit that
        ' has already had a monthly statement in the first pass.
        lstDebtors.Items.Clear()
        ' Controls that could start another run or change the list stay disabled for the whole
        ' run. The cancel path below and the Finally block both turn them back on.
        cmdExit.Enabled = False
        cmdStatement.Enabled = False
        cmdSummary.Enabled = False
        cmdSummaryEmail.Enabled = False
        lstCreditorList.Enabled = False
        cmdDebtorStatements.Enabled = False
        cmdGarnisheeStatements.Enabled = False
        txtStatementStart.Enabled = False
        txtStatementEnd.Enabled = False


        ' ReDim(5) gives indices 0 to 5, but only slots 2 to 5 are filled, matching the numbered
        ' Last* columns read from Payment1. The arrays are sized once per run, so each account
        ' overwrites the same four slots.
        ReDim p_dtePayments2(5)
        ReDim p_curPayments2(5)
        ReDim p_curRebates2(5)
        ReDim p_curCreditorFees2(5)
        ReDim p_curCourtCosts2(5)
        ReDim p_curRecovery_Fees2(5)

        ' ReDim(12) gives indices 0 to 12. Slots 1 to 12 hold the twelve monthly entries read from
        ' Payment1, and slot 0 is never read or written.
        ReDim dtePayments(12)
        ReDim curAppPrincipal(12)
        ReDim curAppCreditorFees(12)
        ReDim curAppCourtCosts(12)
        ReDim strCreditorMemo(12)

        Dim strSendMessage As String = "Make sure to turn on your printer " &
            "and insert the proper paper based on the document that you " &
            "are going to print."
        Dim strMessageTitle As String = "Ready to Print?"
        ' MsgBox returns the button the user pressed as a MsgBoxResult, and vbCancel has the same
        ' value as MsgBoxResult.Cancel, so the test below compares iChoice directly.
        iChoice = MsgBox(strSendMessage, MsgBoxStyle.OkCancel, strMessageTitle)
        ' OrElse short-circuits, so the print dialog appears only after the user pressed OK in the
        ' message box. A cancel in either place takes this early exit. The exit comes before the
        ' panel, the timer and the default printer are touched, so only the controls need
        ' restoring here.
        If iChoice = vbCancel OrElse PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            cmdExit.Enabled = True
            cmdStatement.Enabled = True
            cmdSummary.Enabled = True
            cmdDebtorStatements.Enabled = True
            cmdGarnisheeStatements.Enabled = True
            txtStatementStart.Enabled = True
            txtStatementEnd.Enabled = True
            ' The e-mail summary button is re-enabled only when all three mail settings are
            ' non-empty. A string compared with > "" is True for any non-empty text, and a Nothing
            ' string compares as empty, so Nothing also keeps the button disabled.
            If m_strOutEmail > "" And m_strReplyTo > "" And m_strOutMail > "" Then
                cmdSummaryEmail.Enabled = True
            End If
            lstCreditorList.Enabled = True
            Exit Sub

        End If

        'Setting the printer settings


        ' declares variables
        Dim WinXP As Object
        ' creates the WSH object
        WinXP = CreateObject("WScript.Network")
        ' CreateObject returns a late-bound WScript.Network object, and SetDefaultPrinter makes
        ' the printer picked in PrintDialog1 the Windows default. Within this method, this change
        ' is the only way the chosen printer reaches the reports. The Finally block sets the
        ' default again from m_strOldPrinter, a field this method reads but never assigns.
        WinXP.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)
        Try

        ' The panel and bar show that work is running, not how much is done. Timer4_Tick moves the
        ' bar one step per tick and wraps from 100 back to 0. These lines start both the bar and
        ' its counter at zero before the timer is enabled.
        Panel2.Visible = True
        ProgressBar1.Maximum = 100
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        m_shoStatusBar = 0
        Timer4.Enabled = True

        ' CreditorPayments is emptied here without a condition. The delete run for each account
        ' later removes only rows whose AccountNumber is greater than the empty string.
        strSQL = "DELETE CreditorPayments.* FROM CreditorPayments;"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()


        'the list is sorted by 1, 2 then both. 
        'since the both does not do either separately
        'make sure at the start of eachone that a none done name is on the
        'list for 1 and 2

        'run through from beginning
        ''this set of codes controls the statement of account and the 
        ''payments made to the creditor
        For I = 0 To lstCreditorList.Items.Count - 1
            '' check list if name is not on the debtors list already...
            'otherwise the list would lo on forever
            'to prevent the duplication, a move so the account number is displayed
            'of the accounts being created....
            If lstDebtors.Items.Count > 0 Then
                ' iList1 is a found flag. It is reset to 0 before the scan and set to 1 on an
                ' exact match. On the first pass lstDebtors is empty, so the scan is skipped and
                ' the flag still holds 0 from its declaration, which means the first entry is
                ' always added.
                iList1 = 0
                For iList = 0 To lstDebtors.Items.Count - 1
                    Dim strList As String
                    strList = lstDebtors.Items(iList)
                    ' The comparison uses the whole list entry, including the account number and
                    ' the check digit. lstDebtors therefore ends up holding each distinct entry
                    ' once, in the order it was first seen.
                    If strList = lstCreditorList.Items(I) Then
                        iList1 = 1
                    End If
                Next
            End If
            'if the name is not there, able to add a name
            If iList1 = 0 Then
                'add name on the list
                lstDebtors.Items.Add(lstCreditorList.Items(I))
            End If

            'continue with the process

            Dim strDebtor As String
            Dim strCheck As String
            Dim strID As String
            ' Each entry is parsed from the right. The last character is the check digit, the text
            ' after the first "##" is the account number, and the text between the first "#" and
            ' that "##" is the ID. For "P#C7##A1001" (11 characters), strCheck is "1" and
            ' strDebtor becomes "P#C7##A100" (10 characters). InStr finds "##" at 5, so the
            ' account is Right(10 - 5 - 1 = 4) = "A100", the prefix is Left(4) = "P#C7", and the
            ' name step gives Right(4 - 2 = 2) = "C7". An entry without "##" gives Left a length
            ' of -1, which throws.
            strDebtor = lstCreditorList.Items(I)
            strCheck = Strings.Right(strDebtor, 1)
            strDebtor = Strings.Left(strDebtor, Len(strDebtor) - 1)
            'sell the account numbers
            strAccountNumber = Strings.Right(strDebtor, Len(strDebtor) - InStr(strDebtor, "##") - 1)
            strDebtor = Strings.Left(strDebtor, InStr(strDebtor, "##") - 1)
            'load the name
            strDebtor = Strings.Right(strDebtor, Len(strDebtor) - InStr(strDebtor, "#"))
            ' Trim removes spaces around the ID, so padding in the list text reaches neither the
            ' SQL nor lstPrinted.
            strDebtor = Trim(strDebtor)
            'end table

            'make sure id does not already appear on the list
            iList1 = 0
            'only do this part if list is more than 0
            If lstPrinted.Items.Count > 0 Then
                'loop through whole list
                For iList = 0 To lstPrinted.Items.Count - 1
                    ' lstPrinted holds the ID followed by the check digit, such as "C71". Two
                    ' entries for different accounts of the same creditor with the same digit
                    ' print one monthly statement between them, while "C71" and "C72" each print
                    ' their own.
                    If strDebtor & strCheck = lstPrinted.Items(iList) Then
                        iList1 = 1
                    End If
                Next
            End If

            'if we get to 0 no match above, found so of the process
            If iList1 = 0 Then


                'start the loop to see if this account number matches 
                strSQL = "UPDATE MonthlyStatementsTable SET CreditorID = '"
                ' This UPDATE has no WHERE clause, so it stamps every row of
                ' MonthlyStatementsTable on the working connection with this creditor ID and the
                ' OnlineID of the selected database.
                strSQL = strSQL & strDebtor & "', "
                strSQL = strSQL & "OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                'connect to the database
                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    Call GetConnectionW()
                End If
                'execute the command
                m_commandW.CommandText = strSQL
                ' The stamp must run before the loop below, because that loop's WHERE clause
                ' searches for the values written here.
                m_commandW.ExecuteNonQuery()

                'start the loop to see if this account number matches 
                iCount = 0
                ' The loop repeats an UPDATE that sets CreditorID to the value it already holds.
                ' It stops when ExecuteNonQuery reports exactly one affected row, or after 51
                ' passes, because iCount is tested after the increment and runs from 1 to 51. With
                ' one row in the table the first pass ends the loop. With no rows, or with two or
                ' more rows all stamped above, every pass returns something other than 1 and all
                ' 51 passes run.
                Do
                    iCount = iCount + 1
                    strSQL = "UPDATE MonthlyStatementsTable"
                    strSQL = strSQL & " SET CreditorID = '" & strDebtor & "'"
                    strSQL = strSQL & " WHERE CreditorID = '" & strDebtor & "'"
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"

                    'connect to the database
                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        Call GetConnectionW()
                    End If
                    'execute the command
                    m_commandW.CommandText = strSQL
                    iCount1 = m_commandW.ExecuteNonQuery()

                Loop Until iCount > 50 Or iCount1 = 1
                'end the loop......

                'Add name so that it does not come back up.
                lstPrinted.Items.Add(strDebtor & strCheck)

                'store the ID Number and loads the data
                strID = strDebtor
                ' m_strCreditorID is assigned just before Populate4Query, so any use that call
                ' makes of the field sees the current creditor.
                m_strCreditorID = strID

                Populate4Query()

                ' Thread.Sleep pauses the thread running this click handler for p_shoTimer
                ' milliseconds before any printing. The form does not respond to input during the
                ' pause.
                Threading.Thread.Sleep(CInt(p_shoTimer))

                'print the statement

                'this is the address code
                If chkCollection.Visible = True Then
                    ' The template path is replaced only while chkCollection is visible. When it
                    ' is hidden, m_strJCMonthlyStatement keeps whatever value it already held, and
                    ' an empty value leads to the warning below.
                    If chkCollection.Checked = True Then
                        m_strJCMonthlyStatement = "C:\RecoveryPro\Letters\rptCreditorStatementMonthlyH1.rpt"
                    Else
                        m_strJCMonthlyStatement = "C:\RecoveryPro\Letters\rptCreditorStatementMonthly1.rpt"
                    End If
                End If
                ' strLetter starts as the chosen monthly template and is turned into the variant
                ' used for check digit "2". An empty template leaves both paths empty.
                strLetter = m_strJCMonthlyStatement
                'check to see if there is a fee sheet..

                If strLetter <> "" Then
                    ' The variant path is formed by dropping the last five characters and
                    ' appending "2.rpt", which expects the path to end in one character plus
                    ' ".rpt". "...rptCreditorStatementMonthly1.rpt" becomes
                    ' "...rptCreditorStatementMonthly2.rpt", and "...MonthlyH1.rpt" becomes
                    ' "...MonthlyH2.rpt". A path shorter than five characters would make Left
                    ' throw.
                    strLetter = Strings.Left(strLetter, Len(strLetter) - 5)
                    strLetter = strLetter & "2.rpt"
                End If

                'only print if account is given
                If strCheck = "1" Then

                    ' Check digit "1" prints the base template and "2" prints the variant. Any
                    ' other final character prints nothing in this pass. Both prints also need
                    ' m_shoHasAcc to equal 1, a value this method does not set.
                    If m_strJCMonthlyStatement <> "" Then
                        ' print to printer
                        If m_shoHasAcc = 1 Then
                            Me.reportDocument1.FileName = m_strJCMonthlyStatement
                            ' PrintToPrinter is asked for one collated copy. A start and end page
                            ' of 0 request every page of the report.
                            Me.reportDocument1.PrintToPrinter(1, True, 0, 0)
                        End If
                    End If

                    ' iMonthlyMsg1 starts at 0 and is set to 1 after the first warning, so a
                    ' missing template is reported at most once per run, however many creditors
                    ' need it. Timer4 is stopped while the message box is open and restarted
                    ' afterwards, so the bar holds still during the prompt.
                    If m_strJCMonthlyStatement = "" And iMonthlyMsg1 = 0 Then
                        Timer4.Enabled = False
                        MsgBox("You do not have a statement letter set up for the Monthly Statement - Go to Preferences")
                        Timer4.Enabled = True
                        iMonthlyMsg1 = 1
                    End If
                End If

                'only print if account is given
                If strCheck = "2" Then

                    If strLetter <> "" Then
                        ' print to printer
                        If m_shoHasAcc = 1 Then
                            ' The variant prints with the same copy and page settings as the base
                            ' template.
                            Me.reportDocument1.FileName = strLetter
                            Me.reportDocument1.PrintToPrinter(1, True, 0, 0)
                        End If

                    End If

                    ' The "2" template has its own flag, so a missing base template and a missing
                    ' variant each get one warning per run.
                    If strLetter = "" And iMonthlyMsg2 = 0 Then
                        Timer4.Enabled = False
                        MsgBox("You do not have a statement letter set up for the Monthly Statement - Go to Preferences")
                        Timer4.Enabled = True
                        iMonthlyMsg2 = 1
                    End If
                End If
            End If
        Next


        ''this section of code deals with everything involved with creating the 
        ''attorney info to match against the data that is coming in
        For I = 0 To lstDebtors.Items.Count - 1
            'start the loop to see if this account number matches 
            'first add old data to the attorney page

            strSQL = "UPDATE MonthlyStatementsTable SET CreditorID = '';"
            'connect to the database
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                Call GetConnectionW()
            End If
            'execute the command
            m_commandW.CommandText = strSQL
            ' Each account starts by blanking CreditorID on every row of MonthlyStatementsTable,
            ' which clears the stamp left by the first pass. OnlineID is not touched by this
            ' reset.
            m_commandW.ExecuteNonQuery()

            'first we delete all attorney payments previously set 
            'with the list and process running 
            strSQL = "DELETE Payment2.* FROM Payment2;"
            'connect to the database
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                Call GetConnectionW()
            End If
            'execute the command
            m_commandW.CommandText = strSQL
            ' The four staging deletes from the start of the run are repeated for every account.
            ' Payment2, Creditors, Judgment and Payment1 on the working connection therefore hold
            ' only the current account's rows while its reports print.
            m_commandW.ExecuteNonQuery()

            'second clear out the list of attorneys in the array
            strSQL = "DELETE Creditors.* FROM Creditors;"
            'connect to the database
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                Call GetConnectionW()
            End If
            'execute the command
            m_commandW.CommandText = strSQL
            m_commandW.ExecuteNonQuery()
            'now clear the judgment info out
            strSQL = "DELETE Judgment.* FROM Judgment;"
            'connect to the database
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                Call GetConnectionW()
            End If
            'execute the command
            m_commandW.CommandText = strSQL
            m_commandW.ExecuteNonQuery()
            'finally lets clear out the Account Data
            strSQL = "DELETE Payment1.* FROM Payment1;"
            'connect to the database
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                Call GetConnectionW()
            End If
            'execute the command
            m_commandW.CommandText = strSQL
            m_commandW.ExecuteNonQuery()


            'now we can start with the lookup data
            Dim strDebtor As String
            Dim strCheck As String
            Dim strID As String
            ' Parsing follows the first pass for the check digit and the account number. In this
            ' pass the account number alone keys every query, so for the example entry above every
            ' lookup uses "A100".
            strDebtor = lstDebtors.Items(I)
            strCheck = Strings.Right(strDebtor, 1)
            strDebtor = Strings.Left(strDebtor, Len(strDebtor) - 1)
            'sell the account numbers
            strAccountNumber = Strings.Right(strDebtor, Len(strDebtor) - InStr(strDebtor, "##") - 1)
            strDebtor = Strings.Left(strDebtor, InStr(strDebtor, "##") - 1)
            'load the name
            strDebtor = Strings.Right(strDebtor, Len(strDebtor) - InStr(strDebtor, "#") - 1)
            strDebtor = Trim(strDebtor)

            'put the file in for creditor 1 - just judgment data..
            'start the loop to see if this account number matches 
            'first we have to confirm that the account is not closed
            strSQL = "SELECT casenumber, CreditorID2"
            ' Only judgments that are neither satisfied nor closed count, and a NULL flag is
            ' treated the same as FALSE.
            strSQL = strSQL & " FROM Judgment WHERE AccountNumber = '"
            strSQL = strSQL & strAccountNumber
            strSQL = strSQL & "' AND (Satisfied = FALSE OR Satisfied IS NULL) AND (Closed = FALSE OR Closed IS NULL)"
            ' For databases 2 to 5, the OnlineID filter and the terminator are added first. The
            ' text then passes through OnlineSQL by way of m_strSQL, which rewrites the boolean
            ' tests as quoted text, so "Satisfied = FALSE" becomes "Satisfied = 'FALSE'". Database
            ' 1 keeps the bare FALSE keyword and gets its ";" in Case 1 below.
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL

            End If


            'execute the command and get the data into the table
            Select Case p_shoDataBase
                ' p_shoDataBase picks the source connection, and each case opens its connection
                ' only when it is Closed or Broken. A value outside 1 to 5 matches no case, so
                ' m_daDataAdapter keeps the adapter built for the previous query.
                Case 1
                    strSQL = strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        Call GetConnection()
                    End If
                    ' Database 1 reads through m_Connection with the ";" added just above.
                    ' Databases 2 to 5 use their own connections, and their text already ends in
                    ' ";".
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        Call GetConnectionDB2()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        Call GetConnectionDB3()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        Call GetConnectionDB4()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        Call GetConnectionDB5()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
            End Select

            'its either empty or has the data....
            m_recSelect.Clear()
            ' Fill appends rows to the table it is given, which is why Clear comes first. The same
            ' m_recSelect table is shared by every query in this method, so each result must be
            ' read before the next Clear.
            m_daDataAdapter.Fill(m_recSelect)
            ' All copying and printing for the account sits inside this test. An account without
            ' an open judgment is skipped with no message and none of its reports print.
            If m_recSelect.Rows.Count > 0 Then
                ' strID takes CreditorID2 from the first open judgment row. The full judgment
                ' query further down replaces it.
                strID = Trim(m_recSelect.Rows(0).Item("CreditorID2").ToString)
                'get the data
                strSQL = "SELECT LastDate2, LastDate3, LastDate4, LastDate5,"
                strSQL = strSQL & " LastPayment2, LastPayment3, LastPayment4, LastPayment5,"
                strSQL = strSQL & " LastRebate2, LastRebate3, LastRebate4, LastRebate5,"
                strSQL = strSQL & " LastRecoveryFees2, LastRecoveryFees3, LastRecoveryFees4, LastRecoveryFees5,"
                strSQL = strSQL & " LastCreditorFees2, LastCreditorFees3, LastCreditorFees4, LastCreditorFees5,"
                strSQL = strSQL & " LastCourtCosts2, LastCourtCosts3, LastCourtCosts4, LastCourtCosts5"
                strSQL = strSQL & " FROM Payment1 WHERE AccountNumber = '"
                strSQL = strSQL & strAccountNumber & "'"
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If

                'execute the command and get the data into the table
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            Call GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            Call GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            Call GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            Call GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            Call GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select

                'its either empty or has the data....
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
                If m_recSelect.Rows.Count > 0 Then
                    ' Each field is read as trimmed text. DBNull.ToString() returns an empty
                    ' string, so a missing value becomes "".
                    p_dtePayments2(2) = Trim(m_recSelect.Rows(0).Item("LastDate2").ToString)
                    p_dtePayments2(3) = Trim(m_recSelect.Rows(0).Item("LastDate3").ToString)
                    p_dtePayments2(4) = Trim(m_recSelect.Rows(0).Item("LastDate4").ToString)
                    p_dtePayments2(5) = Trim(m_recSelect.Rows(0).Item("LastDate5").ToString)
                    p_curPayments2(2) = Trim(m_recSelect.Rows(0).Item("LastPayment2").ToString)
                    p_curPayments2(3) = Trim(m_recSelect.Rows(0).Item("LastPayment3").ToString)
                    p_curPayments2(4) = Trim(m_recSelect.Rows(0).Item("LastPayment4").ToString)
                    p_curPayments2(5) = Trim(m_recSelect.Rows(0).Item("LastPayment5").ToString)
                    p_curRebates2(2) = Trim(m_recSelect.Rows(0).Item("LastRebate2").ToString)
                    p_curRebates2(3) = Trim(m_recSelect.Rows(0).Item("LastRebate3").ToString)
                    p_curRebates2(4) = Trim(m_recSelect.Rows(0).Item("LastRebate4").ToString)
                    p_curRebates2(5) = Trim(m_recSelect.Rows(0).Item("LastRebate5").ToString)
                    p_curRecovery_Fees2(2) = Trim(m_recSelect.Rows(0).Item("LastRecoveryFees2").ToString)
                    p_curRecovery_Fees2(3) = Trim(m_recSelect.Rows(0).Item("LastRecoveryFees3").ToString)
                    p_curRecovery_Fees2(4) = Trim(m_recSelect.Rows(0).Item("LastRecoveryFees4").ToString)
                    p_curRecovery_Fees2(5) = Trim(m_recSelect.Rows(0).Item("LastRecoveryFees5").ToString)
                    p_curCreditorFees2(2) = Trim(m_recSelect.Rows(0).Item("LastCreditorFees2").ToString)
                    p_curCreditorFees2(3) = Trim(m_recSelect.Rows(0).Item("LastCreditorFees3").ToString)
                    p_curCreditorFees2(4) = Trim(m_recSelect.Rows(0).Item("LastCreditorFees4").ToString)
                    p_curCreditorFees2(5) = Trim(m_recSelect.Rows(0).Item("LastCreditorFees5").ToString)
                    p_curCourtCosts2(2) = Trim(m_recSelect.Rows(0).Item("LastCourtCosts2").ToString)
                    p_curCourtCosts2(3) = Trim(m_recSelect.Rows(0).Item("LastCourtCosts3").ToString)
                    p_curCourtCosts2(4) = Trim(m_recSelect.Rows(0).Item("LastCourtCosts4").ToString)
                    p_curCourtCosts2(5) = Trim(m_recSelect.Rows(0).Item("LastCourtCosts5").ToString)


                    'write the payments to the file
                    For iIndex = 2 To 5
                        ' A slot is copied only when Val of its payment is not zero. Val reads the
                        ' leading number and returns 0 for empty or non-numeric text, so an empty
                        ' slot, "0" and "0.00" are skipped while "12.50" is kept. The values are
                        ' written as quoted text exactly as read, and Tagged is always '1' on
                        ' these rows.
                        If Val(p_curPayments2(iIndex)) <> 0 Then
                            strSQL = "INSERT INTO payment2 (AccountNumber, PaymentDate,"
                            strSQL = strSQL & " Payment, Rebate, Recovery_Fees, OJC_Fees,"
                            strSQL = strSQL & " Court_Costs, Tagged, OnlineID)"
                            strSQL = strSQL & " VALUES ('" & strAccountNumber & "', '"
                            strSQL = strSQL & p_dtePayments2(iIndex) & "', '"
                            strSQL = strSQL & p_curPayments2(iIndex) & "', '"
                            strSQL = strSQL & p_curRebates2(iIndex) & "', '"
                            strSQL = strSQL & p_curRecovery_Fees2(iIndex) & "', '"
                            strSQL = strSQL & p_curCreditorFees2(iIndex) & "', '"
                            strSQL = strSQL & p_curCourtCosts2(iIndex) & "', '"
                            strSQL = strSQL & "1"
                            strSQL = strSQL & "', '" & p_strOnlineID(p_shoDataBase) & "');"

                            'execute the command and get the data into the table
                            'connect to the database
                            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                                Call GetConnectionW()
                            End If
                            'execute the command
                            m_commandW.CommandText = strSQL
                            ' Each qualifying slot becomes its own Payment2 row in the working
                            ' database, under this account number.
                            m_commandW.ExecuteNonQuery()
                        End If

                    Next
                End If

                'update the current balance data
                'get the data
                strSQL = "SELECT CurrentPrincipal, CurrentInterest, CurrentRecoveryFees,"
                ' The current balance fields from the source Payment1 row are copied into a new
                ' Payment1 row on the working connection.
                strSQL = strSQL & " CurrentOJCFees, CurrentCourtCosts, CurrentBalance,"
                strSQL = strSQL & " PerDiem"
                strSQL = strSQL & " FROM Payment1 WHERE AccountNumber = '"
                strSQL = strSQL & strAccountNumber & "'"
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If

                'execute the command and get the data into the table
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            Call GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            Call GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            Call GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            Call GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            Call GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select

                'its either empty or has the data....
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
                ' The balance row is copied only if the source has one. Otherwise the working
                ' Payment1 stays empty for this account until the Payment1.* read below, which
                ' also comes from the source database.
                If m_recSelect.Rows.Count > 0 Then
                    Dim strCurrentPrincipal1 As String
                    Dim strCurrentInterest1 As String
                    Dim strCurrentRecoveryFees1 As String
                    Dim strCurrentOJCFees1 As String
                    Dim strCurrentCourtCosts1 As String
                    Dim strCurrentBalance1 As String
                    Dim strPerDiem1 As String
                    strCurrentPrincipal1 = Trim(m_recSelect.Rows(0).Item("CurrentPrincipal").ToString)
                    strCurrentInterest1 = Trim(m_recSelect.Rows(0).Item("CurrentInterest").ToString)
                    strCurrentRecoveryFees1 = Trim(m_recSelect.Rows(0).Item("CurrentRecoveryFees").ToString)
                    strCurrentOJCFees1 = Trim(m_recSelect.Rows(0).Item("CurrentOJCFees").ToString)
                    strCurrentCourtCosts1 = Trim(m_recSelect.Rows(0).Item("CurrentCourtCosts").ToString)
                    strCurrentBalance1 = Trim(m_recSelect.Rows(0).Item("CurrentBalance").ToString)
                    strPerDiem1 = Trim(m_recSelect.Rows(0).Item("PerDiem").ToString)
                    ' Empty fields become "0" because CDec("") throws. Any other text that is not
                    ' a number still throws, and the run then ends through the Finally block.
                    If strCurrentPrincipal1 = "" Then strCurrentPrincipal1 = "0"
                    If strCurrentInterest1 = "" Then strCurrentInterest1 = "0"
                    If strCurrentRecoveryFees1 = "" Then strCurrentRecoveryFees1 = "0"
                    If strCurrentOJCFees1 = "" Then strCurrentOJCFees1 = "0"
                    If strCurrentCourtCosts1 = "" Then strCurrentCourtCosts1 = "0"
                    If strCurrentBalance1 = "" Then strCurrentBalance1 = "0"
                    If strPerDiem1 = "" Then strPerDiem1 = "0"

                    strSQL = "INSERT INTO payment1 (AccountNumber, CurrentPrincipal,"
                    strSQL = strSQL & " CurrentInterest, CurrentRecoveryFees, CurrentOJCFees,"
                    strSQL = strSQL & " CurrentCourtCosts, CurrentBalance, PerDiem,"
                    strSQL = strSQL & " OnlineID"
                    strSQL = strSQL & ") VALUES ('" & strAccountNumber & "', '"
                    ' CDec converts each text value to Decimal, and the string concatenation turns
                    ' it back into text before it is quoted into the INSERT.
                    strSQL = strSQL & CDec(strCurrentPrincipal1) & "', '"
                    strSQL = strSQL & CDec(strCurrentInterest1) & "', '"
                    strSQL = strSQL & CDec(strCurrentRecoveryFees1) & "', '"
                    strSQL = strSQL & CDec(strCurrentOJCFees1) & "', '"
                    strSQL = strSQL & CDec(strCurrentCourtCosts1) & "', '"
                    strSQL = strSQL & CDec(strCurrentBalance1) & "', '"
                    strSQL = strSQL & CDec(strPerDiem1) & "', '"
                    strSQL = strSQL & p_strOnlineID(p_shoDataBase) & "');"

                    'execute the command and get the data into the table
                    'connect to the database
                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        Call GetConnectionW()
                    End If
                    'execute the command
                    m_commandW.CommandText = strSQL
                    m_commandW.ExecuteNonQuery()
                End If
                'done post payment activity........


                'starts the process to insert all the payments that did not get done 
                'inot the attorney
                strSQL = "SELECT PaymentDate, Payment, Rebate, AppInterest, Recovery_Fees,"
                strSQL = strSQL & " OJC_Fees, Court_Costs"
                strSQL = strSQL & " FROM Payment2 WHERE AccountNumber = '"
                strSQL = strSQL & strAccountNumber & "'"
                strSQL = strSQL & " AND (Payment2.MMInsert = '' OR Payment2.MMInsert IS NULL)"
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If

                'execute the command and get the data into the table
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            Call GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            Call GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            Call GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            Call GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            Call GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select

                'its either empty or has the data....
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
                If m_recSelect.Rows.Count > 0 Then
                    Dim strPaymentDate As String
                    Dim strPayment As String
                    Dim strRebate As String
                    Dim strAppInterest As String
                    Dim strRecovery_Fees As String
                    Dim strOJC_Fees As String
                    Dim strCourt_Costs As String
                    For iRow = 0 To m_recSelect.Rows.Count - 1
                        strPaymentDate = Trim(m_recSelect.Rows(iRow).Item("PaymentDate").ToString)
                        strPayment = Trim(m_recSelect.Rows(iRow).Item("Payment").ToString)
                        strRebate = Trim(m_recSelect.Rows(iRow).Item("Rebate").ToString)
                        strAppInterest = Trim(m_recSelect.Rows(iRow).Item("AppInterest").ToString)
                        strRecovery_Fees = Trim(m_recSelect.Rows(iRow).Item("Recovery_Fees").ToString)
                        strOJC_Fees = Trim(m_recSelect.Rows(iRow).Item("OJC_Fees").ToString)
                        strCourt_Costs = Trim(m_recSelect.Rows(iRow).Item("Court_Costs").ToString)

                        ' The amount fields fall back to "0" for CDec, but PaymentDate has no
                        ' fallback, so CDate needs text that parses as a date.
                        If strPayment = "" Then strPayment = "0"
                        If strRebate = "" Then strRebate = "0"
                        If strAppInterest = "" Then strAppInterest = "0"
                        If strRecovery_Fees = "" Then strRecovery_Fees = "0"
                        If strOJC_Fees = "" Then strOJC_Fees = "0"
                        If strCourt_Costs = "" Then strCourt_Costs = "0"

                        strSQL = "INSERT INTO payment2 (AccountNumber, PaymentDate,"
                        strSQL = strSQL & " Payment, Rebate, AppInterest,"
                        strSQL = strSQL & " Recovery_Fees, OJC_Fees, Court_Costs,"
                        strSQL = strSQL & " OnlineID"
                        strSQL = strSQL & ") VALUES ('" & strAccountNumber & "', '"
                        strSQL = strSQL & CDate(strPaymentDate) & "', '"
                        strSQL = strSQL & CDec(strPayment) & "', '"
                        strSQL = strSQL & CDec(strRebate) & "', '"
                        strSQL = strSQL & CDec(strAppInterest) & "', '"
                        strSQL = strSQL & CDec(strRecovery_Fees) & "', '"
                        strSQL = strSQL & CDec(strOJC_Fees) & "', '"
                        strSQL = strSQL & CDec(strCourt_Costs) & "', '"
                        strSQL = strSQL & p_strOnlineID(p_shoDataBase) & "');"

                        'execute the command and get the data into the table
                        'connect to the database
                        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                            Call GetConnectionW()
                        End If
                        'execute the command
                        m_commandW.CommandText = strSQL
                        ' Each source row becomes one working Payment2 row, and AppInterest is
                        ' copied here, unlike in the slot rows above.
                        m_commandW.ExecuteNonQuery()
                    Next
                End If
                'done inserting data.........


                'load the judgment data
                'start the loop to see if this account number matches 
                strSQL = "SELECT casenumber, JD_Agreement_Name, Amount, AwardDate,"
                ' This query has no open or closed filter, so row 0 may be any judgment for the
                ' account. Its values replace m_strCasenumber, m_strJD_Agreement_Name and strID.
                strSQL = strSQL & " InterestDate, APR, CourtCost, OJCFees, CreditorID,"
                strSQL = strSQL & " CreditorID2"
                strSQL = strSQL & " FROM Judgment WHERE AccountNumber = '"
                strSQL = strSQL & strAccountNumber & "'"
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If
                'execute the command and get the data into the table
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            Call GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            Call GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            Call GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            Call GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            Call GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select

                'its either empty or has the data....
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
                ' The judgment copy and both creditor lookups happen only when the account has at
                ' least one judgment row.
                If m_recSelect.Rows.Count > 0 Then
                    Dim strAmount As String
                    Dim strAwardDate As String
                    Dim strInterestDate As String
                    Dim strAPR As String
                    Dim strCourtCost As String
                    Dim strOJCFees As String
                    Dim strCreditorID As String
                    iRow = 0
                    m_strCasenumber = Trim(m_recSelect.Rows(iRow).Item("Casenumber").ToString)
                    m_strJD_Agreement_Name = Trim(m_recSelect.Rows(iRow).Item("JD_Agreement_Name").ToString)
                    strAmount = Trim(m_recSelect.Rows(iRow).Item("Amount").ToString)
                    strAwardDate = Trim(m_recSelect.Rows(iRow).Item("AwardDate").ToString)
                    strInterestDate = Trim(m_recSelect.Rows(iRow).Item("InterestDate").ToString)
                    strAPR = Trim(m_recSelect.Rows(iRow).Item("APR").ToString)
                    strCourtCost = Trim(m_recSelect.Rows(iRow).Item("CourtCost").ToString)
                    strOJCFees = Trim(m_recSelect.Rows(iRow).Item("OJCFees").ToString)
                    strCreditorID = Trim(m_recSelect.Rows(iRow).Item("CreditorID").ToString)
                    strID = Trim(m_recSelect.Rows(iRow).Item("CreditorID2").ToString)


                    ' CourtCost and OJCFees fall back to "0" for CDec. Amount, APR and the two
                    ' dates are copied as trimmed text with no conversion.
                    If strCourtCost = "" Then strCourtCost = "0"
                    If strOJCFees = "" Then strOJCFees = "0"
                    ' Apostrophes in the case number and the agreement name are doubled, the same
                    ' rule CheckAccount applies, so each value can sit inside a quoted literal:
                    ' "Dept's claim" becomes "Dept''s claim". The values were read fresh from the
                    ' row above, so they are doubled once. A later CheckAccount call on these same
                    ' fields would double them again.
                    strLinkFile = m_strCasenumber
                    'deal with the name of file name
                    If InStr(strLinkFile, "'") > 0 Then
                        strPath = ""
                        For iIndex = 1 To Len(strLinkFile)
                            strChar = Mid(strLinkFile, iIndex, 1)
                            If strChar = "'" Then strPath = strPath & "'"
                            strPath = strPath & strChar
                        Next
                        m_strCasenumber = strPath
                    End If
                    strLinkFile = m_strJD_Agreement_Name
                    If InStr(strLinkFile, "'") > 0 Then
                        strPath = ""
                        For iIndex = 1 To Len(strLinkFile)
                            strChar = Mid(strLinkFile, iIndex, 1)
                            If strChar = "'" Then strPath = strPath & "'"
                            strPath = strPath & strChar
                        Next
                        m_strJD_Agreement_Name = strPath
                    End If

                    ' The eleven values are quoted in the same order as the column list. The two
                    ' CDec fields are converted, and the rest go in as text.
                    strSQL = "INSERT INTO Judgment (AccountNumber, Casenumber,"
                    strSQL = strSQL & " JD_Agreement_Name, Amount, AwardDate,"
                    strSQL = strSQL & " InterestDate, APR, CourtCost,"
                    strSQL = strSQL & " OJCFees, CreditorID, CreditorID2,"
                    strSQL = strSQL & " OnlineID"
                    strSQL = strSQL & ") VALUES ('" & strAccountNumber & "', '"
                    strSQL = strSQL & m_strCasenumber & "', '"
                    strSQL = strSQL & m_strJD_Agreement_Name & "', '"
                    strSQL = strSQL & strAmount & "', '"
                    strSQL = strSQL & strAwardDate & "', '"
                    strSQL = strSQL & strInterestDate & "', '"
                    strSQL = strSQL & strAPR & "', '"
                    strSQL = strSQL & CDec(strCourtCost) & "', '"
                    strSQL = strSQL & CDec(strOJCFees) & "', '"
                    strSQL = strSQL & strCreditorID & "', '"
                    strSQL = strSQL & strID & "', '"
                    strSQL = strSQL & p_strOnlineID(p_shoDataBase) & "');"

                    'execute the command and get the data into the table
                    'connect to the database
                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        Call GetConnectionW()
                    End If
                    'execute the command
                    m_commandW.CommandText = strSQL
                    ' The staged Judgment row carries both creditor IDs. The two blocks below turn
                    ' each non-empty ID into a row in the working Creditors table.
                    m_commandW.ExecuteNonQuery()

                    'this is a check to see if the creditor exists already on the net connection
                    'if it does, it will access the record and load it here
                    If strCreditorID > "" Then
                        'load the creditor data
                        strSQL = "SELECT C_CreditorsIDName, C_PrimaryMailname,"
                        strSQL = strSQL & " C_PrimaryMailname2, C_PrimaryAddress1,"
                        strSQL = strSQL & " C_PrimaryAddress2, C_PrimaryCity,"
                        strSQL = strSQL & " C_PrimaryState, C_PrimaryZip"
                        strSQL = strSQL & " FROM Creditors WHERE"
                        strSQL = strSQL & " IDNUMBER = '" & strCreditorID & "'"
                        If p_shoDataBase > 1 Then
                            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                        End If
                        'execute the command and get the data into the table
                        Select Case p_shoDataBase
                            Case 1
                                strSQL = strSQL & ";"
                                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                    Call GetConnection()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                            Case 2
                                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                    Call GetConnectionDB2()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                            Case 3
                                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                    Call GetConnectionDB3()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                            Case 4
                                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                    Call GetConnectionDB4()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                            Case 5
                                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                    Call GetConnectionDB5()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                        End Select

                        'its either empty or has the data....
                        m_recSelect.Clear()
                        m_daDataAdapter.Fill(m_recSelect)
                        ' An ID with no match in the source leaves the working Creditors table
                        ' without that creditor, and nothing is reported.
                        If m_recSelect.Rows.Count > 0 Then
                            m_strC_CreditorsIDName = Trim(m_recSelect.Rows(0).Item("C_CreditorsIDName").ToString)
                            m_strC_PrimaryMailname = Trim(m_recSelect.Rows(0).Item("C_PrimaryMailname").ToString)
                            m_strC_PrimaryMailname2 = Trim(m_recSelect.Rows(0).Item("C_PrimaryMailname2").ToString)
                            m_strC_PrimaryAddress1 = Trim(m_recSelect.Rows(0).Item("C_PrimaryAddress1").ToString)
                            m_strC_PrimaryAddress2 = Trim(m_recSelect.Rows(0).Item("C_PrimaryAddress2").ToString)
                            m_strC_PrimaryCity = Trim(m_recSelect.Rows(0).Item("C_PrimaryCity").ToString)
                            m_strC_PrimaryState = Trim(m_recSelect.Rows(0).Item("C_PrimaryState").ToString)
                            m_strC_PrimaryZip = Trim(m_recSelect.Rows(0).Item("C_PrimaryZip").ToString)
                            'make sure no extra characters are on the variable
                            'that could affect the statement
                            CheckCreditor()
                            'insert the data
                            strSQL = "INSERT INTO Creditors (IDNUMBER, C_CreditorsIDName,"
                            strSQL = strSQL & " C_PrimaryMailname, C_PrimaryMailname2,"
                            strSQL = strSQL & " C_PrimaryAddress1, C_PrimaryAddress2,"
                            strSQL = strSQL & " C_PrimaryCity, C_PrimaryState,"
                            strSQL = strSQL & " C_PrimaryZip, OnlineID"
                            strSQL = strSQL & ") VALUES ('" & strCreditorID & "', '"
                            strSQL = strSQL & m_strC_CreditorsIDName & "', '"
                            strSQL = strSQL & m_strC_PrimaryMailname & "', '"
                            strSQL = strSQL & m_strC_PrimaryMailname2 & "', '"
                            strSQL = strSQL & m_strC_PrimaryAddress1 & "', '"
                            strSQL = strSQL & m_strC_PrimaryAddress2 & "', '"
                            strSQL = strSQL & m_strC_PrimaryCity & "', '"
                            strSQL = strSQL & m_strC_PrimaryState & "', '"
                            strSQL = strSQL & m_strC_PrimaryZip & "', '"
                            strSQL = strSQL & p_strOnlineID(p_shoDataBase) & "');"

                            'execute the command and get the data into the table
                            'connect to the database
                            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                                Call GetConnectionW()
                            End If
                            'execute the command
                            m_commandW.CommandText = strSQL
                            m_commandW.ExecuteNonQuery()
                        End If
                    End If


                    'this is a second attorney...
                    'this is a check to see if the attorney exists already on the net connection
                    'if it does, it will access the record and load it here
                    If strID > "" Then
                        'load the attorney data
                        strSQL = "SELECT C_CreditorsIDName, C_PrimaryMailname,"
                        ' This is the same lookup and copy as for CreditorID, keyed on
                        ' CreditorID2. It reuses the m_strC_* fields, whose first-creditor values
                        ' have already been written and are replaced here.
                        strSQL = strSQL & " C_PrimaryMailname2, C_PrimaryAddress1,"
                        strSQL = strSQL & " C_PrimaryAddress2, C_PrimaryCity,"
                        strSQL = strSQL & " C_PrimaryState, C_PrimaryZip"
                        strSQL = strSQL & " FROM Creditors WHERE"
                        strSQL = strSQL & " IDNUMBER = '" & strID & "'"
                        If p_shoDataBase > 1 Then
                            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                        End If
                        'execute the command and get the data into the table
                        Select Case p_shoDataBase
                            Case 1
                                strSQL = strSQL & ";"
                                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                    Call GetConnection()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                            Case 2
                                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                    Call GetConnectionDB2()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                            Case 3
                                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                    Call GetConnectionDB3()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                            Case 4
                                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                    Call GetConnectionDB4()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                            Case 5
                                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                    Call GetConnectionDB5()
                                End If
                                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                        End Select

                        'its either empty or has the data....
                        m_recSelect.Clear()
                        m_daDataAdapter.Fill(m_recSelect)
                        If m_recSelect.Rows.Count > 0 Then
                            m_strC_CreditorsIDName = Trim(m_recSelect.Rows(0).Item("C_CreditorsIDName").ToString)
                            m_strC_PrimaryMailname = Trim(m_recSelect.Rows(0).Item("C_PrimaryMailname").ToString)
                            m_strC_PrimaryMailname2 = Trim(m_recSelect.Rows(0).Item("C_PrimaryMailname2").ToString)
                            m_strC_PrimaryAddress1 = Trim(m_recSelect.Rows(0).Item("C_PrimaryAddress1").ToString)
                            m_strC_PrimaryAddress2 = Trim(m_recSelect.Rows(0).Item("C_PrimaryAddress2").ToString)
                            m_strC_PrimaryCity = Trim(m_recSelect.Rows(0).Item("C_PrimaryCity").ToString)
                            m_strC_PrimaryState = Trim(m_recSelect.Rows(0).Item("C_PrimaryState").ToString)
                            m_strC_PrimaryZip = Trim(m_recSelect.Rows(0).Item("C_PrimaryZip").ToString)
                            'make sure no extra characters are on the variable
                            'that could affect the statement
                            CheckCreditor()
                            'insert the data
                            strSQL = "INSERT INTO Creditors (IDNUMBER, C_CreditorsIDName,"
                            strSQL = strSQL & " C_PrimaryMailname, C_PrimaryMailname2,"
                            strSQL = strSQL & " C_PrimaryAddress1, C_PrimaryAddress2,"
                            strSQL = strSQL & " C_PrimaryCity, C_PrimaryState,"
                            strSQL = strSQL & " C_PrimaryZip, OnlineID"
                            strSQL = strSQL & ") VALUES ('" & strID & "', '"
                            strSQL = strSQL & m_strC_CreditorsIDName & "', '"
                            strSQL = strSQL & m_strC_PrimaryMailname & "', '"
                            strSQL = strSQL & m_strC_PrimaryMailname2 & "', '"
                            strSQL = strSQL & m_strC_PrimaryAddress1 & "', '"
                            strSQL = strSQL & m_strC_PrimaryAddress2 & "', '"
                            strSQL = strSQL & m_strC_PrimaryCity & "', '"
                            strSQL = strSQL & m_strC_PrimaryState & "', '"
                            strSQL = strSQL & m_strC_PrimaryZip & "', '"
                            strSQL = strSQL & p_strOnlineID(p_shoDataBase) & "');"

                            'execute the command and get the data into the table
                            'connect to the database
                            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                                Call GetConnectionW()
                            End If
                            'execute the command
                            m_commandW.CommandText = strSQL
                            m_commandW.ExecuteNonQuery()
                        End If
                    End If
                End If


                'make sure all the data files are updated
                strSQL = "UPDATE MonthlyDetailTable SET AccountNumber = '"
                strSQL = strSQL & strAccountNumber & "', "
                strSQL = strSQL & "OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                'connect to the database
                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    Call GetConnectionW()
                End If
                'execute the command
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()

                'start the loop to see if this account number matches 
                iCount = 0
                ' The stop rule is the same as in the first-pass loop. Exactly one affected row
                ' ends it early; otherwise it runs 51 passes.
                Do
                    iCount = iCount + 1
                    strSQL = "UPDATE MonthlyDetailTable"
                    strSQL = strSQL & " SET AccountNumber = '" & strAccountNumber & "'"
                    strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    'connect to the database
                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        Call GetConnectionW()
                    End If
                    'execute the command
                    m_commandW.CommandText = strSQL
                    iCount1 = m_commandW.ExecuteNonQuery()

                Loop Until iCount > 50 Or iCount1 = 1
                'end the loop......


                'activate the statment of account
                strLetter = m_strJCStatementOfAccount
                ' The statement-of-account variant uses the same five-character cut, so a template
                ' ending in "1.rpt" becomes the same path ending in "2.rpt".
                If strLetter <> "" Then
                    strLetter = Strings.Left(strLetter, Len(strLetter) - 5)
                    strLetter = strLetter & "2.rpt"
                End If

                'print the statement - this is the fee sheet
                If m_strJCStatementOfAccount <> "" Then
                    'print to printer
                    Me.reportDocument1.FileName = m_strJCStatementOfAccount
                    ' The base statement of account prints for every open account whenever a
                    ' template is set. It skips the check-digit and m_shoHasAcc tests used in the
                    ' first pass.
                    Me.reportDocument1.PrintToPrinter(1, True, 0, 0)
                End If

                If m_strJCStatementOfAccount = "" And iAccountMsg1 = 0 Then
                    Timer4.Enabled = False
                    MsgBox("You do not have a statement letter set up for " &
                           "the Statement of Account - Go to Preferences")
                    iAccountMsg1 = 1
                    Timer4.Enabled = True
                End If

                ' The variant statement of account prints only when the account has a non-empty
                ' CreditorID2, which is when the second creditor lookup above ran. Its own flag
                ' limits its warning to one per run.
                If strID > "" Then
                    'print the statement - this is the fee sheet
                    If strLetter <> "" Then
                        'print to printer
                        reportDocument1.FileName = strLetter
                        reportDocument1.PrintToPrinter(1, True, 0, 0)
                    End If

                    If strLetter = "" And iAccountMsg2 = 0 Then
                        Timer4.Enabled = False
                        MsgBox("You do not have a statement letter set up " &
                               "for the Statement of Account - Go to Preferences")
                        iAccountMsg2 = 1
                        Timer4.Enabled = True
                    End If
                End If

                'get the payment data for the month
                strSQL = "SELECT Payment1.*"
                ' Every column named in the reads below must exist in the source Payment1, because
                ' Item with an unknown column name throws.
                strSQL = strSQL & " FROM Payment1 WHERE AccountNumber = '"
                strSQL = strSQL & strAccountNumber & "'"
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If

                'execute the command and get the data into the table
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            Call GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            Call GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            Call GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            Call GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            Call GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select

                'its either empty or has the data....
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
                ' The monthly slots and the payments sheet both depend on this Payment1 row.
                ' Without it no CreditorPayments rows are written, no payments sheet prints, and
                ' the CreditorPayments delete for the account is skipped too.
                If m_recSelect.Rows.Count > 0 Then
                    ' Slot 1 takes its date from InterestDate and a fixed memo text. Slots 2 to 12
                    ' come from CreditorDate2..12 and AppMemo2..12, and the amounts for all twelve
                    ' slots come from the App*1..12 columns.
                    dtePayments(1) = Trim(m_recSelect.Rows(0).Item("InterestDate").ToString)
                    dtePayments(2) = Trim(m_recSelect.Rows(0).Item("CreditorDate2").ToString)
                    dtePayments(3) = Trim(m_recSelect.Rows(0).Item("CreditorDate3").ToString)
                    dtePayments(4) = Trim(m_recSelect.Rows(0).Item("CreditorDate4").ToString)
                    dtePayments(5) = Trim(m_recSelect.Rows(0).Item("CreditorDate5").ToString)
                    dtePayments(6) = Trim(m_recSelect.Rows(0).Item("CreditorDate6").ToString)
                    dtePayments(7) = Trim(m_recSelect.Rows(0).Item("CreditorDate7").ToString)
                    dtePayments(8) = Trim(m_recSelect.Rows(0).Item("CreditorDate8").ToString)
                    dtePayments(9) = Trim(m_recSelect.Rows(0).Item("CreditorDate9").ToString)
                    dtePayments(10) = Trim(m_recSelect.Rows(0).Item("CreditorDate10").ToString)
                    dtePayments(11) = Trim(m_recSelect.Rows(0).Item("CreditorDate11").ToString)
                    dtePayments(12) = Trim(m_recSelect.Rows(0).Item("CreditorDate12").ToString)
                    curAppPrincipal(1) = Trim(m_recSelect.Rows(0).Item("AppPrincipal1").ToString)
                    curAppPrincipal(2) = Trim(m_recSelect.Rows(0).Item("AppPrincipal2").ToString)
                    curAppPrincipal(3) = Trim(m_recSelect.Rows(0).Item("AppPrincipal3").ToString)
                    curAppPrincipal(4) = Trim(m_recSelect.Rows(0).Item("AppPrincipal4").ToString)
                    curAppPrincipal(5) = Trim(m_recSelect.Rows(0).Item("AppPrincipal5").ToString)
                    curAppPrincipal(6) = Trim(m_recSelect.Rows(0).Item("AppPrincipal6").ToString)
                    curAppPrincipal(7) = Trim(m_recSelect.Rows(0).Item("AppPrincipal7").ToString)
                    curAppPrincipal(8) = Trim(m_recSelect.Rows(0).Item("AppPrincipal8").ToString)
                    curAppPrincipal(9) = Trim(m_recSelect.Rows(0).Item("AppPrincipal9").ToString)
                    curAppPrincipal(10) = Trim(m_recSelect.Rows(0).Item("AppPrincipal10").ToString)
                    curAppPrincipal(11) = Trim(m_recSelect.Rows(0).Item("AppPrincipal11").ToString)
                    curAppPrincipal(12) = Trim(m_recSelect.Rows(0).Item("AppPrincipal12").ToString)
                    curAppCreditorFees(1) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees1").ToString)
                    curAppCreditorFees(2) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees2").ToString)
                    curAppCreditorFees(3) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees3").ToString)
                    curAppCreditorFees(4) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees4").ToString)
                    curAppCreditorFees(5) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees5").ToString)
                    curAppCreditorFees(6) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees6").ToString)
                    curAppCreditorFees(7) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees7").ToString)
                    curAppCreditorFees(8) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees8").ToString)
                    curAppCreditorFees(9) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees9").ToString)
                    curAppCreditorFees(10) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees10").ToString)
                    curAppCreditorFees(11) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees11").ToString)
                    curAppCreditorFees(12) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees12").ToString)
                    curAppCourtCosts(1) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts1").ToString)
                    curAppCourtCosts(2) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts2").ToString)
                    curAppCourtCosts(3) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts3").ToString)
                    curAppCourtCosts(4) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts4").ToString)
                    curAppCourtCosts(5) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts5").ToString)
                    curAppCourtCosts(6) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts6").ToString)
                    curAppCourtCosts(7) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts7").ToString)
                    curAppCourtCosts(8) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts8").ToString)
                    curAppCourtCosts(9) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts9").ToString)
                    curAppCourtCosts(10) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts10").ToString)
                    curAppCourtCosts(11) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts11").ToString)
                    curAppCourtCosts(12) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts12").ToString)
                    strCreditorMemo(1) = "Payments Prior to Assignment"
                    strCreditorMemo(2) = Trim(m_recSelect.Rows(0).Item("AppMemo2").ToString)
                    strCreditorMemo(3) = Trim(m_recSelect.Rows(0).Item("AppMemo3").ToString)
                    strCreditorMemo(4) = Trim(m_recSelect.Rows(0).Item("AppMemo4").ToString)
                    strCreditorMemo(5) = Trim(m_recSelect.Rows(0).Item("AppMemo5").ToString)
                    strCreditorMemo(6) = Trim(m_recSelect.Rows(0).Item("AppMemo6").ToString)
                    strCreditorMemo(7) = Trim(m_recSelect.Rows(0).Item("AppMemo7").ToString)
                    strCreditorMemo(8) = Trim(m_recSelect.Rows(0).Item("AppMemo8").ToString)
                    strCreditorMemo(9) = Trim(m_recSelect.Rows(0).Item("AppMemo9").ToString)
                    strCreditorMemo(10) = Trim(m_recSelect.Rows(0).Item("AppMemo10").ToString)
                    strCreditorMemo(11) = Trim(m_recSelect.Rows(0).Item("AppMemo11").ToString)
                    strCreditorMemo(12) = Trim(m_recSelect.Rows(0).Item("AppMemo12").ToString)

                    ' now insert the data for the month into the attorney page

                    iCreditorPaymentCount = 0

                    ' One INSERT is built per slot. The CreditorDate column and its value are
                    ' added together, and only when the slot has a date, so the column and value
                    ' lists stay aligned. For slot 4 with no date and principal "25", the
                    ' statement reads (AccountNumber, AppPrincipal, AppCreditorFees,
                    ' AppCourtCosts, OnlineID, AppMemo) VALUES ('A100', '25', ...).
                    For iIndex = 1 To 12

                        strSQL = "INSERT INTO CreditorPayments (AccountNumber,"
                        If dtePayments(iIndex) > "" Then
                            strSQL = strSQL & " CreditorDate, "
                        End If
                        strSQL = strSQL & " AppPrincipal, "
                        strSQL = strSQL & " AppCreditorFees, AppCourtCosts, OnlineID, AppMemo)"
                        strSQL = strSQL & " VALUES ('"
                        strSQL = strSQL & strAccountNumber & "', '"
                        If dtePayments(iIndex) > "" Then
                            ' CDate requires the text to parse as a date, and the concatenation
                            ' then writes it back as text.
                            strSQL = strSQL & CDate(dtePayments(iIndex)) & "', '"
                        End If
                        strSQL = strSQL & curAppPrincipal(iIndex) & "', '"
                        strSQL = strSQL & curAppCreditorFees(iIndex) & "', '"
                        strSQL = strSQL & curAppCourtCosts(iIndex) & "', '"
                        strSQL = strSQL & p_strOnlineID(p_shoDataBase) & "', '"
                        strSQL = strSQL & strCreditorMemo(iIndex) & "');"
                        'execute the sql only if the proper account is there

                        iCounter = 0
                        ' A slot is written when it has a date or any non-zero amount, but slot
                        ' 1's date, which comes from InterestDate, does not count. Slot 1 with an
                        ' InterestDate and all amounts zero is skipped. Slot 3 with a date and
                        ' zero amounts is written. Slot 7 with no date but AppCourtCosts "15" is
                        ' written.
                        If dtePayments(iIndex) > "" And iIndex <> 1 Then
                            iCounter = 1
                        End If
                        If Val(curAppPrincipal(iIndex)) <> 0 Or Val(curAppCreditorFees(iIndex)) <> 0 _
                            Or Val(curAppCourtCosts(iIndex)) <> 0 Then
                            iCounter = 1
                        End If

                        If iCounter = 1 Then
                            ' iCreditorPaymentCount records that at least one row was inserted.
                            ' The payments sheet prints only then, so an account with no
                            ' qualifying slots gets no payments sheet.
                            iCreditorPaymentCount = 1
                            'connect to the database
                            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                                Call GetConnectionW()
                            End If
                            'execute the command
                            m_commandW.CommandText = strSQL
                            m_commandW.ExecuteNonQuery()
                        End If
                    Next

                    'print the statement
                    'Insert the Address Code
                    strLetter = m_strJCPayments
                    ' The JC Payments variant path is derived by the same five-character cut as
                    ' the other templates.
                    If strLetter <> "" Then
                        strLetter = Strings.Left(strLetter, Len(strLetter) - 5)
                        strLetter = strLetter & "2.rpt"
                    End If

                    'this is the print
                    If iCreditorPaymentCount = 1 Then

                        'only print if account is given
                        If strCheck = "1" Then

                            If m_strJCPayments <> "" Then
                                ' The pause is half of p_shoTimer in milliseconds. p_shoTimer / 2
                                ' is floating division and CInt rounds halves to even, so 1001
                                ' gives 500 and 1003 gives 502.
                                System.Threading.Thread.Sleep(CInt(p_shoTimer / 2))

                                ' print to printer
                                Me.reportDocument1.FileName = m_strJCPayments
                                ' The payments sheet prints after the CreditorPayments rows for
                                ' this account have been inserted and before they are deleted
                                ' below.
                                Me.reportDocument1.PrintToPrinter(1, True, 0, 0)
                            End If

                            'this is for the statement letter checks
                            If m_strJCPayments = "" And iPaymentsMsg1 = 0 Then
                                ' The payments templates have their own pair of flags, one for
                                ' digit "1" and one for digit "2", so each missing template warns
                                ' once per run.
                                Timer4.Enabled = False
                                MsgBox("You do not have a statement letter set up for the JC Payments - Go to Preferences")
                                iPaymentsMsg1 = 1
                                Timer4.Enabled = True
                            End If
                        End If

                        'only print if account is given
                        If strCheck = "2" Then

                            If strLetter <> "" Then
                                System.Threading.Thread.Sleep(CInt(p_shoTimer / 2))
                                ' print to printer
                                Me.reportDocument1.FileName = strLetter
                                Me.reportDocument1.PrintToPrinter(1, True, 0, 0)

                            End If

                            'this checks to see if there is a fee sheet available.. has the record so either populate or switch off..
                            If strLetter = "" And iPaymentsMsg2 = 0 Then
                                Timer4.Enabled = False
                                MsgBox("You do not have a statement letter set up for the JC Payments - Go to Preferences")
                                iPaymentsMsg2 = 1
                                Timer4.Enabled = True
                            End If

                        End If

                    End If
                    'done first tab....


                    'delete everything just to make sure its all gone - Always start fresh...
                    strSQL = "DELETE FROM CreditorPayments WHERE AccountNumber > '';"
                    'connect to the database
                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        Call GetConnectionW()
                    End If
                    'execute the command
                    m_commandW.CommandText = strSQL
                    ' This removes the account's CreditorPayments rows before the next account.
                    ' The condition matches only rows with a non-empty, non-NULL AccountNumber.
                    m_commandW.ExecuteNonQuery()

                End If

            End If

        Next

        'make sure all the data files are clear before running this again...
        strSQL = "UPDATE MonthlyDetailTable SET AccountNumber = '', OnlineID = '';"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        ' After all accounts, both stamped fields of MonthlyDetailTable are blanked.
        ' MonthlyStatementsTable was last blanked at the start of the final account, and its
        ' OnlineID was left as stamped.
        m_commandW.ExecuteNonQuery()

        'clear and close all records
        'now we can close everything - start with judgment files then attorney

        'first we delete all attorney payments previously set 
        'with the list and process running 
        strSQL = "DELETE Payment2.* FROM Payment2;"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        ' These four deletes are the final clearing of the staging tables, so a run that finishes
        ' normally leaves no account data on the working connection. An exception skips them, and
        ' the next run clears the same tables at its start.
        m_commandW.ExecuteNonQuery()

        'second clear out the list of attorneys in the array
        strSQL = "DELETE Creditors.* FROM Creditors;"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        'now clear the judgment info out
        strSQL = "DELETE Judgment.* FROM Judgment;"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        'finally lets clear out the Account Data
        strSQL = "DELETE Payment1.* FROM Payment1;"
        'connect to the database
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            Call GetConnectionW()
        End If
        'execute the command
        m_commandW.CommandText = strSQL
        ' Payment1 is the last staging table cleared. After this the Finally block runs.
        m_commandW.ExecuteNonQuery()

        Finally
        ' This runs after a normal finish or after an exception inside the Try. It hides the
        ' panel, stops Timer4, re-enables the same controls as the cancel path and then sets the
        ' default printer from m_strOldPrinter.
        Panel2.Visible = False
        Timer4.Enabled = False
        cmdExit.Enabled = True
        cmdStatement.Enabled = True
        cmdSummary.Enabled = True
        cmdDebtorStatements.Enabled = True
        cmdGarnisheeStatements.Enabled = True
        txtStatementStart.Enabled = True
        txtStatementEnd.Enabled = True
        ' The same three mail settings decide the e-mail summary button as on the cancel path.
        If m_strOutEmail > "" And m_strReplyTo > "" And m_strOutMail > "" Then
            cmdSummaryEmail.Enabled = True
        End If
        lstCreditorList.Enabled = True

        ' chkNotice is left checked and hidden, matching the exit taken when the list is empty.
        chkNotice.Checked = True
        chkNotice.Visible = False

        ' sets default printer back
        WinXP.SetDefaultPrinter(m_strOldPrinter)
        ' The wait cursor set at the start is returned to the default as the last step of the
        ' Finally block, after the printer reset.
        Cursor.Current = Cursors.Default
        End Try


    End Sub

End Class
