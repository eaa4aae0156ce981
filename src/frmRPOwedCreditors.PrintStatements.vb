Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports GalteVan.RecoveryModule
Imports System.Management
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports System.IO
Imports CrystalDecisions.Shared

Partial Public Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces one printed statement per account that had payment activity between the two dates
    ''' on the form. It first gathers the debtor ids of those accounts into GarPrint, then copies
    ''' each account's figures, payment history, judgment and address into the work tables and
    ''' prints the chosen report. Work tables are written only through m_commandW, while source data
    ''' is read through the connection that p_shoDataBase selects. The Finally block restores the
    ''' previous default printer and the form controls whether the run ends normally, returns early
    ''' inside the Try, or throws.
    ''' </summary>
    Private Sub PrintStatements()
        ' The strCurrent values and strPerDiem hold currency text from the account's Payment1 row.
        ' They are blanked again for each account that passes the existence check, so an account
        ' with no Payment1 row still gets a Payment1 work row, filled with empty strings.
        Dim strCurrentPrincipal As String
        Dim strCurrentInterest As String
        Dim strCurrentRecoveryFees As String
        Dim strCurrentOJCFees As String
        Dim strCurrentCourtCosts As String
        Dim strCurrentBalance As String
        Dim strPerDiem As String
        Dim strAccountNumber As String
        Dim strSQL As String
        Dim intCounter As Short
        ' intX counts attempts in the Jump1 retry loop. As a local Short it starts at zero, and
        ' the method only ever increments it.
        Dim intX As Short
        Dim intRowsUpdated As Short
        Dim strDebtorNumber As String
        Dim intHowMany As Short
        Dim intRecPay2 As Short
        Dim intCounter2 As Short
        ' After the ReDim each array has indices 0 to 5, but only 2 to 5 are used, matching the
        ' LastDate2 to LastDate5 style column suffixes read from Payment1.
        Dim strLastDate() As String
        Dim strLastCourtCosts() As String
        Dim strLastCreditorFees() As String
        Dim strLastPayment() As String
        Dim strLastRebate() As String
        Dim strLastRecoveryFees() As String
        ' AppInterest is held as Decimal, not text, because each value is formatted as currency
        ' and then converted back, so the stored number carries the currency rounding.
        Dim decAppInterest() As Decimal
        Dim strCaseNumber As String
        Dim strJDAgreementName As String
        Dim strAmount As String
        Dim strAwardDate As String
        Dim strInterestDate As String
        Dim strAPR As String
        Dim strCourtCosts As String
        Dim strOJCFees As String
        Dim stringTemp As String
        Dim stringNew As String
        Dim CharTemp As String
        ' charpos holds a string length in a Short, so the apostrophe loops assume names and
        ' addresses shorter than 32768 characters; a longer value would overflow the assignment.
        Dim charpos As Short
        Dim intHowManyX As Short
        Dim intHowMany2 As Short
        Dim strFullName As String
        Dim strAddress1 As String
        Dim strAddress2 As String
        Dim strDMailName As String
        Dim strDAddress As String
        Dim strDCity As String
        Dim strDState As String
        Dim strDZip As String
        Dim strPaymentDate As String
        Dim strPayment2 As String
        Dim strRebate2 As String
        Dim strRecoveryFees2 As String
        Dim strOJCFees2 As String
        Dim strCCFees2 As String
        Dim strCourtCosts2 As String
        Dim strOnlineID As String

        ' shoReportCounter starts at zero and becomes 1 as soon as any of the five collection
        ' queries returns rows. The "no reports" check tests it before anything is printed.
        Dim shoReportCounter As Short
        ' shoCounter is reset to 0 for each account and becomes 1 only when an address row was
        ' copied, and only then is the report printed for that account.
        Dim shoCounter As Short
        Dim intUI As MsgBoxStyle
        Dim intLoop As Short
        Dim shoPrintStatus As MsgBoxResult
        Dim strMessage As String
        Dim strTitle As String
        ' objNetwork is late-bound to the WScript.Network COM object, so SetDefaultPrinter is
        ' resolved at run time rather than checked by the compiler.
        Dim objNetwork As Object
        Dim strReportPath As String


        ' Both dates are required because each is pasted into every date-range query below as an
        ' inclusive bound.
        If (txtStatementStart.Text = "") Or (txtStatementEnd.Text = "") Then
            MsgBox("You need a start and end date for these statements!")
            Return
        End If

        ' IsDate follows the current culture, and the same text is embedded in the SQL unchanged,
        ' so the database must read the date the way the culture that passed this check does.
        If Not IsDate(txtStatementStart.Text) Or Not IsDate(txtStatementEnd.Text) Then
            MsgBox("You need a valid start and end date for these statements!")
            Return
        End If

        ' These start empty so that nothing from an earlier call leaks into the first Payment1
        ' work row.
        strCurrentPrincipal = ""
        strCurrentInterest = ""
        strCurrentRecoveryFees = ""
        strCurrentOJCFees = ""
        strCurrentCourtCosts = ""
        strCurrentBalance = ""
        strPerDiem = ""
        strAccountNumber = ""

        ' The arrays are sized once per call. Later accounts overwrite slots 2 to 5 only when
        ' their Payment1 row is found.
        ReDim strLastDate(5)
        ReDim strLastCourtCosts(5)
        ReDim strLastCreditorFees(5)
        ReDim strLastPayment(5)
        ReDim strLastRebate(5)
        ReDim strLastRecoveryFees(5)
        ReDim decAppInterest(5)

        ' m_shoWhichStatement equal to 1 selects the garnishee report. Any other value selects the
        ' debtor (JD) report path.
        If m_shoWhichStatement = 1 Then
            strReportPath = m_strGarnisheeMonthly
        Else
            strReportPath = m_strJDMonthly
        End If

        ' An empty report path stops the method before the printer dialog, so the default printer
        ' is never changed on this path.
        If strReportPath = "" Then
            If m_shoWhichStatement = 1 Then
                MsgBox("You do not have a Garnishee Monthly Report set up - Go to Preferences")
            Else
                MsgBox("You do not have a Debtor Monthly Report set up - Go to Preferences")
            End If
            Exit Sub
        End If


        ' Adding code here to force default printer to the one selected by the user

        objNetwork = CreateObject("WScript.Network")
        ' Cancelling the dialog returns before the default printer is changed and before the Try
        ' begins, so the Finally block does not run and there is nothing to restore.
        If PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' PrintToPrinter is later called without a printer name, so the printer picked in the
        ' dialog takes effect by becoming the system default for the duration of the run.
        objNetwork.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)
        ' This Try has a Finally but no Catch. Any database or conversion error propagates to the
        ' caller after the Finally block has restored the printer, hidden the progress panel and
        ' re-enabled the buttons.
        Try

        ' The wait cursor is set again to Default on every exit path, including the Finally block.
        Cursor.Current = Cursors.WaitCursor

        ' Panel2 holds the progress bar. The bar is reset to 0 out of 100 and m_shoStatusBar is
        ' zeroed before Timer4 is enabled, so the progress display starts from the beginning for
        ' each run.
        Panel2.Visible = True
        ProgressBar1.Maximum = 100
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        m_shoStatusBar = 0
        Timer4.Enabled = True
        DisableButtons()

        ' DoEvents lets the form repaint the panel and cursor before the long series of database
        ' commands begins. The same call follows most commands below for the same reason.
        Application.DoEvents()

        ' The work tables are emptied first so rows from a previous or interrupted run cannot be
        ' mixed into this run's statements. The "DELETE Table.* FROM Table" form is the Jet/Access
        ' delete syntax.
        strSQL = "DELETE GarPrint.* FROM GarPrint;"
        ' Every statement on the work connection is preceded by this check, which reopens
        ' m_ConnectionW through GetConnectionW when it is Closed or Broken. m_commandW is then
        ' reused with new CommandText.
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        ' MonthlyDetailTable is blanked rather than emptied. Its rows persist, and later each
        ' account writes its keys into every row before printing.
        strSQL = "UPDATE MonthlyDetailTable SET AccountNumber = '', IDNumber = ''"
        strSQL = strSQL & ", OnlineID = '';"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        ' Payment1, Debtors, Judgment, Payment2 and Garnishees are all emptied here. Each is
        ' refilled per account in the printing loop below.
        strSQL = "DELETE Payment1.* FROM Payment1;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        strSQL = "DELETE Debtors.* FROM Debtors;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        strSQL = "DELETE Judgment.* FROM Judgment;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        strSQL = "DELETE Payment2.* FROM Payment2;"

        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        strSQL = "DELETE Garnishees.* FROM Garnishees;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        ' Find accounts paid this month.  Put their id numbers in table Garprint
        ' If more than 3 debtors on file, than find those debtors and put them
        ' in table GarPrint also!
        strSQL = "SELECT DISTINCT IdNumber, AccountNumber FROM Payment2"

        ' Database 1 uses # delimiters, which Jet/Access requires for date literals. The other
        ' databases receive the dates as quoted text. Both bounds are inclusive.
        If p_shoDataBase = 1 Then
            strSQL = strSQL & " WHERE PaymentDate >= #" & txtStatementStart.Text & "#"
            strSQL = strSQL & " AND PaymentDate <= #" & txtStatementEnd.Text & "#"
        Else
            ' For the online databases the dates are compared as quoted strings, so the stored
            ' PaymentDate format must compare correctly against the text typed on the form.
            strSQL = strSQL & " WHERE PaymentDate >= '" & txtStatementStart.Text & "'"
            strSQL = strSQL & " AND PaymentDate <= '" & txtStatementEnd.Text & "'"
        End If

        ' ********************************************************************
        ' ONLINE EDITION!  Only extract these fields for one debtor company.
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        If p_shoDataBase > 1 Then
            ' The OnlineID clause also closes the statement with a semicolon. For database 1 the
            ' semicolon is added in Case 1 instead, so every variant ends with exactly one.
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************

        ' ********************************************************************
        ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        Select Case p_shoDataBase
            ' The Select Case picks which source connection runs the query. Each case reopens its
            ' connection if it is Closed or Broken before building the adapter.
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed _
                Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                ' A new adapter is built for every query, bound to the current SQL text and the
                ' chosen source connection.
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_Connection)
            ' Cases 2 to 5 mirror Case 1 but use m_ConnectionDB2 to m_ConnectionDB5 and its
            ' matching GetConnection routine.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed _
                Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed _
                Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed _
                Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed _
                Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************

        m_recSelectPrint.Clear()
        ' The table is cleared first because Fill adds rows to those already present, and this
        ' same table is reused by all five collection passes.
        m_daDataAdapterPrint.Fill(m_recSelectPrint)
        ' This first pass reads payments recorded in Payment2 within the range. The following four
        ' passes read the LastDate2 to LastDate5 slots of Payment1.
        If m_recSelectPrint.Rows.Count > 0 Then

            ' Any pass that returns rows marks that there is something to print, even if every id
            ' it finds is later skipped as empty.
            shoReportCounter = 1

            ' Rows.Count - 1 is stored in a Short, so the loop assumes fewer than 32768 distinct
            ' id and account pairs.
            intRecPay2 = m_recSelectPrint.Rows.Count - 1
            For intCounter2 = 0 To intRecPay2

                ' The id and account are trimmed before being embedded in SQL, so padded values in
                ' the source still match in GarPrint and DebtorIndex.
                strDebtorNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("IdNumber").ToString)
                strAccountNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("AccountNumber").ToString)

                ' The OnlineID written to GarPrint is p_strOnlineID(p_shoDataBase) for every
                ' database, including element 1 when p_shoDataBase is 1. The printing loop later
                ' reads it back as strOnlineID.
                strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "'" & strDebtorNumber & "'"
                strSQL = strSQL & ", '" & strAccountNumber & "'"
                strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                strSQL = strSQL & ");"
                If m_ConnectionW.State = ConnectionState.Closed _
                Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                ' An empty id is not inserted. The DebtorIndex lookup below still runs for the
                ' account, so linked debtors can be added even when the payment row carries no id.
                If strDebtorNumber > "" Then
                    m_commandW.ExecuteNonQuery()
                End If
                Application.DoEvents()

                ' ****************************************************************
                ' CONSOLIDATION EDITION!  Check DebtorIndex for other debtors.
                ' ONLINE EDITION - SOH
                ' ****************************************************************
                strSQL = "SELECT DISTINCT IdNumber FROM DebtorIndex"
                ' DebtorIndex is searched by account number to add every other debtor on the same
                ' account, so each of them also gets a statement.
                strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                ' ********************************************************************
                ' ONLINE EDITION!  Only extract these fields for one debtor company.
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                If p_shoDataBase > 1 Then
                    ' The same OnlineID restriction limits the DebtorIndex lookup to the current
                    ' online database.
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If
                ' ********************************************************************
                ' END OF ONLINE EDITION - EOH
                ' ********************************************************************

                ' ********************************************************************
                ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                Select Case p_shoDataBase
                    ' The DebtorIndex adapter is chosen with the same connection rules as the
                    ' payment query above.
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed _
                        Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed _
                        Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed _
                        Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed _
                        Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed _
                        Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select
                ' ********************************************************************
                ' END OF ONLINE EDITION - EOH
                ' ********************************************************************

                m_recSelectDI.Clear()
                ' m_recSelectDI is cleared before each Fill because it is reused for every account
                ' in every pass.
                m_daDataAdapterDI.Fill(m_recSelectDI)
                If m_recSelectDI.Rows.Count > 0 Then

                    ' found others
                    intHowMany = m_recSelectDI.Rows.Count - 1
                    ' Each linked id is inserted without an emptiness check. An id already added
                    ' from the payment row is inserted again; the DISTINCT read of GarPrint before
                    ' printing collapses such duplicates.
                    For intCounter = 0 To intHowMany
                        strDebtorNumber = Trim(m_recSelectDI.Rows(intCounter).Item("IdNumber").ToString)
                        strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & strDebtorNumber & "'"
                        strSQL = strSQL & ", '" & strAccountNumber & "'"
                        strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & ");"
                        If m_ConnectionW.State = ConnectionState.Closed _
                        Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_commandW.CommandText = strSQL
                        m_commandW.ExecuteNonQuery()
                        Application.DoEvents()
                    Next intCounter

                End If

            Next intCounter2
        End If


        ' Find accounts paid this month.  Put their id numbers in table Garprint
        ' If more than 3 debtors on file, than find those debtors and put them
        ' in table GarPrint also!
        strSQL = "SELECT DISTINCT DebtorPay2, AccountNumber FROM Payment1"

        ' Second pass: Payment1 rows whose LastDate2 falls in the range contribute their
        ' DebtorPay2 id. For example, a row with LastDate2 inside the range and DebtorPay2 set to
        ' some id adds that id and account to GarPrint.
        If p_shoDataBase = 1 Then
            strSQL = strSQL & " WHERE LastDate2 >= #" & txtStatementStart.Text & "#"
            strSQL = strSQL & " AND LastDate2 <= #" & txtStatementEnd.Text & "#"
        Else
            ' Text delimiters are used for the online databases, as in the first pass.
            strSQL = strSQL & " WHERE LastDate2 >= '" & txtStatementStart.Text & "'"
            strSQL = strSQL & " AND LastDate2 <= '" & txtStatementEnd.Text & "'"
        End If

        ' ********************************************************************
        ' ONLINE EDITION!  Only extract these fields for one debtor company.
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        If p_shoDataBase > 1 Then
            ' The OnlineID clause and its closing semicolon apply only to the online databases.
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************


        ' ********************************************************************
        ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        Select Case p_shoDataBase
            ' Case 1 supplies the closing semicolon for the local database.
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed _
                Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed _
                Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed _
                Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed _
                Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed _
                Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************

        m_recSelectPrint.Clear()
        ' The same m_recSelectPrint table is cleared and refilled for this pass, so rows from the
        ' previous pass are not revisited.
        m_daDataAdapterPrint.Fill(m_recSelectPrint)
        If m_recSelectPrint.Rows.Count > 0 Then

            shoReportCounter = 1

            intRecPay2 = m_recSelectPrint.Rows.Count - 1
            For intCounter2 = 0 To intRecPay2

                ' The id comes from the DebtorPay2 column here, but it is written into GarPrint's
                ' IdNumber like the Payment2 ids.
                strDebtorNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("DebtorPay2").ToString)
                strAccountNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("AccountNumber").ToString)

                strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "'" & strDebtorNumber & "'"
                strSQL = strSQL & ", '" & strAccountNumber & "'"
                strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                strSQL = strSQL & ");"
                If m_ConnectionW.State = ConnectionState.Closed _
                Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                ' Empty DebtorPay2 values are skipped in the same way as in the first pass.
                If strDebtorNumber > "" Then
                    m_commandW.ExecuteNonQuery()
                End If
                Application.DoEvents()

                ' ****************************************************************
                ' CONSOLIDATION EDITION!  Check DebtorIndex for other debtors.
                ' ****************************************************************
                strSQL = "SELECT DISTINCT IdNumber FROM DebtorIndex"
                ' The linked-debtor lookup is repeated for each account found in this pass.
                strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                ' ********************************************************************
                ' ONLINE EDITION!  Only extract these fields for one debtor company.
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If
                ' ********************************************************************
                ' END OF ONLINE EDITION - EOH
                ' ********************************************************************

                ' ********************************************************************
                ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed _
                        Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed _
                        Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed _
                        Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed _
                        Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed _
                        Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select
                ' ********************************************************************
                ' END OF ONLINE EDITION - EOH
                ' ********************************************************************

                m_recSelectDI.Clear()
                ' m_recSelectDI is cleared before Fill so only this account's linked ids are
                ' inserted.
                m_daDataAdapterDI.Fill(m_recSelectDI)
                If m_recSelectDI.Rows.Count > 0 Then

                    ' found others
                    intHowMany = m_recSelectDI.Rows.Count - 1
                    ' Linked ids are added for this account, with duplicates resolved later by
                    ' DISTINCT.
                    For intCounter = 0 To intHowMany
                        strDebtorNumber = Trim(m_recSelectDI.Rows(intCounter).Item("IdNumber").ToString)
                        strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & strDebtorNumber & "'"
                        strSQL = strSQL & ", '" & strAccountNumber & "'"
                        strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & ");"
                        If m_ConnectionW.State = ConnectionState.Closed _
                        Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_commandW.CommandText = strSQL
                        m_commandW.ExecuteNonQuery()
                        Application.DoEvents()
                    Next intCounter

                End If

            Next intCounter2
        End If

        ' Find accounts paid this month.  Put their id numbers in table Garprint
        ' If more than 3 debtors on file, than find those debtors and put them
        ' in table GarPrint also!
        strSQL = "SELECT DISTINCT DebtorPay3, AccountNumber FROM Payment1"

        ' Third pass: LastDate3 and DebtorPay3, with the same inclusive date bounds.
        If p_shoDataBase = 1 Then
            strSQL = strSQL & " WHERE LastDate3 >= #" & txtStatementStart.Text & "#"
            strSQL = strSQL & " AND LastDate3 <= #" & txtStatementEnd.Text & "#"
        Else
            strSQL = strSQL & " WHERE LastDate3 >= '" & txtStatementStart.Text & "'"
            strSQL = strSQL & " AND LastDate3 <= '" & txtStatementEnd.Text & "'"
        End If

        ' ********************************************************************
        ' ONLINE EDITION!  Only extract these fields for one debtor company.
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        If p_shoDataBase > 1 Then
            ' OnlineID restriction for the online databases.
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************


        ' ********************************************************************
        ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        Select Case p_shoDataBase
            ' Case 1 closes the statement for the local database.
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed _
                Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed _
                Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed _
                Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed _
                Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed _
                Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************

        m_recSelectPrint.Clear()
        ' Refill for the third pass after clearing the shared table.
        m_daDataAdapterPrint.Fill(m_recSelectPrint)
        If m_recSelectPrint.Rows.Count > 0 Then

            shoReportCounter = 1

            intRecPay2 = m_recSelectPrint.Rows.Count - 1
            For intCounter2 = 0 To intRecPay2

                ' The id is taken from DebtorPay3 for this pass.
                strDebtorNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("DebtorPay3").ToString)
                strAccountNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("AccountNumber").ToString)

                strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "'" & strDebtorNumber & "'"
                strSQL = strSQL & ", '" & strAccountNumber & "'"
                strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                strSQL = strSQL & ");"
                If m_ConnectionW.State = ConnectionState.Closed _
                Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                ' Empty DebtorPay3 values are not inserted.
                If strDebtorNumber > "" Then
                    m_commandW.ExecuteNonQuery()
                End If
                Application.DoEvents()

                ' ****************************************************************
                ' CONSOLIDATION EDITION!  Check DebtorIndex for other debtors.
                ' ****************************************************************
                strSQL = "SELECT DISTINCT IdNumber FROM DebtorIndex"
                ' DebtorIndex lookup for the account found in this pass.
                strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                ' ********************************************************************
                ' ONLINE EDITION!  Only extract these fields for one debtor company.
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If
                ' ********************************************************************
                ' ONLINE EDITION - EOH
                ' ********************************************************************

                ' ********************************************************************
                ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed _
                        Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed _
                        Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed _
                        Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed _
                        Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed _
                        Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select
                ' ********************************************************************
                ' END OF ONLINE EDITION - EOH
                ' ********************************************************************

                m_recSelectDI.Clear()
                ' The linked-debtor table is reloaded for each account.
                m_daDataAdapterDI.Fill(m_recSelectDI)
                If m_recSelectDI.Rows.Count > 0 Then

                    ' found others
                    intHowMany = m_recSelectDI.Rows.Count - 1
                    ' Each linked id goes into GarPrint with the same account and OnlineID.
                    For intCounter = 0 To intHowMany
                        strDebtorNumber = Trim(m_recSelectDI.Rows(intCounter).Item("IdNumber").ToString)
                        strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & strDebtorNumber & "'"
                        strSQL = strSQL & ", '" & strAccountNumber & "'"
                        strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & ");"
                        If m_ConnectionW.State = ConnectionState.Closed _
                        Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_commandW.CommandText = strSQL
                        m_commandW.ExecuteNonQuery()
                        Application.DoEvents()
                    Next intCounter

                End If

            Next intCounter2
        End If

        ' Find accounts paid this month.  Put their id numbers in table Garprint
        ' If more than 3 debtors on file, than find those debtors and put them
        ' in table GarPrint also!
        strSQL = "SELECT DISTINCT DebtorPay4, AccountNumber FROM Payment1"

        ' Fourth pass: LastDate4 and DebtorPay4.
        If p_shoDataBase = 1 Then
            strSQL = strSQL & " WHERE LastDate4 >= #" & txtStatementStart.Text & "#"
            strSQL = strSQL & " AND LastDate4 <= #" & txtStatementEnd.Text & "#"
        Else
            strSQL = strSQL & " WHERE LastDate4 >= '" & txtStatementStart.Text & "'"
            strSQL = strSQL & " AND LastDate4 <= '" & txtStatementEnd.Text & "'"
        End If

        ' ********************************************************************
        ' ONLINE EDITION!  Only extract these fields for one debtor company.
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        If p_shoDataBase > 1 Then
            ' OnlineID restriction for the online databases.
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************


        ' ********************************************************************
        ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        Select Case p_shoDataBase
            ' Case 1 closes the statement for the local database.
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed _
                Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed _
                Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed _
                Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed _
                Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed _
                Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************

        m_recSelectPrint.Clear()
        ' Refill for the fourth pass.
        m_daDataAdapterPrint.Fill(m_recSelectPrint)
        If m_recSelectPrint.Rows.Count > 0 Then

            shoReportCounter = 1

            intRecPay2 = m_recSelectPrint.Rows.Count - 1
            For intCounter2 = 0 To intRecPay2

                ' The id is taken from DebtorPay4 for this pass.
                strDebtorNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("DebtorPay4").ToString)
                strAccountNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("AccountNumber").ToString)

                strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "'" & strDebtorNumber & "'"
                strSQL = strSQL & ", '" & strAccountNumber & "'"
                strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                strSQL = strSQL & ");"
                If m_ConnectionW.State = ConnectionState.Closed _
                Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                ' Empty DebtorPay4 values are skipped.
                If strDebtorNumber > "" Then
                    m_commandW.ExecuteNonQuery()
                End If
                Application.DoEvents()

                ' ****************************************************************
                ' CONSOLIDATION EDITION!  Check DebtorIndex for other debtors.
                ' ****************************************************************
                strSQL = "SELECT DISTINCT IdNumber FROM DebtorIndex"
                ' DebtorIndex lookup for this pass's account.
                strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                ' ********************************************************************
                ' ONLINE EDITION!  Only extract these fields for one debtor company.
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If
                ' ********************************************************************
                ' ONLINE EDITION - EOH
                ' ********************************************************************

                ' ********************************************************************
                ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed _
                        Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed _
                        Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed _
                        Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed _
                        Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed _
                        Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select
                ' ********************************************************************
                ' END OF ONLINE EDITION - EOH
                ' ********************************************************************

                m_recSelectDI.Clear()
                ' The linked ids are reloaded for the account.
                m_daDataAdapterDI.Fill(m_recSelectDI)
                If m_recSelectDI.Rows.Count > 0 Then

                    ' found others
                    intHowMany = m_recSelectDI.Rows.Count - 1
                    ' Linked ids are inserted as in the earlier passes.
                    For intCounter = 0 To intHowMany
                        strDebtorNumber = Trim(m_recSelectDI.Rows(intCounter).Item("IdNumber").ToString)
                        strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & strDebtorNumber & "'"
                        strSQL = strSQL & ", '" & strAccountNumber & "'"
                        strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & ");"
                        If m_ConnectionW.State = ConnectionState.Closed _
                        Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_commandW.CommandText = strSQL
                        m_commandW.ExecuteNonQuery()
                        Application.DoEvents()
                    Next intCounter

                End If

            Next intCounter2
        End If

        ' Find accounts paid this month.  Put their id numbers in table Garprint
        ' If more than 3 debtors on file, than find those debtors and put them
        ' in table GarPrint also!
        strSQL = "SELECT DISTINCT DebtorPay5, AccountNumber FROM Payment1"

        ' Fifth and last pass: LastDate5 and DebtorPay5. Together with the Payment2 pass this
        ' covers the four Payment1 slots that are copied back out per account later.
        If p_shoDataBase = 1 Then
            strSQL = strSQL & " WHERE LastDate5 >= #" & txtStatementStart.Text & "#"
            strSQL = strSQL & " AND LastDate5 <= #" & txtStatementEnd.Text & "#"
        Else
            strSQL = strSQL & " WHERE LastDate5 >= '" & txtStatementStart.Text & "'"
            strSQL = strSQL & " AND LastDate5 <= '" & txtStatementEnd.Text & "'"
        End If

        ' ********************************************************************
        ' ONLINE EDITION!  Only extract these fields for one debtor company.
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        If p_shoDataBase > 1 Then
            ' OnlineID restriction for the online databases.
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************


        ' ********************************************************************
        ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
        ' ONLINE EDITION - SOH
        ' ********************************************************************
        Select Case p_shoDataBase
            ' Case 1 closes the statement for the local database.
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed _
                Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed _
                Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed _
                Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed _
                Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed _
                Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterPrint = New _
                OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' ********************************************************************
        ' END OF ONLINE EDITION - EOH
        ' ********************************************************************

        m_recSelectPrint.Clear()
        ' Refill for the fifth pass.
        m_daDataAdapterPrint.Fill(m_recSelectPrint)
        If m_recSelectPrint.Rows.Count > 0 Then

            shoReportCounter = 1

            intRecPay2 = m_recSelectPrint.Rows.Count - 1
            For intCounter2 = 0 To intRecPay2

                ' The id is taken from DebtorPay5 for this pass.
                strDebtorNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("DebtorPay5").ToString)
                strAccountNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("AccountNumber").ToString)

                strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "'" & strDebtorNumber & "'"
                strSQL = strSQL & ", '" & strAccountNumber & "'"
                strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                strSQL = strSQL & ");"
                If m_ConnectionW.State = ConnectionState.Closed _
                Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                ' Empty DebtorPay5 values are skipped.
                If strDebtorNumber > "" Then
                    m_commandW.ExecuteNonQuery()
                End If
                Application.DoEvents()

                ' ****************************************************************
                ' CONSOLIDATION EDITION!  Check DebtorIndex for other debtors.
                ' ****************************************************************
                strSQL = "SELECT DISTINCT IdNumber FROM DebtorIndex"
                ' DebtorIndex lookup for this pass's account.
                strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                ' ********************************************************************
                ' ONLINE EDITION!  Only extract these fields for one debtor company.
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                End If
                ' ********************************************************************
                ' ONLINE EDITION - EOH
                ' ********************************************************************

                ' ********************************************************************
                ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                ' ONLINE EDITION - SOH
                ' ********************************************************************
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed _
                        Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed _
                        Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed _
                        Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed _
                        Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed _
                        Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterDI = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select
                ' ********************************************************************
                ' END OF ONLINE EDITION - EOH
                ' ********************************************************************

                m_recSelectDI.Clear()
                ' The linked ids are reloaded for the account.
                m_daDataAdapterDI.Fill(m_recSelectDI)
                If m_recSelectDI.Rows.Count > 0 Then

                    ' found others
                    intHowMany = m_recSelectDI.Rows.Count - 1
                    ' Linked ids are inserted as in the earlier passes.
                    For intCounter = 0 To intHowMany
                        strDebtorNumber = Trim(m_recSelectDI.Rows(intCounter).Item("IdNumber").ToString)
                        strSQL = "INSERT INTO GarPrint (IdNumber, AccountNumber, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & strDebtorNumber & "'"
                        strSQL = strSQL & ", '" & strAccountNumber & "'"
                        strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & ");"
                        If m_ConnectionW.State = ConnectionState.Closed _
                        Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_commandW.CommandText = strSQL
                        m_commandW.ExecuteNonQuery()
                        Application.DoEvents()
                    Next intCounter

                End If

            Next intCounter2
        End If


        ' Zero means none of the five queries returned a single row, so no statement can be
        ' produced and the run ends here.
        If shoReportCounter = 0 Then
            Panel2.Visible = False
            Timer4.Enabled = False
            Cursor.Current = Cursors.Default

            MsgBox("There are no reports to print!", vbInformation)
            EnableButtons()
            ' Exit Sub inside the Try still runs the Finally block, so the old printer is set
            ' again there and the buttons and panel are reset a second time.
            objNetwork.SetDefaultPrinter(m_strOldPrinter)
            Exit Sub
        End If

        strMessage = "Make sure to turn on your printer and insert the proper paper" _
        & " based on the document that you are going to print."
        intUI = vbOKCancel
        strTitle = "Ready to Print?"
        ' The OK/Cancel answer is the last point where the user can stop before anything is sent
        ' to the printer.
        shoPrintStatus = MsgBox(strMessage, intUI, strTitle)
        If shoPrintStatus = vbCancel Then
            Panel2.Visible = False
            Timer4.Enabled = False
            Cursor.Current = Cursors.Default
            EnableButtons()
            ' Cancelling restores the printer here and again in the Finally block. The work tables
            ' keep the GarPrint rows until the next run clears them.
            objNetwork.SetDefaultPrinter(m_strOldPrinter)
            Exit Sub
        End If


        ' now get some data for the printing of the statment
        ' first DETAIL
        strSQL = "SELECT DISTINCT IdNumber, AccountNumber, OnlineID FROM GarPrint;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_daDataAdapterPrint = New _
        OleDbDataAdapter(strSQL, m_ConnectionW)

        m_recSelectPrint.Clear()
        m_daDataAdapterPrint.Fill(m_recSelectPrint)
        ' If GarPrint is empty the loop is skipped, and the "no reports" message below tests the
        ' same Rows.Count.
        If m_recSelectPrint.Rows.Count > 0 Then

            intRecPay2 = m_recSelectPrint.Rows.Count - 1
            ' From here m_recSelectPrint is only read, never refilled, so its row count still
            ' describes GarPrint when the loop ends.
            For intCounter2 = 0 To intRecPay2

                strDebtorNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("IdNumber").ToString)
                strAccountNumber = Trim(m_recSelectPrint.Rows(intCounter2).Item("AccountNumber").ToString)
                ' strOnlineID comes from the GarPrint row and filters the Payment1, Payment2 and
                ' Judgment reads and stamps their work rows. The Garnishees and Debtors reads use
                ' p_strOnlineID(p_shoDataBase) instead.
                strOnlineID = Trim(m_recSelectPrint.Rows(intCounter2).Item("OnlineID").ToString)

                ' The statement type decides whether the id must exist in Garnishees or in Debtors
                ' before the account's current figures are copied.
                If m_shoWhichStatement = 1 Then
                    strSQL = "SELECT IdNumber FROM Garnishees"
                    strSQL = strSQL & " WHERE IdNumber = '" & strDebtorNumber & "'"
                    ' *************************************************************
                    ' ONLINE EDITION!  Only extract these fields for one debtor company.
                    ' ONLINE EDITION - SOH
                    ' *************************************************************
                    If p_shoDataBase > 1 Then
                        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    End If
                Else
                    strSQL = "SELECT IdNumber FROM Debtors"
                    strSQL = strSQL & " WHERE IdNumber = '" & strDebtorNumber & "'"
                    ' *************************************************************
                    ' ONLINE EDITION!  Only extract these fields for one debtor company.
                    ' ONLINE EDITION - SOH
                    ' *************************************************************
                    If p_shoDataBase > 1 Then
                        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    End If
                End If
                ' *************************************************************
                ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                ' ONLINE EDITION - SOH
                ' *************************************************************
                Select Case p_shoDataBase
                    ' The existence query runs on the same source connection as the collection
                    ' passes.
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed _
                        Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapterGar = New OleDbDataAdapter(strSQL, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed _
                        Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterGar = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed _
                        Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterGar = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed _
                        Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterGar = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed _
                        Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterGar = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select
                ' *************************************************************
                ' END OF ONLINE EDITION - EOH
                ' *************************************************************

                m_recSelectGar.Clear()
                ' m_recSelectGar is cleared first so a previous account's match cannot satisfy
                ' this check.
                m_daDataAdapterGar.Fill(m_recSelectGar)
                ' Only the current-balance and slot copy depends on this match. The payment
                ' history, judgment and address steps below run for every GarPrint row.
                If m_recSelectGar.Rows.Count > 0 Then

                    ' Blanking here makes the Payment1 work row empty for an account that has no
                    ' Payment1 source row.
                    strCurrentPrincipal = ""
                    strCurrentInterest = ""
                    strCurrentRecoveryFees = ""
                    strCurrentOJCFees = ""
                    strCurrentCourtCosts = ""
                    strCurrentBalance = ""
                    strPerDiem = ""

                    ' get the last payments
                    strSQL = "SELECT Payment1.* FROM Payment1"
                    ' Payment1 is read by account, not by id, so every debtor on the same account
                    ' sees the same figures.
                    strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                    ' *************************************************************
                    ' ONLINE EDITION!  Only extract these fields for one debtor company.
                    ' ONLINE EDITION - SOH
                    ' *************************************************************
                    If p_shoDataBase > 1 Then
                        ' The filter uses the OnlineID stored in GarPrint for this row.
                        strSQL = strSQL & " AND OnlineID = '" & strOnlineID & "';"
                    End If
                    ' ********************************************************************
                    ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                    ' ONLINE EDITION - SOH
                    ' ********************************************************************
                    Select Case p_shoDataBase
                        ' Case 1 closes the statement for the local database.
                        Case 1
                            strSQL = strSQL & ";"
                            If m_Connection.State = ConnectionState.Closed _
                            Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_Connection)
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed _
                            Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed _
                            Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed _
                            Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed _
                            Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                    End Select
                    ' ********************************************************************
                    ' END OF ONLINE EDITION - EOH
                    ' ********************************************************************

                    m_recSelectPay.Clear()
                    ' m_recSelectPay is shared with the Payment2 history read below and is cleared
                    ' before each Fill.
                    m_daDataAdapterPay.Fill(m_recSelectPay)
                    ' Only row 0 is read. If an account has several Payment1 rows, the rest are
                    ' ignored.
                    If m_recSelectPay.Rows.Count > 0 Then

                        ' **************************
                        ' MOST RECENT PAYMENT DEBTOR
                        ' **************************

                        strLastDate(2) = Trim(m_recSelectPay.Rows(0).Item("LastDate2").ToString)
                        ' Dates are kept as trimmed text and inserted into Payment2 as quoted
                        ' strings.
                        strLastDate(3) = Trim(m_recSelectPay.Rows(0).Item("LastDate3").ToString)
                        strLastDate(4) = Trim(m_recSelectPay.Rows(0).Item("LastDate4").ToString)
                        strLastDate(5) = Trim(m_recSelectPay.Rows(0).Item("LastDate5").ToString)

                        ' FormatCurrency converts each field to a number and formats it with the
                        ' current culture's currency symbol and two decimals. An empty field,
                        ' which is what a DBNull becomes after ToString, cannot be converted, and
                        ' the exception leaves the method through the Finally block.
                        strLastPayment(2) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastPayment2").ToString))
                        strLastPayment(3) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastPayment3").ToString))
                        strLastPayment(4) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastPayment4").ToString))
                        strLastPayment(5) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastPayment5").ToString))

                        strLastRebate(2) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastRebate2").ToString))
                        strLastRebate(3) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastRebate3").ToString))
                        strLastRebate(4) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastRebate4").ToString))
                        strLastRebate(5) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastRebate5").ToString))

                        strLastRecoveryFees(2) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastRecoveryFees2").ToString))
                        strLastRecoveryFees(3) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastRecoveryFees3").ToString))
                        strLastRecoveryFees(4) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastRecoveryFees4").ToString))
                        strLastRecoveryFees(5) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastRecoveryFees5").ToString))

                        strLastCreditorFees(2) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastCreditorFees2").ToString))
                        strLastCreditorFees(3) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastCreditorFees3").ToString))
                        strLastCreditorFees(4) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastCreditorFees4").ToString))
                        strLastCreditorFees(5) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastCreditorFees5").ToString))

                        strLastCourtCosts(2) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastCourtCosts2").ToString))
                        strLastCourtCosts(3) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastCourtCosts3").ToString))
                        strLastCourtCosts(4) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastCourtCosts4").ToString))
                        strLastCourtCosts(5) = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("LastCourtCosts5").ToString))

                        ' Formatting as currency and converting back with CDec rounds each
                        ' AppInterest value to currency precision before it is written out.
                        decAppInterest(2) = CDec(FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("AppInterest2").ToString)))
                        decAppInterest(3) = CDec(FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("AppInterest3").ToString)))
                        decAppInterest(4) = CDec(FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("AppInterest4").ToString)))
                        decAppInterest(5) = CDec(FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("AppInterest5").ToString)))

                        ' These formatted totals go into the Payment1 work row built after this
                        ' block.
                        strCurrentPrincipal = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("CurrentPrincipal").ToString))
                        strCurrentInterest = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("CurrentInterest").ToString))
                        strCurrentRecoveryFees = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("CurrentRecoveryFees").ToString))
                        strCurrentOJCFees = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("CurrentOJCFees").ToString))
                        strCurrentCourtCosts = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("CurrentCourtCosts").ToString))
                        strCurrentBalance = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("CurrentBalance").ToString))
                        strPerDiem = FormatCurrency(Trim(m_recSelectPay.Rows(0).Item("PerDiem").ToString))

                        ' Slots 2 to 5 are walked in order. For example, if only LastPayment2 and
                        ' LastPayment4 are non-zero, exactly two Payment2 rows are inserted, one
                        ' for each of those slots.
                        intHowMany = 2
                        Do Until intHowMany > 5
                            ' A slot is copied only when its formatted payment differs from the
                            ' literal "$0.00". This relies on FormatCurrency producing that exact
                            ' text for zero under the current culture.
                            If strLastPayment(intHowMany) <> "$0.00" Then
                                ' Each non-zero slot becomes a Payment2 work row with Tagged set
                                ' to '1'. All values, including the currency strings, are written
                                ' as quoted text.
                                strSQL = "INSERT INTO payment2 (AccountNumber, PaymentDate,"
                                strSQL = strSQL & " Payment, Rebate, Recovery_Fees, OJC_Fees,"
                                strSQL = strSQL & " Court_Costs, AppInterest, Tagged, OnlineID)"
                                strSQL = strSQL & " VALUES ('" & strAccountNumber & "', '"
                                strSQL = strSQL & strLastDate(intHowMany) & "', '"
                                strSQL = strSQL & strLastPayment(intHowMany) & "', '"
                                strSQL = strSQL & strLastRebate(intHowMany) & "', '"
                                strSQL = strSQL & strLastRecoveryFees(intHowMany) & "', '"
                                strSQL = strSQL & strLastCreditorFees(intHowMany) & "', '"
                                strSQL = strSQL & strLastCourtCosts(intHowMany) & "', '"
                                ' The Decimal is turned into text by concatenation, which uses the
                                ' current culture's decimal separator.
                                strSQL = strSQL & decAppInterest(intHowMany) & "', "
                                strSQL = strSQL & "'1', '"
                                strSQL = strSQL & strOnlineID & "');"
                                If m_ConnectionW.State = ConnectionState.Closed _
                                Or m_ConnectionW.State = ConnectionState.Broken Then
                                    GetConnectionW()
                                End If
                                m_commandW.CommandText = strSQL
                                ' Slot rows go through m_commandW into the work database, not
                                ' through the source connection.
                                m_commandW.ExecuteNonQuery()
                                Application.DoEvents()
                            End If
                            intHowMany = intHowMany + 1
                        Loop

                    End If

                    ' This insert runs for every account that passed the existence check, whether
                    ' or not a Payment1 row was found, so the report always has a Payment1 work
                    ' row for it.
                    strSQL = "INSERT INTO payment1 (AccountNumber,"
                    strSQL = strSQL & " CurrentPrincipal, CurrentInterest, CurrentRecoveryFees, CurrentOJCFees,"
                    strSQL = strSQL & " CurrentCourtCosts, CurrentBalance, PerDiem, OnlineID"
                    strSQL = strSQL & ") VALUES ("
                    strSQL = strSQL & "'" & strAccountNumber & "'"
                    strSQL = strSQL & ", '" & strCurrentPrincipal & "'"
                    strSQL = strSQL & ", '" & strCurrentInterest & "'"
                    strSQL = strSQL & ", '" & strCurrentRecoveryFees & "'"
                    strSQL = strSQL & ", '" & strCurrentOJCFees & "'"
                    strSQL = strSQL & ", '" & strCurrentCourtCosts & "'"
                    strSQL = strSQL & ", '" & strCurrentBalance & "'"
                    strSQL = strSQL & ", '" & strPerDiem & "'"
                    strSQL = strSQL & ", '" & strOnlineID & "'"
                    strSQL = strSQL & ");"
                    If m_ConnectionW.State = ConnectionState.Closed _
                    Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    m_commandW.CommandText = strSQL
                    m_commandW.ExecuteNonQuery()
                    Application.DoEvents()

                End If

                ' GRAB THE PAYMENT INFO FOR THIS DEBTOR NOW
                strSQL = "SELECT PaymentDate, Payment, Rebate, AppInterest,"
                ' The full Payment2 history for the account is read from the source connection and
                ' copied row by row into the work Payment2 table.
                strSQL = strSQL & " Recovery_Fees, OJC_Fees, Court_Costs"
                strSQL = strSQL & " FROM Payment2 WHERE AccountNumber = '" & strAccountNumber & "'"
                ' *************************************************************
                ' ONLINE EDITION!  Only extract these fields for one debtor company.
                ' ONLINE EDITION - SOH
                ' *************************************************************
                If p_shoDataBase > 1 Then
                    ' Filtered by the GarPrint row's OnlineID for the online databases.
                    strSQL = strSQL & " AND OnlineID = '" & strOnlineID & "';"
                End If
                ' *************************************************************
                ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                ' ONLINE EDITION - SOH
                ' *************************************************************
                Select Case p_shoDataBase
                    ' Case 1 closes the statement for the local database.
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed _
                        Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed _
                        Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed _
                        Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed _
                        Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed _
                        Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterPay = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select
                ' *************************************************************
                ' END OF ONLINE EDITION - EOH
                ' *************************************************************


                m_recSelectPay.Clear()
                ' m_recSelectPay is reused here after the Payment1 read, so it is cleared first.
                m_daDataAdapterPay.Fill(m_recSelectPay)
                If m_recSelectPay.Rows.Count > 0 Then

                    intHowMany2 = m_recSelectPay.Rows.Count - 1
                    ' Every history row is copied, with no date filter, so the statement shows the
                    ' account's whole Payment2 history.
                    For intHowManyX = 0 To intHowMany2

                        ' PaymentDate is written back as the text ToString produced, which follows
                        ' the current culture's date format.
                        strPaymentDate = Trim(m_recSelectPay.Rows(intHowManyX).Item("PaymentDate").ToString)
                        strPayment2 = FormatCurrency(Trim(m_recSelectPay.Rows(intHowManyX).Item("Payment").ToString))
                        strRebate2 = FormatCurrency(Trim(m_recSelectPay.Rows(intHowManyX).Item("Rebate").ToString))
                        ' strCCFees2 carries the AppInterest value and is written to the
                        ' AppInterest column in the insert below.
                        strCCFees2 = FormatCurrency(Trim(m_recSelectPay.Rows(intHowManyX).Item("AppInterest").ToString))
                        strRecoveryFees2 = FormatCurrency(Trim(m_recSelectPay.Rows(intHowManyX).Item("Recovery_Fees").ToString))
                        strOJCFees2 = FormatCurrency(Trim(m_recSelectPay.Rows(intHowManyX).Item("OJC_Fees").ToString))
                        strCourtCosts2 = FormatCurrency(Trim(m_recSelectPay.Rows(intHowManyX).Item("Court_Costs").ToString))

                        ' History rows carry no Tagged value, unlike the slot rows inserted above.
                        strSQL = "INSERT INTO Payment2 ("
                        strSQL = strSQL & "AccountNumber, PaymentDate, Payment,"
                        strSQL = strSQL & " Rebate, AppInterest, Recovery_Fees,"
                        strSQL = strSQL & " OJC_Fees, Court_Costs, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & strAccountNumber & "'"
                        strSQL = strSQL & ", '" & strPaymentDate & "'"
                        strSQL = strSQL & ", '" & strPayment2 & "'"
                        strSQL = strSQL & ", '" & strRebate2 & "'"
                        strSQL = strSQL & ", '" & strCCFees2 & "'"
                        strSQL = strSQL & ", '" & strRecoveryFees2 & "'"
                        strSQL = strSQL & ", '" & strOJCFees2 & "'"
                        strSQL = strSQL & ", '" & strCourtCosts2 & "'"
                        strSQL = strSQL & ", '" & strOnlineID & "');"
                        If m_ConnectionW.State = ConnectionState.Closed _
                        Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_commandW.CommandText = strSQL
                        m_commandW.ExecuteNonQuery()
                        Application.DoEvents()

                    Next intHowManyX

                End If

                ' GRAB THE JUDGMENT INFO FOR THIS DEBTOR NOW
                strSQL = "SELECT Casenumber, JD_Agreement_Name, Amount, AwardDate,"
                ' Judgment details are read by account and copied once per statement.
                strSQL = strSQL & " InterestDate, APR, CourtCost, OJCFees"
                strSQL = strSQL & " FROM Judgment WHERE AccountNumber = '" & strAccountNumber & "'"
                ' *************************************************************
                ' ONLINE EDITION!  Only extract these fields for one debtor company.
                ' ONLINE EDITION - SOH
                ' *************************************************************
                If p_shoDataBase > 1 Then
                    ' Filtered by the GarPrint row's OnlineID for the online databases.
                    strSQL = strSQL & " AND OnlineID = '" & strOnlineID & "';"
                End If
                ' *************************************************************
                ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                ' ONLINE EDITION - SOH
                ' *************************************************************
                Select Case p_shoDataBase
                    ' Case 1 closes the statement for the local database.
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed _
                        Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapterA = New OleDbDataAdapter(strSQL, m_Connection)
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed _
                        Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterA = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed _
                        Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterA = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed _
                        Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterA = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed _
                        Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterA = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select
                ' *************************************************************
                ' END OF ONLINE EDITION - EOH
                ' *************************************************************

                m_recSelectA.Clear()
                ' m_recSelectA is cleared first so an account with no judgment gets no row from
                ' the previous account.
                m_daDataAdapterA.Fill(m_recSelectA)
                If m_recSelectA.Rows.Count > 0 Then

                    ' Only the first judgment row for the account is used.
                    strCaseNumber = Trim(m_recSelectA.Rows(0).Item("Casenumber").ToString)
                    strJDAgreementName = Trim(m_recSelectA.Rows(0).Item("JD_Agreement_Name").ToString)
                    ' Amount, CourtCost and OJCFees must be numeric text, or FormatCurrency raises
                    ' an exception.
                    strAmount = FormatCurrency(Trim(m_recSelectA.Rows(0).Item("Amount").ToString))
                    strAwardDate = Trim(m_recSelectA.Rows(0).Item("AwardDate").ToString)
                    strInterestDate = Trim(m_recSelectA.Rows(0).Item("InterestDate").ToString)
                    strAPR = Trim(m_recSelectA.Rows(0).Item("APR").ToString)
                    strCourtCosts = FormatCurrency(Trim(m_recSelectA.Rows(0).Item("CourtCost").ToString))
                    strOJCFees = FormatCurrency(Trim(m_recSelectA.Rows(0).Item("OJCFees").ToString))

                    ' Get around the apostrophe problem
                    stringTemp = strJDAgreementName
                    ' Each apostrophe is doubled so the name can sit inside a quoted SQL literal.
                    ' For example, Smith's Agreement becomes Smith''s Agreement, which the
                    ' database stores as Smith's Agreement. The result is the same as the Replace
                    ' calls used for the account and case numbers.
                    If InStr(stringTemp, "'") > 0 Then
                        stringNew = ""
                        charpos = Len(stringTemp)
                        For intLoop = 1 To charpos
                            CharTemp = Mid(stringTemp, intLoop, 1)
                            If CharTemp = "'" Then
                                stringNew = stringNew & "'"
                            End If
                            stringNew = stringNew & CharTemp
                        Next intLoop
                        strJDAgreementName = stringNew
                    End If

                    strSQL = "INSERT INTO Judgment ("
                    strSQL = strSQL & "AccountNumber, Casenumber, JD_Agreement_Name,"
                    strSQL = strSQL & " Amount, AwardDate, InterestDate,"
                    strSQL = strSQL & " APR, CourtCost, OJCFees, OnlineID"
                    strSQL = strSQL & ") VALUES ("
                    ' Replace doubles apostrophes in the account, case number and APR, matching
                    ' what the character loop does for the agreement name.
                    strSQL = strSQL & "'" & Replace(strAccountNumber, "'", "''") & "'"
                    strSQL = strSQL & ", '" & Replace(strCaseNumber, "'", "''") & "'"
                    strSQL = strSQL & ", '" & strJDAgreementName & "'"
                    strSQL = strSQL & ", '" & strAmount & "'"
                    ' Award and interest dates are inserted as the text read from the source.
                    strSQL = strSQL & ", '" & strAwardDate & "'"
                    strSQL = strSQL & ", '" & strInterestDate & "'"
                    strSQL = strSQL & ", '" & Replace(strAPR, "'", "''") & "'"
                    strSQL = strSQL & ", '" & strCourtCosts & "'"
                    strSQL = strSQL & ", '" & strOJCFees & "'"
                    strSQL = strSQL & ", '" & strOnlineID & "');"
                    If m_ConnectionW.State = ConnectionState.Closed _
                    Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    m_commandW.CommandText = strSQL
                    m_commandW.ExecuteNonQuery()
                    Application.DoEvents()

                End If

                ' shoCounter is reset for each account, so printing depends only on whether this
                ' account's address was found.
                shoCounter = 0

                ' ************************
                ' GRAB THE GARNISHEE INFO
                ' ************************
                If m_shoWhichStatement = 1 Then
                    ' For garnishee statements the name and address come from the source
                    ' Garnishees row for this id.
                    strSQL = "SELECT FullName, Address1, Address2 FROM Garnishees"
                    strSQL = strSQL & " WHERE IdNumber = '" & strDebtorNumber & "'"
                    ' *************************************************************
                    ' ONLINE EDITION!  Only extract these fields for one debtor company.
                    ' *************************************************************
                    If p_shoDataBase > 1 Then
                        ' The online filter here uses p_strOnlineID(p_shoDataBase), not the
                        ' GarPrint row's value.
                        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    End If
                    ' *************************************************************
                    ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                    ' *************************************************************
                    Select Case p_shoDataBase
                        ' Case 1 closes the statement for the local database.
                        Case 1
                            strSQL = strSQL & ";"
                            If m_Connection.State = ConnectionState.Closed _
                            Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_daDataAdapterG = New OleDbDataAdapter(strSQL, m_Connection)
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed _
                            Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_daDataAdapterG = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed _
                            Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_daDataAdapterG = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed _
                            Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_daDataAdapterG = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed _
                            Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_daDataAdapterG = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                    End Select
                    ' *************************************************************
                    ' END OF ONLINE EDITION - EOH
                    ' *************************************************************

                    m_recSelectG.Clear()
                    ' m_recSelectG is cleared before Fill so a previous garnishee cannot be
                    ' reused.
                    m_daDataAdapterG.Fill(m_recSelectG)
                    If m_recSelectG.Rows.Count > 0 Then

                        ' Finding the garnishee is what allows the report to print for this
                        ' account.
                        shoCounter = 1
                        strFullName = Trim(m_recSelectG.Rows(0).Item("FullName").ToString)
                        strAddress1 = Trim(m_recSelectG.Rows(0).Item("Address1").ToString)
                        strAddress2 = Trim(m_recSelectG.Rows(0).Item("Address2").ToString)

                        ' Get around the apostrophe problem
                        stringTemp = strFullName
                        ' Apostrophes in the full name are doubled for the SQL literal, as for the
                        ' agreement name.
                        If InStr(stringTemp, "'") > 0 Then
                            stringNew = ""
                            charpos = Len(stringTemp)
                            For intLoop = 1 To charpos
                                CharTemp = Mid(stringTemp, intLoop, 1)
                                If CharTemp = "'" Then
                                    stringNew = stringNew & "'"
                                End If
                                stringNew = stringNew & CharTemp
                            Next intLoop
                            strFullName = stringNew
                        End If

                        ' Get around the apostrophe problem
                        stringTemp = strAddress1
                        ' Same doubling for the first address line.
                        If InStr(stringTemp, "'") > 0 Then
                            stringNew = ""
                            charpos = Len(stringTemp)
                            For intLoop = 1 To charpos
                                CharTemp = Mid(stringTemp, intLoop, 1)
                                If CharTemp = "'" Then
                                    stringNew = stringNew & "'"
                                End If
                                stringNew = stringNew & CharTemp
                            Next intLoop
                            strAddress1 = stringNew
                        End If

                        ' Get around the apostrophe problem
                        stringTemp = strAddress2
                        ' Same doubling for the second address line.
                        If InStr(stringTemp, "'") > 0 Then
                            stringNew = ""
                            charpos = Len(stringTemp)
                            For intLoop = 1 To charpos
                                CharTemp = Mid(stringTemp, intLoop, 1)
                                If CharTemp = "'" Then
                                    stringNew = stringNew & "'"
                                End If
                                stringNew = stringNew & CharTemp
                            Next intLoop
                            strAddress2 = stringNew
                        End If

                        ' Garnishee work rows are not deleted per account, so they accumulate for
                        ' every printed garnishee until the final cleanup.
                        strSQL = "INSERT INTO Garnishees ("
                        strSQL = strSQL & "IDNumber, FullName, Address1, Address2,"
                        strSQL = strSQL & " OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & strDebtorNumber & "'"
                        strSQL = strSQL & ", '" & strFullName & "'"
                        strSQL = strSQL & ", '" & strAddress1 & "'"
                        strSQL = strSQL & ", '" & strAddress2 & "'"
                        ' The work row is stamped with p_strOnlineID(p_shoDataBase), which is also
                        ' what MonthlyDetailTable receives before printing.
                        strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "');"
                        If m_ConnectionW.State = ConnectionState.Closed _
                        Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_commandW.CommandText = strSQL
                        m_commandW.ExecuteNonQuery()
                        Application.DoEvents()

                    End If
                End If

                ' ********************
                ' GRAB THE DEBTOR INFO
                ' ********************
                If m_shoWhichStatement = 2 Then
                    ' For debtor statements the mailing name and address come from the source
                    ' Debtors row. A statement type other than 1 or 2 copies no address, so
                    ' nothing prints.
                    strSQL = "SELECT D_MAILNAME, D_ADDRESS, D_CITY, D_State, D_Zip"
                    strSQL = strSQL & " FROM Debtors"
                    strSQL = strSQL & " WHERE IdNumber = '" & strDebtorNumber & "'"
                    ' *************************************************************
                    ' ONLINE EDITION!  Only extract these fields for one debtor company.
                    ' ONLINE EDITION - SOH
                    ' *************************************************************
                    If p_shoDataBase > 1 Then
                        ' The online filter uses p_strOnlineID(p_shoDataBase) for the Debtors
                        ' lookup.
                        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    End If
                    ' *************************************************************
                    ' ONLINE EDITION!  INDICATE WHICH DATABASE SHOULD BE OPENED
                    ' ONLINE EDITION - SOH
                    ' *************************************************************
                    Select Case p_shoDataBase
                        ' Case 1 closes the statement for the local database.
                        Case 1
                            strSQL = strSQL & ";"
                            If m_Connection.State = ConnectionState.Closed _
                            Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_daDataAdapterD = New OleDbDataAdapter(strSQL, m_Connection)
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed _
                            Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_daDataAdapterD = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed _
                            Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_daDataAdapterD = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed _
                            Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_daDataAdapterD = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed _
                            Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_daDataAdapterD = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
                    End Select
                    ' *************************************************************
                    ' END OF ONLINE EDITION - EOH
                    ' *************************************************************
                    m_recSelectD.Clear()
                    ' m_recSelectD is cleared first so only this id's address is used.
                    m_daDataAdapterD.Fill(m_recSelectD)
                    If m_recSelectD.Rows.Count > 0 Then

                        ' Finding the debtor's address is what allows the report to print for this
                        ' account.
                        shoCounter = 1
                        strDMailName = Trim(m_recSelectD.Rows(0).Item("D_MAILNAME").ToString)
                        strDAddress = Trim(m_recSelectD.Rows(0).Item("D_ADDRESS").ToString)
                        strDCity = Trim(m_recSelectD.Rows(0).Item("D_CITY").ToString)
                        strDState = Trim(m_recSelectD.Rows(0).Item("D_State").ToString)
                        strDZip = Trim(m_recSelectD.Rows(0).Item("D_Zip").ToString)

                        ' Get around the apostrophe problem
                        stringTemp = strDMailName
                        ' Each of the five address fields gets the same apostrophe doubling before
                        ' it is embedded in SQL.
                        If InStr(stringTemp, "'") > 0 Then
                            stringNew = ""
                            charpos = Len(stringTemp)
                            For intLoop = 1 To charpos
                                CharTemp = Mid(stringTemp, intLoop, 1)
                                If CharTemp = "'" Then
                                    stringNew = stringNew & "'"
                                End If
                                stringNew = stringNew & CharTemp
                            Next intLoop
                            strDMailName = stringNew
                        End If

                        ' Get around the apostrophe problem
                        stringTemp = strDAddress
                        ' Doubling for the street address.
                        If InStr(stringTemp, "'") > 0 Then
                            stringNew = ""
                            charpos = Len(stringTemp)
                            For intLoop = 1 To charpos
                                CharTemp = Mid(stringTemp, intLoop, 1)
                                If CharTemp = "'" Then
                                    stringNew = stringNew & "'"
                                End If
                                stringNew = stringNew & CharTemp
                            Next intLoop
                            strDAddress = stringNew
                        End If

                        ' Get around the apostrophe problem
                        stringTemp = strDCity
                        ' Doubling for the city.
                        If InStr(stringTemp, "'") > 0 Then
                            stringNew = ""
                            charpos = Len(stringTemp)
                            For intLoop = 1 To charpos
                                CharTemp = Mid(stringTemp, intLoop, 1)
                                If CharTemp = "'" Then
                                    stringNew = stringNew & "'"
                                End If
                                stringNew = stringNew & CharTemp
                            Next intLoop
                            strDCity = stringNew
                        End If

                        ' Get around the apostrophe problem
                        stringTemp = strDState
                        ' Doubling for the state.
                        If InStr(stringTemp, "'") > 0 Then
                            stringNew = ""
                            charpos = Len(stringTemp)
                            For intLoop = 1 To charpos
                                CharTemp = Mid(stringTemp, intLoop, 1)
                                If CharTemp = "'" Then
                                    stringNew = stringNew & "'"
                                End If
                                stringNew = stringNew & CharTemp
                            Next intLoop
                            strDState = stringNew
                        End If

                        ' Get around the apostrophe problem
                        stringTemp = strDZip
                        ' Doubling for the zip code.
                        If InStr(stringTemp, "'") > 0 Then
                            stringNew = ""
                            charpos = Len(stringTemp)
                            For intLoop = 1 To charpos
                                CharTemp = Mid(stringTemp, intLoop, 1)
                                If CharTemp = "'" Then
                                    stringNew = stringNew & "'"
                                End If
                                stringNew = stringNew & CharTemp
                            Next intLoop
                            strDZip = stringNew
                        End If

                        ' Debtor work rows also accumulate across accounts until the final
                        ' cleanup.
                        strSQL = "INSERT INTO Debtors ("
                        strSQL = strSQL & "IDNumber, D_MAILNAME, D_ADDRESS, D_CITY,"
                        strSQL = strSQL & " D_State, D_Zip, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & strDebtorNumber & "'"
                        strSQL = strSQL & ", '" & strDMailName & "'"
                        strSQL = strSQL & ", '" & strDAddress & "'"
                        strSQL = strSQL & ", '" & strDCity & "'"
                        strSQL = strSQL & ", '" & strDState & "'"
                        strSQL = strSQL & ", '" & strDZip & "'"
                        strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "');"
                        If m_ConnectionW.State = ConnectionState.Closed _
                        Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_commandW.CommandText = strSQL
                        m_commandW.ExecuteNonQuery()
                        Application.DoEvents()

                    End If

                End If

                ' *********************************************************
                ' NOW FILL IN THE ADDRESS FIELDS FOR THIS PARTICULAR REPORT 
                ' *********************************************************
                If shoCounter = 1 Then
                    ' With no WHERE clause this writes the current account, id and OnlineID into
                    ' every MonthlyDetailTable row, so the report finds this account however many
                    ' rows the table holds.
                    strSQL = "UPDATE MonthlyDetailTable SET AccountNumber = '"
                    strSQL = strSQL & strAccountNumber & "', IDNumber = '" & strDebtorNumber & "'"
                    strSQL = strSQL & ", OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    If m_ConnectionW.State = ConnectionState.Closed _
                    Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    m_commandW.CommandText = strSQL
                    m_commandW.ExecuteNonQuery()
                    Application.DoEvents()

Jump1:
                    ' intX grows by one on each pass through the label and is checked against 50
                    ' just below.
                    intX = intX + 1
                    ' This update changes no data. It sets AccountNumber to its own value and is
                    ' run only for the number of rows it reports as matched.
                    strSQL = "UPDATE MonthlyDetailTable"
                    strSQL = strSQL & " SET AccountNumber = '" & strAccountNumber & "'"
                    strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                    ' Unlike the source queries, this always adds the OnlineID clause, including
                    ' for database 1, and compares it with the value just written by the update
                    ' above.
                    strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    If m_ConnectionW.State = ConnectionState.Closed _
                    Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    m_commandW.CommandText = strSQL
                    ' ExecuteNonQuery returns the matched row count, which decides whether to
                    ' print or to retry.
                    intRowsUpdated = m_commandW.ExecuteNonQuery()
                    ' The report prints once the check matches exactly one row, or once intX
                    ' exceeds 50. For example, if MonthlyDetailTable holds two rows, every check
                    ' returns 2, so with intX starting at 0 the loop runs until intX reaches 51
                    ' and then prints anyway.
                    If intX > 50 Or intRowsUpdated = 1 Then
                        Try
                            ' Assigning FileName loads the report each time. It has to print now,
                            ' because the work tables are cleared for this account immediately
                            ' afterwards.
                            reportDocument1.FileName = strReportPath
                            ' Prints one copy, collated. Start and end pages of 0 ask for all
                            ' pages.
                            reportDocument1.PrintToPrinter(1, True, 0, 0)
                        Catch ex As Exception
                            ' A print failure is reported and the loop continues with the next
                            ' account. The work tables are still reset below.
                            MsgBox("There was a problem printing your statement!", vbCritical)
                        End Try
                    Else
                        GoTo Jump1
                    End If

                    ' Blanking the keys straight after printing keeps this account from appearing
                    ' in a later account's report.
                    strSQL = "UPDATE MonthlyDetailTable SET AccountNumber = '', IDNumber = ''"
                    strSQL = strSQL & ", OnlineID = '';"
                    If m_ConnectionW.State = ConnectionState.Closed _
                    Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    m_commandW.CommandText = strSQL
                    m_commandW.ExecuteNonQuery()
                    Application.DoEvents()
                    ' The progress panel is hidden and the timer stopped after the first account
                    ' that prints.
                    Panel2.Visible = False
                    Timer4.Enabled = False
                End If

                ' *********************************************************
                ' NOW RESET THE APPROPIATE TABLES TO CLEAR OUT THE DATA
                ' *********************************************************
                strSQL = "DELETE Payment1.* FROM Payment1;"
                ' Per-account cleanup empties Payment1, Judgment and Payment2 so the next account
                ' starts from empty tables. Garnishees, Debtors and GarPrint are left to the final
                ' cleanup.
                If m_ConnectionW.State = ConnectionState.Closed _
                Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()
                Application.DoEvents()

                strSQL = "DELETE Judgment.* FROM Judgment;"
                If m_ConnectionW.State = ConnectionState.Closed _
                Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()
                Application.DoEvents()

                strSQL = "DELETE Payment2.* FROM Payment2;"
                If m_ConnectionW.State = ConnectionState.Closed _
                Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()
                Application.DoEvents()

                ' MonthlyDetailTable keys are blanked again here so they are cleared even for an
                ' account that did not print.
                strSQL = "UPDATE MonthlyDetailTable SET AccountNumber = '', IDNumber = ''"
                strSQL = strSQL & ", OnlineID = '';"
                If m_ConnectionW.State = ConnectionState.Closed _
                Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = strSQL
                m_commandW.ExecuteNonQuery()
                Application.DoEvents()

            Next intCounter2

        End If

        ' GarPrint can be empty even after the earlier check passed. For example, if every paying
        ' row had an empty id and DebtorIndex had no match, shoReportCounter is 1 but nothing was
        ' inserted.
        If m_recSelectPrint.Rows.Count = 0 Then
            Panel2.Visible = False
            Timer4.Enabled = False
            Cursor.Current = Cursors.Default

            If m_shoWhichStatement = 1 Then
                MsgBox("There are no Garnishee reports to print!", vbCritical)
            Else
                MsgBox("There are no Debtor reports to print!", vbCritical)
            End If

        End If

        ' End the printing of all reports

        ' Now get rid of work tables
        strSQL = "DELETE GarPrint.* FROM GarPrint;"
        ' The final cleanup empties every work table and blanks MonthlyDetailTable so the next
        ' run, or another report, starts from a clean state.
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        strSQL = "DELETE Payment1.* FROM Payment1;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        strSQL = "DELETE Debtors.* FROM Debtors;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        ' Garnishees and Debtors are emptied only here, since their rows are kept for the whole
        ' run.
        strSQL = "DELETE Garnishees.* FROM Garnishees;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        Application.DoEvents()

        strSQL = "DELETE Judgment.* FROM Judgment;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        strSQL = "DELETE Payment2.* FROM Payment2;"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        Application.DoEvents()

        ' The keys are blanked here as on every other exit from the account loop.
        strSQL = "UPDATE MonthlyDetailTable SET AccountNumber = '', IDNumber = ''"
        strSQL = strSQL & ", OnlineID = '';"
        If m_ConnectionW.State = ConnectionState.Closed _
        Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Application.DoEvents()

        ' Turn the cursor back to normal
        Cursor.Current = Cursors.Default


        Finally
        ' Set the default printer back to the original setting made on the printer
        objNetwork.SetDefaultPrinter(m_strOldPrinter)

        ' This is still inside the Finally block with the printer restore, so the panel, timer,
        ' buttons and cursor are reset whether the method finished, returned early inside the Try,
        ' or threw.
        Panel2.Visible = False
        Timer4.Enabled = False

        ' Re-enabling the buttons here covers the paths that end by an exception, which skip the
        ' EnableButtons calls made before the early exits.
        EnableButtons()
        Cursor.Current = Cursors.Default
        End Try

    End Sub


End Class
