' Prints the statement-of-account letters and the creditor payment statements for the account
' shown on the form, using scratch tables on the working connection m_ConnectionW as the Crystal
' report source. The click handler saves the record, has the user pick a printer and makes it the
' Windows default, then runs one or two letter passes. Each pass empties Payment2, Creditors,
' Judgment and Payment1, refills Payment2 from the payment boxes, stamps MonthlyDetailTable and
' prints. It then reads the account's Payment1 row from the selected database, writes distribution
' rows into CreditorPayments and prints a payments report per creditor. Scratch tables are emptied
' again and the previous default printer is restored; AddTextParameters binds positional text
' parameters for the queries.
Imports System.IO
Imports System.Management
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles both statement buttons. Every exit after DisableButtons calls EnableButtons: on
    ''' Cancel at the prompt, on a dismissed print dialog, when an online database has no internet,
    ''' and at the normal end. The empty-path check comes before DisableButtons, so nothing needs
    ''' undoing there.
    ''' </summary>
    Private Sub cmdPrintDetail_Click(sender As Object, e As EventArgs) Handles cmdStatementOfAccount.Click, cmdStatementOfAccount1.Click
        Dim shoCtr1 As Int16
        Dim shoCtr2 As Int16
        Dim shoCtr3 As Int16
        Dim shoCtr4 As Int16
        Dim shoFoundTransaction As Int16
        Dim shoHoldCreditor As Int16
        Dim shoNote As Int16
        Dim shoNoteRecords As Int16
        Dim shoRows As Int16
        Dim strAccountNumber As String
        Dim strSQL As String
        Dim strReportName As String
        Dim strText As String
        Dim strHoldText As String
        Dim strMessage As String
        Dim strTitle As String
        Dim strCreditorDate As String
        ' These arrays are declared with bounds 0 to 5, but only slots 2 to 5 are filled, matching
        ' the text boxes numbered 2 to 5; slots 0 and 1 stay Nothing and are never read.
        Dim strPaymentDate(5) As String
        Dim strPaymentTotal(5) As String
        Dim strRebate(5) As String
        Dim strRecoveryFees(5) As String
        Dim strCreditorCost(5) As String
        Dim strCourtCosts(5) As String
        ' Slots 1 to 12 line up with the numbered columns of the Payment1 row (CreditorDate2..12,
        ' AppPrincipal1..12 and so on); slot 0 is unused.
        Dim strStatement(12) As String
        Dim strPrincipalDistA(12) As String
        Dim strCreditorCostDistA(12) As String
        Dim strCourtCostsDistA(12) As String
        Dim strMemo(12) As String
        Dim objResponse As MsgBoxResult
        Dim MsgBoxStyle As MsgBoxStyle
        ' Late-bound COM object, so SetDefaultPrinter is resolved only at run time and a missing
        ' or failing scripting host shows up as a run-time error.
        Dim objWshNetwork As Object

        strAccountNumber = lblAccountNumber.Text
        ' Never changed in this method, so the creditor-report test further down depends only on
        ' m_strJCPaymentsPath.
        shoHoldCreditor = 1

        ' Checked before the cursor or buttons change, so this early exit leaves the form
        ' untouched.
        If m_strStatementOfAccountPath = "" Then 'This is a required parameters that is to be setup in the preferences screen - it is required to print the letter and was added in paralegal file purge
            strMessage = "You have an invalid path for the Statement Of Account letter - Go to Preferences."
            MsgBox(strMessage, MsgBoxStyle.Critical)
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        DisableButtons()
        'Make sure to turn on your printer and insert the proper paper based on the document that you are going to print.
        strMessage = "Make sure to turn on your printer and insert the proper paper based on the document that you are going to print.     " & _
            "THIS RECORD WILL BE SAVED PRIOR TO PRINT!"
        MsgBoxStyle = MsgBoxStyle.OkCancel
        strTitle = "Ready to Save and Print?"
        objResponse = MsgBox(strMessage, MsgBoxStyle, strTitle)

        If objResponse = MsgBoxResult.Cancel Then
            EnableButtons()
            Exit Sub
        End If

        ' Shows the progress panel and restarts its counter; Timer4 runs for the whole job and is
        ' disabled on every exit path.
        Panel2.Visible = True
        ProgressBar1.Maximum = 100
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        m_shoStatusBar = 0
        Timer4.Enabled = True
        ' Runs before the printer dialog, so the record is saved even if the user then cancels
        ' printing. The later Payment1 read therefore sees the current screen values.
        SaveAll() 'This is a program to save the screen before you print - this way dates and other information is updated

        objWshNetwork = CreateObject("WScript.Network")

        ' The default printer has not been changed yet, so this exit has nothing to restore.
        If PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Panel2.Visible = False
            Timer4.Enabled = False
            EnableButtons()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' reportDocument1 is given no printer name in this method. The default set here is put
        ' back from m_strOldPrinter at the normal end and on the no-internet exit.
        objWshNetwork.SetDefaultPrinter((PrintDialog1.PrinterSettings.PrinterName))

        'Delete all records from the creditor payment table
        strSQL = "DELETE CreditorPayments.* FROM CreditorPayments;"

        ' Each statement repeats this pattern: reopen m_ConnectionW through GetConnectionW if it
        ' is Closed or Broken, then reuse the shared m_commandW. Its CommandText is overwritten
        ' every time.
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        ' At most two passes run. Pass 1 ends the loop when creditor 2's ID is blank, and pass 2
        ' always ends it, so values 3 to 5 are never reached. Example: creditor 2 ID of "  " trims
        ' to "", shoCtr3 is forced to 2 after the first print, and only the base report file is
        ' printed.
        For shoCtr3 = 1 To 5 'This loop is used to print the Statement of activity letter for account and both creditors

            'Delete all the tables that are used to build this report
            strSQL = "DELETE Payment2.* FROM Payment2;"

            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_commandW.CommandText = strSQL
            m_commandW.ExecuteNonQuery()

            strSQL = "DELETE Creditors.* FROM Creditors;"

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

            strSQL = "DELETE Payment1.* FROM Payment1;"

            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_commandW.CommandText = strSQL
            m_commandW.ExecuteNonQuery()

            ' Re-read on every pass; both passes insert the same payment rows and differ only in
            ' creditor ID and report file.
            strPaymentDate(2) = txtDate2.Text
            strPaymentDate(3) = txtDate3.Text
            strPaymentDate(4) = txtDate4.Text
            strPaymentDate(5) = txtDate5.Text

            strPaymentTotal(2) = txtPayment2.Text
            strPaymentTotal(3) = txtPayment3.Text
            strPaymentTotal(4) = txtPayment4.Text
            strPaymentTotal(5) = txtPayment5.Text

            strRebate(2) = txtRebate2.Text
            strRebate(3) = txtRebate3.Text
            strRebate(4) = txtRebate4.Text
            strRebate(5) = txtRebate5.Text

            strRecoveryFees(2) = txtRecoveryFees2.Text
            strRecoveryFees(3) = txtRecoveryFees3.Text
            strRecoveryFees(4) = txtRecoveryFees4.Text
            strRecoveryFees(5) = txtRecoveryFees5.Text

            strCreditorCost(2) = txtCreditorFees2.Text
            strCreditorCost(3) = txtCreditorFees3.Text
            strCreditorCost(4) = txtCreditorFees4.Text
            strCreditorCost(5) = txtCreditorFees5.Text

            strCourtCosts(2) = txtCourtCosts2.Text
            strCourtCosts(3) = txtCourtCosts3.Text
            strCourtCosts(4) = txtCourtCosts4.Text
            strCourtCosts(5) = txtCourtCosts5.Text

            'This is used to get the Date, PaymentTotal, Rebate, Recovery_Fees, and then the Court Costs
            For shoCtr1 = 2 To 5
                ' Only the exact text "$0.00" is skipped. An empty box or any other spelling of
                ' zero is still inserted as a payment row.
                If strPaymentTotal(shoCtr1) <> "$0.00" Then
                    strSQL = "INSERT INTO payment2 (AccountNumber, PaymentDate,"
                    strSQL = strSQL & " Payment, Rebate, Recovery_Fees, OJC_Fees,"
                    strSQL = strSQL & " Court_Costs, AppInterest, Tagged, OnlineID)"
                    ' Nine placeholders, with Tagged fixed to '1', taking in order: account, date,
                    ' payment, rebate, recovery fees, creditor cost (into OJC_Fees), court costs,
                    ' AppInterest and online ID. OleDb binds by position, so the argument order
                    ' below must match.
                    strSQL = strSQL & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, '1', ?);"

                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    m_commandW.CommandText = strSQL
                    AddTextParameters(m_commandW, strAccountNumber, strPaymentDate(shoCtr1), strPaymentTotal(shoCtr1), strRebate(shoCtr1), strRecoveryFees(shoCtr1), strCreditorCost(shoCtr1), strCourtCosts(shoCtr1), CStr(m_decAppInterest(shoCtr1)), p_strOnlineID(p_shoDataBase))
                    m_commandW.ExecuteNonQuery()
                    ' Clearing after execution keeps these nine values from riding along with the
                    ' next statement on the shared command.
                    m_commandW.Parameters.Clear()
                End If

            Next

            'This next several lines are used to calculate the totals in the letter.
            strSQL = "UPDATE MonthlyDetailTable SET IDNumber = ''"
            strSQL = strSQL & ", AccountNumber = '', OnlineID = '';"

            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_commandW.CommandText = strSQL
            m_commandW.ExecuteNonQuery()

            ' Both form fields are set here, ahead of the parameterless Populate4Query4 call that
            ' follows.
            m_strAccountNumber = strAccountNumber

            If shoCtr3 = 1 Then m_strCreditorID = txtJudgmentCreditor1ID.Text
            If shoCtr3 = 2 Then m_strCreditorID = txtJudgmentCreditor2ID.Text

            ' Checks whether the loop above inserted any Payment2 row for this account and online
            ' ID. If all four payment boxes read "$0.00", none exists, and a single placeholder
            ' row is added.
            strSQL = "SELECT AccountNumber FROM Payment2"
            strSQL = strSQL & " WHERE AccountNumber = ?"
            strSQL = strSQL & " AND OnlineID = ?;"

            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionW)
            AddTextParameters(m_daDataAdapter.SelectCommand, m_strAccountNumber, p_strOnlineID(p_shoDataBase))
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            If m_recSelect.Rows.Count = 0 Then
                ' Placeholder row: today's date in the current culture's short format as a
                ' literal, NULL amounts, Tagged '1'. Only the account number and online ID are
                ' bound.
                strSQL = "INSERT INTO payment2 (AccountNumber, PaymentDate,"
                strSQL = strSQL & " Payment, Rebate, Recovery_Fees, OJC_Fees,"
                strSQL = strSQL & " Court_Costs, AppInterest, Tagged, OnlineID)"
                strSQL = strSQL & " VALUES (?"
                strSQL = strSQL & ", '" & CStr(Today) & "'"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL"
                strSQL = strSQL & ", NULL, '1', ?);"

                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                AddTextParameters(m_commandW, m_strAccountNumber, p_strOnlineID(p_shoDataBase))
                m_commandW.ExecuteNonQuery()
                m_commandW.Parameters.Clear()
            End If
            ' A failure here is reported in a message box and the pass still goes on to stamp the
            ' table and print.
            Try
                Populate4Query4()
            Catch exError As System.Exception
                MsgBox("There was an error in the Populate4Query4 call in the cmdStatementOfAccount Click event in the Account Screen - print debtor payments.  Please contact support with this message", MsgBoxStyle.Critical)
            End Try

            ' Like the reset above, this has no WHERE clause, so every MonthlyDetailTable row gets
            ' this pass's creditor ID, account and online ID. strText stays "" only for passes 3
            ' to 5, which never run.
            strSQL = "UPDATE MonthlyDetailTable SET IDNumber = ?"
            strText = ""
            If shoCtr3 = 1 Then
                strText = txtJudgmentCreditor1ID.Text
            End If
            If shoCtr3 = 2 Then
                strText = txtJudgmentCreditor2ID.Text
            End If
            strSQL = strSQL & ", AccountNumber = ?"
            strSQL = strSQL & ", OnlineID = ?;"

            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_commandW.CommandText = strSQL
            AddTextParameters(m_commandW, strText, strAccountNumber, p_strOnlineID(p_shoDataBase))
            m_commandW.ExecuteNonQuery()
            m_commandW.Parameters.Clear()

            ' Runs after MonthlyDetailTable carries this pass's values.
            GetHeaderName()
            GetLetterHeader()

            ' Re-runs a no-op update (AccountNumber set to itself) until it reports exactly one
            ' affected row. The count check stops it on the 51st try, so the 1 To 100 bound is
            ' never reached. Example: if two rows match, shoRows is 2 on every try and the loop
            ' runs 51 times with no pause. With no match it also runs 51 times.
            For shoCtr4 = 1 To 100
                strSQL = "UPDATE MonthlyDetailTable"
                strSQL = strSQL & " SET AccountNumber = ?"
                strSQL = strSQL & " WHERE AccountNumber = ?"
                strSQL = strSQL & " AND OnlineID = ?;"

                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                AddTextParameters(m_commandW, strAccountNumber, strAccountNumber, p_strOnlineID(p_shoDataBase))
                shoRows = m_commandW.ExecuteNonQuery()
                m_commandW.Parameters.Clear()
                If shoCtr4 > 50 Or shoRows = 1 Then Exit For
            Next

            ' On pass 2 the last five characters of the path are replaced with "2.rpt". Example:
            ' "SOA1.rpt" has length 8, Left keeps 3 ("SOA"), giving "SOA2.rpt". Pass 1 prints the
            ' configured path unchanged.
            strReportName = m_strStatementOfAccountPath
            If shoCtr3 = 2 Then
                strReportName = Microsoft.VisualBasic.Left(strReportName, Len(strReportName) - 5)
                strReportName = strReportName & "2.rpt"
            End If

            reportDocument1.FileName = strReportName
            ' Arguments: one copy, collated, start and end page 0, which Crystal treats as all
            ' pages.
            reportDocument1.PrintToPrinter(1, 1, 0, 0)

            ' Forcing the counter to 2 ends the loop on the next line even on the first pass.
            If Trim(txtJudgmentCreditor2ID.Text) = "" Then shoCtr3 = 2 'This is used to change the loop so if there is no creditor 2 then it stops here
            If shoCtr3 = 2 Then Exit For 'Streamlined the code from the Creditor payments
        Next

        ' Empties the scratch tables before the creditor section reads Payment1 from the account's
        ' database.
        strSQL = "DELETE Creditors.* FROM Creditors;"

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

        strSQL = "DELETE Payment1.* FROM Payment1;"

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

        'Exit the case if no internet is connected
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                objWshNetwork.SetDefaultPrinter(m_strOldPrinter) 'Sets the old printer back to the default printer
                Panel2.Visible = False
                Timer4.Enabled = False
                EnableButtons()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            Else
                TimerInternet.Enabled = True
            End If
        End If

        ' The Payment1 row is read from the account's own database, not from the working
        ' connection. Example: database 1 gives "... WHERE AccountNumber = ?;" with one parameter.
        ' Database 3 gives "... AND OnlineID = ?;" with two, on m_ConnectionDB3.
        strSQL = "SELECT Payment1.*"
        strSQL = strSQL & " FROM Payment1 WHERE AccountNumber = ?"

        'Filter the account search by Online ID
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = ?;"
        End If

        ' Case 1 appends the semicolon that cases 2 to 5 already got from the OnlineID clause.
        ' Each case reopens its own connection the same way as the working connection.
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select

        ' The number of bound values must match the placeholders built above: two for online
        ' databases, one for database 1.
        If p_shoDataBase > 1 Then
            AddTextParameters(m_daDataAdapter.SelectCommand, strAccountNumber, p_strOnlineID(p_shoDataBase))
        Else
            AddTextParameters(m_daDataAdapter.SelectCommand, strAccountNumber)
        End If

        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        ' Only the first returned row is used. With no row, nothing is written to
        ' CreditorPayments, no creditor report prints and no preferences warning is shown; the
        ' method goes straight to cleanup.
        If m_recSelect.Rows.Count > 0 Then
            strStatement(1) = Trim(m_recSelect.Rows(0).Item("InterestDate").ToString) 'InterestDate = Statement Date
            strStatement(2) = Trim(m_recSelect.Rows(0).Item("CreditorDate2").ToString)
            strStatement(3) = Trim(m_recSelect.Rows(0).Item("CreditorDate3").ToString)
            strStatement(4) = Trim(m_recSelect.Rows(0).Item("CreditorDate4").ToString)
            strStatement(5) = Trim(m_recSelect.Rows(0).Item("CreditorDate5").ToString)
            strStatement(6) = Trim(m_recSelect.Rows(0).Item("CreditorDate6").ToString)
            strStatement(7) = Trim(m_recSelect.Rows(0).Item("CreditorDate7").ToString)
            strStatement(8) = Trim(m_recSelect.Rows(0).Item("CreditorDate8").ToString)
            strStatement(9) = Trim(m_recSelect.Rows(0).Item("CreditorDate9").ToString)
            strStatement(10) = Trim(m_recSelect.Rows(0).Item("CreditorDate10").ToString)
            strStatement(11) = Trim(m_recSelect.Rows(0).Item("CreditorDate11").ToString)
            strStatement(12) = Trim(m_recSelect.Rows(0).Item("CreditorDate12").ToString)

            strPrincipalDistA(1) = Trim(m_recSelect.Rows(0).Item("AppPrincipal1").ToString)
            strPrincipalDistA(2) = Trim(m_recSelect.Rows(0).Item("AppPrincipal2").ToString)
            strPrincipalDistA(3) = Trim(m_recSelect.Rows(0).Item("AppPrincipal3").ToString)
            strPrincipalDistA(4) = Trim(m_recSelect.Rows(0).Item("AppPrincipal4").ToString)
            strPrincipalDistA(5) = Trim(m_recSelect.Rows(0).Item("AppPrincipal5").ToString)
            strPrincipalDistA(6) = Trim(m_recSelect.Rows(0).Item("AppPrincipal6").ToString)
            strPrincipalDistA(7) = Trim(m_recSelect.Rows(0).Item("AppPrincipal7").ToString)
            strPrincipalDistA(8) = Trim(m_recSelect.Rows(0).Item("AppPrincipal8").ToString)
            strPrincipalDistA(9) = Trim(m_recSelect.Rows(0).Item("AppPrincipal9").ToString)
            strPrincipalDistA(10) = Trim(m_recSelect.Rows(0).Item("AppPrincipal10").ToString)
            strPrincipalDistA(11) = Trim(m_recSelect.Rows(0).Item("AppPrincipal11").ToString)
            strPrincipalDistA(12) = Trim(m_recSelect.Rows(0).Item("AppPrincipal12").ToString)

            strCreditorCostDistA(1) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees1").ToString)
            strCreditorCostDistA(2) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees2").ToString)
            strCreditorCostDistA(3) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees3").ToString)
            strCreditorCostDistA(4) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees4").ToString)
            strCreditorCostDistA(5) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees5").ToString)
            strCreditorCostDistA(6) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees6").ToString)
            strCreditorCostDistA(7) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees7").ToString)
            strCreditorCostDistA(8) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees8").ToString)
            strCreditorCostDistA(9) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees9").ToString)
            strCreditorCostDistA(10) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees10").ToString)
            strCreditorCostDistA(11) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees11").ToString)
            strCreditorCostDistA(12) = Trim(m_recSelect.Rows(0).Item("AppCreditorFees12").ToString)

            strCourtCostsDistA(1) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts1").ToString)
            strCourtCostsDistA(2) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts2").ToString)
            strCourtCostsDistA(3) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts3").ToString)
            strCourtCostsDistA(4) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts4").ToString)
            strCourtCostsDistA(5) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts5").ToString)
            strCourtCostsDistA(6) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts6").ToString)
            strCourtCostsDistA(7) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts7").ToString)
            strCourtCostsDistA(8) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts8").ToString)
            strCourtCostsDistA(9) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts9").ToString)
            strCourtCostsDistA(10) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts10").ToString)
            strCourtCostsDistA(11) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts11").ToString)
            strCourtCostsDistA(12) = Trim(m_recSelect.Rows(0).Item("AppCourtCosts12").ToString)

            ' Slot 1's memo is fixed text rather than the row's AppMemo1.
            strMemo(1) = "Payments Prior to Assignment"
            strMemo(2) = Trim(m_recSelect.Rows(0).Item("AppMemo2").ToString)

            strMemo(3) = Trim(m_recSelect.Rows(0).Item("AppMemo3").ToString)
            strMemo(4) = Trim(m_recSelect.Rows(0).Item("AppMemo4").ToString)
            strMemo(5) = Trim(m_recSelect.Rows(0).Item("AppMemo5").ToString)
            strMemo(6) = Trim(m_recSelect.Rows(0).Item("AppMemo6").ToString)
            strMemo(7) = Trim(m_recSelect.Rows(0).Item("AppMemo7").ToString)
            strMemo(8) = Trim(m_recSelect.Rows(0).Item("AppMemo8").ToString)
            strMemo(9) = Trim(m_recSelect.Rows(0).Item("AppMemo9").ToString)
            strMemo(10) = Trim(m_recSelect.Rows(0).Item("AppMemo10").ToString)
            strMemo(11) = Trim(m_recSelect.Rows(0).Item("AppMemo11").ToString)
            strMemo(12) = Trim(m_recSelect.Rows(0).Item("AppMemo12").ToString)

            shoFoundTransaction = 0

            ' Builds one INSERT per slot. The CreditorDate column and its placeholder are added
            ' only when the slot has a date, so the statement takes 7 bound values with a date and
            ' 6 without. The two AddTextParameters calls below match those counts.
            For shoCtr2 = 1 To 12

                'This SQL statement inserts all payment information in one table
                strSQL = "INSERT INTO CreditorPayments (AccountNumber,"
                strCreditorDate = ""

                ' For strings, > "" is true for any non-empty value, and the values were trimmed
                ' when read, so blanks count as no date.
                If strStatement(shoCtr2) > "" Then
                    strSQL = strSQL & " CreditorDate, "
                End If
                strSQL = strSQL & " AppPrincipal, "
                strSQL = strSQL & " AppCreditorFees, AppCourtCosts, OnlineID, AppMemo)"
                strSQL = strSQL & " VALUES (?, "

                If strStatement(shoCtr2) > "" Then
                    strSQL = strSQL & "?, "
                    ' CDate followed by CStr rewrites the stored date in the current culture's
                    ' date format. Text that CDate cannot parse raises an exception here.
                    strCreditorDate = CStr(CDate(strStatement(shoCtr2)))
                End If

                strSQL = strSQL & "?, ?, ?, ?, ?);"

                ' A slot is written when it has a date and is not slot 1, or when any of its three
                ' amounts is nonzero by Val. Val reads only a leading number, so "150" counts but
                ' text starting with a currency sign reads as 0. Example: slot 1 with a date and
                ' all amounts zero is skipped; slot 4 with a date and zero amounts is written.
                shoNote = 0

                If strStatement(shoCtr2) > "" And shoCtr2 <> 1 Then
                    shoNote = 1
                End If

                If Val(strPrincipalDistA(shoCtr2)) <> 0 Or Val(strCreditorCostDistA(shoCtr2)) <> 0 Or Val(strCourtCostsDistA(shoCtr2)) <> 0 Then
                    shoNote = 1
                End If
                ' shoFoundTransaction records that at least one CreditorPayments row exists; the
                ' creditor reports run only in that case.
                If shoNote = 1 Then
                    shoFoundTransaction = 1
                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    m_commandW.CommandText = strSQL
                    If strStatement(shoCtr2) > "" Then
                        AddTextParameters(m_commandW, strAccountNumber, strCreditorDate, strPrincipalDistA(shoCtr2), strCreditorCostDistA(shoCtr2), strCourtCostsDistA(shoCtr2), p_strOnlineID(p_shoDataBase), strMemo(shoCtr2))
                    Else
                        AddTextParameters(m_commandW, strAccountNumber, strPrincipalDistA(shoCtr2), strCreditorCostDistA(shoCtr2), strCourtCostsDistA(shoCtr2), p_strOnlineID(p_shoDataBase), strMemo(shoCtr2))
                    End If
                    m_commandW.ExecuteNonQuery()
                    m_commandW.Parameters.Clear()
                End If
            Next shoCtr2

            If shoFoundTransaction = 1 Then

                ' Because shoHoldCreditor is always 1, this reduces to whether a payments report
                ' path is configured.
                If m_strJCPaymentsPath > "" And shoHoldCreditor = 1 Then
                    'This is used to call the report for creditor 1
                    m_strCreditorID = txtJudgmentCreditor1ID.Text
                    Try
                        Populate4Query()
                    Catch exError As System.Exception
                        MsgBox("There was an error in the Populate4Query call in the cmdStatementOfAccount Click event in the Account Screen - print creditor 1.  Please contact support with this message", MsgBoxStyle.Critical)
                    End Try
                    ' Waits p_shoTimer milliseconds between populating and printing. Both the
                    ' populate call and the print are wrapped so that a failure shows a message
                    ' and the method continues.
                    System.Threading.Thread.Sleep(p_shoTimer)

                    Try
                        reportDocument1.FileName = m_strJCPaymentsPath
                        reportDocument1.PrintToPrinter(1, 1, 0, 0)
                    Catch exError As System.Exception
                        MsgBox("There was a problem printing statement: " & m_strJCPaymentsPath & "   " & "Please contact support", MsgBoxStyle.Critical)
                    End Try

                    ' Creditors, Judgment, Payment1 and Payment2 are emptied between the two
                    ' creditor reports. CreditorPayments is kept, so creditor 2's report uses the
                    ' same distribution rows.
                    strSQL = "DELETE Creditors.* FROM Creditors;"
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

                    strSQL = "DELETE Payment1.* FROM Payment1;"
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

                    ' Creditor 2's report file is derived with the same rule as the letter: the
                    ' last five characters are swapped for "2.rpt".
                    If Trim(txtJudgmentCreditor2ID.Text) > "" Then
                        strReportName = m_strJCPaymentsPath
                        If strReportName > "" Then
                            strReportName = Microsoft.VisualBasic.Left(strReportName, Len(strReportName) - 5)
                            strReportName = strReportName & "2.rpt"
                        End If

                        'This is used to call the report
                        m_strCreditorID = txtJudgmentCreditor2ID.Text
                        Try
                            Populate4Query()
                        Catch exError As System.Exception
                            MsgBox("There was an error in the Populate4Query call in the cmdStatementOfAccount Click event in the Account Screen - print creditor 2.  Please contact support with this message", MsgBoxStyle.Critical)
                        End Try
                        System.Threading.Thread.Sleep(p_shoTimer)

                        Try
                            reportDocument1.FileName = strReportName
                            reportDocument1.PrintToPrinter(1, 1, 0, 0)
                        Catch exError As System.Exception
                            MsgBox("There was a problem printing statement: " & strReportName & "   " & "Please contact support", MsgBoxStyle.Critical)
                        End Try

                        strSQL = "DELETE Creditors.* FROM Creditors;"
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

                        strSQL = "DELETE Payment1.* FROM Payment1;"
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

                    End If
                End If
            End If

            ' Reached only when a Payment1 row was found. shoNoteRecords starts at 0 and is set
            ' only here, so the warning shows at most once per click. Timer4 is paused while the
            ' message box is open.
            If m_strJCPaymentsPath = "" And shoNoteRecords = 0 Then 'This is used to display the no records reports and lets them know to go to preferences and set up a report.
                Timer4.Enabled = False
                strMessage = "You do not have a statement letter set up for the JC Payments - Go to Preferences"
                MsgBox(strMessage)
                shoNoteRecords = 1
                Timer4.Enabled = True
            End If

            'This is used to delete the table
            strSQL = "DELETE CreditorPayments.* FROM CreditorPayments;"
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_commandW.CommandText = strSQL
            m_commandW.ExecuteNonQuery()

            'This next several lines are used to calculate the totals in the letter.
            strSQL = "UPDATE MonthlyDetailTable SET IDNumber = '', AccountNumber = ''"
            strSQL = strSQL & ", OnlineID = '';"

            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_commandW.CommandText = strSQL
            m_commandW.ExecuteNonQuery()

        End If

        ' This final cleanup runs whether or not a Payment1 row was found, leaving all four
        ' scratch tables empty after the print.
        strSQL = "DELETE Creditors.* FROM Creditors;"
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

        strSQL = "DELETE Payment1.* FROM Payment1;"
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

        ' Runs only on the normal path; the no-internet exit restores the printer itself.
        objWshNetwork.SetDefaultPrinter(m_strOldPrinter) 'Sets the old printer back to the default printer

        m_strHeaderName = "'rpsresetmain'"
        GetLetterHeader()

        Panel2.Visible = False
        Timer4.Enabled = False
        EnableButtons()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears any existing parameters first, then adds one parameter per value, in order, all named
    ''' "?". OleDb matches them to placeholders by position only. A Nothing value, such as an
    ''' unfilled array slot, is bound as an empty string rather than a database null.
    ''' </summary>
    Private Sub AddTextParameters(objCommand As OleDbCommand, ParamArray strValues() As String)
        objCommand.Parameters.Clear()
        For Each strValue As String In strValues
            objCommand.Parameters.AddWithValue("?", If(strValue, ""))
        Next
    End Sub
End Class
