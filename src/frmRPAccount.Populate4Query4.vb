Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies data from source database p_shoDataBase into the working database on m_ConnectionW,
    ''' in three stages. First the creditor m_strCreditorID. Then every judgment naming that
    ''' creditor as CreditorID or CreditorID2, plus the Payment1 rows of each judgment actually
    ''' inserted. Last, the Payment2 rows of the current account m_strAccountNumber. Source 1 uses
    ''' m_Connection and is not filtered by OnlineID. Sources 2 to 5 use m_ConnectionDB2 to
    ''' m_ConnectionDB5, need p_shoHasInternet to be nonzero, and only read rows whose OnlineID
    ''' equals p_strOnlineID(p_shoDataBase).
    ''' </summary>
    Private Sub Populate4Query4()

        ' One string holds every statement in turn. Each stage starts it with a plain assignment,
        ' never an append, so no text from the previous statement carries into the next one.
        Dim strSQL As String
        ' shoLoop1 drives both the creditor loop and the judgment loop. The two loops run one
        ' after the other and are never nested, so they can share the counter.
        Dim shoLoop1 As Short
        ' shoLoop2 walks the Payment1 rows of one judgment while shoLoop1 is still inside the
        ' judgment loop, so it has to be a separate counter.
        Dim shoLoop2 As Short
        ' shoLoop3 walks the Payment2 rows in the last stage.
        Dim shoLoop3 As Short

        ' Holds the trimmed AccountNumber of the judgment row being processed. It keys the
        ' duplicate check, the Payment1 read, and both the Judgment and Payment1 inserts. The
        ' Payment2 stage uses the form's m_strAccountNumber instead.
        Dim strACCOUNTNUMBER As String
        ' Set from IDNumber for each creditor row, then reset from the judgment row's CreditorID
        ' before each judgment insert. Its value only matters right before the insert that uses
        ' it.
        Dim strCreditorID As String
        ' Holds the judgment row's CreditorID2 text. A null column reads as empty text through
        ' ToString and takes the same path as an empty one, which is the direct insert. Any other
        ' text takes the duplicate-check path.
        Dim strCreditorID2 As String
        Dim shoAddToPayments As Short
        ' Per-row flag that is either 0 or 1. Only the value 1 lets a judgment and its Payment1
        ' rows be written.
        Dim shoInsertJudgment As Short
        ' The judgment fields from here to strMy_Fee are assigned only inside the insert branch. A
        ' judgment skipped as a duplicate therefore leaves the previous inserted judgment's values
        ' in them, and those values are not used.
        Dim strAmount As String
        Dim strAwardDate As String
        Dim strInterestDate As String
        Dim strAPR As String
        Dim strCourtCost As String
        Dim strOJCFees As String
        Dim strJC_Fee As String
        Dim strMy_Fee As String
        ' The Payment1 amounts from here to strOweTotal2 all get the "$0.00" default when empty.
        ' strPerDiem, strInterestStartDate and the five strLastDate values do not get it and are
        ' handled separately.
        Dim strCurrentPrincipal As String
        Dim strCurrentInterest As String
        Dim strCurrentRecoveryFees As String
        Dim strCurrentOJCFees As String
        Dim strCurrentCourtCosts As String
        Dim strCurrentBalance As String
        Dim strPerDiem As String
        Dim strInterestStartDate As String
        Dim strLastDate1 As String
        Dim strLastDate2 As String
        Dim strLastDate3 As String
        Dim strLastDate4 As String
        Dim strLastDate5 As String
        Dim strLastPayment1 As String
        Dim strLastPayment2 As String
        Dim strLastPayment3 As String
        Dim strLastPayment4 As String
        Dim strLastPayment5 As String
        Dim strLastRebate1 As String
        Dim strLastRebate2 As String
        Dim strLastRebate3 As String
        Dim strLastRebate4 As String
        Dim strLastRebate5 As String
        Dim strLastRecoveryFees1 As String
        Dim strLastRecoveryFees2 As String
        Dim strLastRecoveryFees3 As String
        Dim strLastRecoveryFees4 As String
        Dim strLastRecoveryFees5 As String
        Dim strLastCreditorFees1 As String
        Dim strLastCreditorFees2 As String
        Dim strLastCreditorFees3 As String
        Dim strLastCreditorFees4 As String
        Dim strLastCreditorFees5 As String
        Dim strLastCourtCosts1 As String
        Dim strLastCourtCosts2 As String
        Dim strLastCourtCosts3 As String
        Dim strLastCourtCosts4 As String
        Dim strLastCourtCosts5 As String
        Dim strLastInterestOwed As String
        Dim strLastPrincipalOwed As String
        Dim strLastCourtOwed As String
        Dim strSavedPayments As String
        Dim strSavedRebates As String
        Dim strSavedRecoveryFees As String
        Dim strSavedCreditorFees As String
        Dim strSavedCourtCosts As String
        Dim strSavedInterest As String
        Dim strOwePrincipal As String
        Dim strOweFees As String
        Dim strOweCosts As String
        Dim strOweTotal As String
        Dim strPaidPrincipal As String
        Dim strPaidFees As String
        Dim strPaidCosts As String
        Dim strPaidTotal As String
        Dim strOwePrincipal2 As String
        Dim strOweFees2 As String
        Dim strOweCosts2 As String
        Dim strOweTotal2 As String
        ' An empty ClosedDate or SatisfiedDate becomes a Null literal in the Judgment insert. A
        ' non-empty one is bound as a parameter.
        Dim strClosedDate As String
        Dim strSatisfiedDate As String
        Dim strUserDefined1 As String
        Dim strUserDefined2 As String
        Dim strUserDefined3 As String
        Dim strPurged As String
        Dim strSolicitation As String
        Dim strAccountStatus As String
        Dim strAccountType As String
        ' The three percent values go to the Judgment insert as trimmed text, with no numeric
        ' conversion and no default.
        Dim strPercentPrincipal As String
        Dim strPercentCreditorFees As String
        Dim strPercentCourtCosts As String
        ' The Payment2 fields from here to strCourtCosts are read for each Payment2 row.
        ' PaymentDate goes through CDate and the six amounts go through CDec, each only when it is
        ' non-empty.
        Dim strPaymentDate As String
        Dim strPayment As String
        Dim strRebate As String
        Dim strAppInterest As String
        Dim strRecoveryFee As String
        Dim strOJC_Fees As String
        Dim strCourtCosts As String
        ' Positional value list for the Judgment, Payment1 and Payment2 inserts. Every insert
        ' creates a new list, so values of the previous row never end up in the next statement.
        Dim lstValues As System.Collections.Generic.List(Of Object)

        ' Online sources 2 to 5 are only read when CheckInternet leaves p_shoHasInternet nonzero.
        ' The timer is off during the check and is turned back on only when the connection is
        ' present. After an early exit it stays off.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                Exit Sub
            End If
            TimerInternet.Enabled = True
        End If

        ' Creditors.* returns every column, but only IDNumber and the thirteen C_ columns are read
        ' below, each by name. Extra source columns are ignored, while a missing one makes
        ' DataRow.Item throw.
        strSQL = "SELECT Creditors.* FROM Creditors WHERE IDNumber = ?"
        ' Sources 2 to 5 add a second placeholder for OnlineID, ending the statement there. Source
        ' 1 gets its terminator in its own case below, so it has one placeholder and one bound
        ' value.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = ?;"
        End If
        ' p_shoDataBase must be 1 to 5. No other value creates a new adapter, so the parameter and
        ' Fill lines below would act on whatever adapter was already assigned.
        Select Case p_shoDataBase
            ' For source 1 the final text is "SELECT Creditors.* FROM Creditors WHERE IDNumber =
            ' ?;". For source 3 it is the same text with " AND OnlineID = ?;" where the lone ";"
            ' would be.
            Case 1
                strSQL = strSQL & ";"

                ' Only Closed and Broken trigger a reconnect. Any other state, such as Open, keeps
                ' the existing connection. The same test is repeated before every read and write
                ' in this procedure.
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If

                ' A new adapter is built for every read, so its SelectCommand starts with an empty
                ' parameter list. If the previous adapter were kept, the earlier read's bound
                ' values would sit ahead of the new ones and shift every positional match.
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            ' Cases 2 to 5 differ only in the connection field and its reconnect routine. The
            ' OnlineID placeholder was already appended above, so they add no terminator. The same
            ' five-way block appears for the creditor, judgment, Payment1 and Payment2 reads, so a
            ' change to one source's wiring has to be made in all four.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If

                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If

                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If

                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If

                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select

        ' Values must be bound in placeholder order. The creditor ID fills the IDNumber
        ' placeholder first, and for sources 2 to 5 the OnlineID fills the second.
        m_daDataAdapterPrint.SelectCommand.Parameters.AddWithValue("?", m_strCreditorID)
        If p_shoDataBase > 1 Then
            ' p_strOnlineID is indexed by the source number, so source 4 filters on
            ' p_strOnlineID(4).
            m_daDataAdapterPrint.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        End If

        ' Fill adds rows to what the table already holds. Without this Clear, rows from an earlier
        ' query would be processed and inserted again.
        m_recSelectPrint.Clear()
        ' Fill opens a closed connection by itself and returns it to its earlier state. A failed
        ' query throws, and nothing in this procedure catches it, so the copy stops before any
        ' insert of this stage.
        m_daDataAdapterPrint.Fill(m_recSelectPrint)

        ' An empty result skips straight to the judgment stage. No creditor row is written, but
        ' judgments naming the creditor are still read and copied.
        If m_recSelectPrint.Rows.Count > 0 Then
            ' Loop counters are Short, so a result of more than 32,768 rows cannot be walked;
            ' converting the upper bound throws OverflowException.
            For shoLoop1 = 0 To m_recSelectPrint.Rows.Count - 1
                ' The query already filtered on m_strCreditorID, so IDNumber normally matches it.
                ' The trimmed row value is what gets inserted, so surrounding spaces in the source
                ' value are not written.
                strCreditorID = Trim(m_recSelectPrint.Rows(shoLoop1).Item("IDNumber").ToString)

                ' These form fields are overwritten for every creditor row, so after the loop they
                ' hold the last row's values. A null column becomes empty text through ToString
                ' before Trim.
                m_strC_CreditorsIDName = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_CreditorsIDName").ToString)
                m_strC_PrimaryLastName = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryLastName").ToString)
                m_strC_PrimaryFirstName = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryFirstName").ToString)
                m_strC_PrimaryMailname = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryMailname").ToString)
                m_strC_PrimaryMailname2 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryMailname2").ToString)
                m_strC_PrimaryEmail = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryEmail").ToString)
                m_strC_PrimaryPhone1 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryPhone1").ToString)
                m_strC_PrimaryPhone2 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryPhone2").ToString)
                m_strC_PrimaryAddress1 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryAddress1").ToString)
                m_strC_PrimaryAddress2 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryAddress2").ToString)
                m_strC_PrimaryCity = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryCity").ToString)
                m_strC_PrimaryState = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryState").ToString)
                m_strC_PrimaryZip = Trim(m_recSelectPrint.Rows(shoLoop1).Item("C_PrimaryZip").ToString)

                ' Called after the m_strC_ members hold this row's values and before the insert
                ' uses them.
                CheckCreditor()

                ' Fifteen columns: IDNumber, the thirteen C_ columns and OnlineID, in the same
                ' order as the arguments passed to ExecuteCommandW below.
                strSQL = "INSERT INTO Creditors ("
                strSQL = strSQL & "IDNumber, C_CreditorsIDName, C_PrimaryLastName,"
                strSQL = strSQL & " C_PrimaryFirstName, C_PrimaryMailname,"
                strSQL = strSQL & " C_PrimaryMailname2, C_PrimaryEmail,"
                strSQL = strSQL & " C_PrimaryPhone1, C_PrimaryPhone2,"
                strSQL = strSQL & " C_PrimaryAddress1, C_PrimaryAddress2,"
                strSQL = strSQL & " C_PrimaryCity, C_PrimaryState, C_PrimaryZip,"
                strSQL = strSQL & " OnlineID"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);"

                ' The working connection is reopened when closed or broken before every write,
                ' because each stage may run after a long read.
                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                ' The 15 values are passed one by one in the column order of the statement.
                ' OnlineID always gets p_strOnlineID(p_shoDataBase), including for source 1.
                ExecuteCommandW(strSQL, strCreditorID, Me.m_strC_CreditorsIDName, Me.m_strC_PrimaryLastName,
                    Me.m_strC_PrimaryFirstName, Me.m_strC_PrimaryMailname, Me.m_strC_PrimaryMailname2,
                    Me.m_strC_PrimaryEmail, Me.m_strC_PrimaryPhone1, Me.m_strC_PrimaryPhone2,
                    Me.m_strC_PrimaryAddress1, Me.m_strC_PrimaryAddress2, Me.m_strC_PrimaryCity,
                    Me.m_strC_PrimaryState, Me.m_strC_PrimaryZip, p_strOnlineID(p_shoDataBase))

            Next shoLoop1
        End If

        ' p_shoHasInternet is checked again between stages. An online copy therefore stops at a
        ' stage boundary, never inside a single insert, and earlier stages are not undone.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Exit Sub
        End If

        ' The parentheses keep the OR together. Without them, " AND OnlineID = ?" would bind only
        ' to CreditorID2, because AND takes precedence over OR. Rows matching on CreditorID would
        ' then be read for every OnlineID.
        strSQL = "SELECT Judgment.* FROM Judgment WHERE (CreditorID = ?"
        strSQL = strSQL & " OR CreditorID2 = ?)"
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = ?;"
        End If
        ' This read uses the same source selection as the creditor read. The adapter field gets a
        ' new adapter, so none of the creditor query's parameters survive.
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL & ";"

                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If

                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If

                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If

                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If

                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If

                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select

        ' The creditor ID is bound twice because CreditorID and CreditorID2 each have their own
        ' positional "?".
        m_daDataAdapterPrint.SelectCommand.Parameters.AddWithValue("?", m_strCreditorID)
        m_daDataAdapterPrint.SelectCommand.Parameters.AddWithValue("?", m_strCreditorID)
        If p_shoDataBase > 1 Then
            ' For sources 2 to 5 this third value fills the OnlineID placeholder after the two
            ' creditor ID values. For source 1 only the two creditor ID values are bound.
            m_daDataAdapterPrint.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        End If

        ' The creditor rows are cleared here before the judgment rows are loaded into the same
        ' table.
        m_recSelectPrint.Clear()
        m_daDataAdapterPrint.Fill(m_recSelectPrint)

        If m_recSelectPrint.Rows.Count > 0 Then
            For shoLoop1 = 0 To m_recSelectPrint.Rows.Count - 1
                ' Both flags are reset for every judgment row. A judgment is inserted when it has
                ' no CreditorID2. It is also inserted when it has one but the working database
                ' does not yet hold that AccountNumber under this OnlineID. A judgment shared by
                ' two creditors is therefore copied only once, whichever creditor is copied first.
                shoInsertJudgment = 0
                shoAddToPayments = 0

                ' The trimmed account number is used in the duplicate check and is also the value
                ' written. A source value with leading spaces is therefore checked and stored
                ' without them.
                strACCOUNTNUMBER = Trim(m_recSelectPrint.Rows(shoLoop1).Item("AccountNumber").ToString)
                strCreditorID2 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("CreditorID2").ToString)
                If strCreditorID2 = "" Then
                    shoInsertJudgment = 1
                End If
                ' Any non-empty text compares greater than "". This branch is therefore exactly
                ' the complement of the check above.
                If strCreditorID2 > "" Then
                    shoAddToPayments = 1
                    ' This exit leaves the whole procedure. Judgments later in the list and the
                    ' Payment2 stage are not copied.
                    If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                        Exit Sub
                    End If

                    ' The duplicate check reads the working database through m_ConnectionW, not
                    ' the source connection, because it looks for a Judgment row that an earlier
                    ' copy already wrote there.
                    strSQL = "SELECT AccountNumber FROM Judgment"
                    strSQL = strSQL & " WHERE AccountNumber = ?"
                    ' The duplicate check always filters by OnlineID, even for source 1. This
                    ' matches the OnlineID value every insert here writes.
                    strSQL = strSQL & " AND OnlineID = ?;"

                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    ' The duplicate check uses its own adapter and table, m_daDataAdapterJudge and
                    ' m_recSelectJudge, for the same reason: m_recSelectPrint must keep the
                    ' judgment rows being looped over.
                    m_daDataAdapterJudge = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionW)
                    ' Binding order is the account number, then the OnlineID, matching the two
                    ' placeholders.
                    m_daDataAdapterJudge.SelectCommand.Parameters.AddWithValue("?", strACCOUNTNUMBER)
                    m_daDataAdapterJudge.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))

                    ' Clearing drops the rows left by the previous judgment's check. Without it, a
                    ' leftover row would make Rows.Count nonzero and skip an account that is not
                    ' in the working database yet.
                    m_recSelectJudge.Clear()
                    m_daDataAdapterJudge.Fill(m_recSelectJudge)

                    ' Zero rows means the account is not yet in the working database, so it is
                    ' copied. One or more rows means it is skipped together with its Payment1
                    ' rows.
                    If m_recSelectJudge.Rows.Count = 0 Then
                        shoInsertJudgment = 1
                    End If
                End If

                ' Payment1 rows are copied only for judgments inserted here. A judgment skipped as
                ' a duplicate does not get its payment summary added a second time.
                If shoInsertJudgment = 1 Then

                    ' strCreditorID is overwritten here with the judgment row's CreditorID. That
                    ' value is what goes into the CreditorID column, not the ID of the creditor
                    ' row copied earlier.
                    strCreditorID = Trim(m_recSelectPrint.Rows(shoLoop1).Item("CreditorID").ToString)
                    m_strCaseNumber = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Casenumber").ToString)
                    m_strJC_Agreement_Name = Trim(m_recSelectPrint.Rows(shoLoop1).Item("JC_Agreement_Name").ToString)
                    m_strJD_Agreement_Name = Trim(m_recSelectPrint.Rows(shoLoop1).Item("JD_Agreement_Name").ToString)
                    m_strPNAMELINE1 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("PNameLine1").ToString)
                    m_strPNAMELINE2 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("PNameLine2").ToString)
                    m_strPNAMELINE3 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("PNameLine3").ToString)
                    m_strPLAIN1ADDRESS = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Plain1Address").ToString)
                    m_strPLAIN2ADDRESS = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Plain2Address").ToString)
                    m_strPLAIN3ADDRESS = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Plain3Address").ToString)
                    m_strDNAMELINE1 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("DNameLine1").ToString)
                    m_strDNAMELINE2 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("DNameLine2").ToString)
                    m_strDNAMELINE3 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("DNameLine3").ToString)
                    m_strDEF1ADDRESS = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Def1Address").ToString)
                    m_strDEF2ADDRESS = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Def2Address").ToString)
                    m_strDEF3ADDRESS = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Def3Address").ToString)
                    m_strCOURT = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Court").ToString)
                    m_strCourtAddress = Trim(m_recSelectPrint.Rows(shoLoop1).Item("CourtAddress").ToString)
                    m_strCOUNTY_PREFIX = Trim(m_recSelectPrint.Rows(shoLoop1).Item("County_Prefix").ToString)
                    m_strCOUNTY_POSTFIX = Trim(m_recSelectPrint.Rows(shoLoop1).Item("County_Postfix").ToString)
                    m_strCOUNTY = Trim(m_recSelectPrint.Rows(shoLoop1).Item("County").ToString)
                    m_strSTATE = Trim(m_recSelectPrint.Rows(shoLoop1).Item("State").ToString)
                    strAmount = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Amount").ToString)
                    strAwardDate = Trim(m_recSelectPrint.Rows(shoLoop1).Item("AwardDate").ToString)
                    strInterestDate = Trim(m_recSelectPrint.Rows(shoLoop1).Item("InterestDate").ToString)
                    strAPR = Trim(m_recSelectPrint.Rows(shoLoop1).Item("APR").ToString)
                    strCourtCost = Trim(m_recSelectPrint.Rows(shoLoop1).Item("CourtCost").ToString)
                    strOJCFees = Trim(m_recSelectPrint.Rows(shoLoop1).Item("OJCFees").ToString)
                    strJC_Fee = Trim(m_recSelectPrint.Rows(shoLoop1).Item("JC_Fee").ToString)
                    strMy_Fee = Trim(m_recSelectPrint.Rows(shoLoop1).Item("My_Fee").ToString)
                    ' ClosedDate and SatisfiedDate are not converted with CDate here. A non-empty
                    ' one is bound as its trimmed text, unlike the Payment1 dates further down.
                    strClosedDate = Trim(m_recSelectPrint.Rows(shoLoop1).Item("ClosedDate").ToString)
                    strSatisfiedDate = Trim(m_recSelectPrint.Rows(shoLoop1).Item("SatisfiedDate").ToString)
                    m_strReasonForClose = Trim(m_recSelectPrint.Rows(shoLoop1).Item("ReasonForClose").ToString)
                    strUserDefined1 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("UserDefined1").ToString)
                    strUserDefined2 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("UserDefined2").ToString)
                    strUserDefined3 = Trim(m_recSelectPrint.Rows(shoLoop1).Item("UserDefined3").ToString)
                    strPurged = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Purged").ToString)
                    strSolicitation = Trim(m_recSelectPrint.Rows(shoLoop1).Item("Solicitation").ToString)
                    strAccountType = Trim(m_recSelectPrint.Rows(shoLoop1).Item("AccountType").ToString)
                    strAccountStatus = Trim(m_recSelectPrint.Rows(shoLoop1).Item("AccountStatus").ToString)
                    ' The percent values get no default. An empty one is bound as an empty string.
                    strPercentPrincipal = Trim(m_recSelectPrint.Rows(shoLoop1).Item("PercentPrincipal").ToString)
                    strPercentCreditorFees = Trim(m_recSelectPrint.Rows(shoLoop1).Item("PercentCreditorFees").ToString)
                    strPercentCourtCosts = Trim(m_recSelectPrint.Rows(shoLoop1).Item("PercentCourtCosts").ToString)


                    ' Called after the judgment members hold this row's values and before the
                    ' insert statement is built.
                    CheckAccount()
                    ' The column order decides the value order. The first 35 columns take
                    ' lstValues as first built. Then come ClosedDate, SatisfiedDate and
                    ' ReasonForClose, the five boolean literals, and the last six parameters.
                    strSQL = "INSERT INTO Judgment ("
                    strSQL = strSQL & "AccountNumber, Casenumber, JC_Agreement_Name,"
                    strSQL = strSQL & " JD_Agreement_Name, PNameLine1, PNameLine2,"
                    strSQL = strSQL & " PNameLine3, Plain1Address, Plain2Address,"
                    strSQL = strSQL & " Plain3Address, DNameLine1, DNameLine2,"
                    strSQL = strSQL & " DNameLine3, Def1Address, Def2Address,"
                    strSQL = strSQL & " Def3Address, Court, CourtUpperCase, CourtAddress,"
                    strSQL = strSQL & " County_Prefix, County_Postfix, County,"
                    strSQL = strSQL & " CountyUpperCase, State, StateUpperCase, Amount,"
                    strSQL = strSQL & " AwardDate, InterestDate, APR, CourtCost,"
                    strSQL = strSQL & " OJCFees, JC_Fee, My_Fee, CreditorID, CreditorID2,"
                    strSQL = strSQL & " ClosedDate, SatisfiedDate, ReasonForClose,"
                    strSQL = strSQL & " UserDefined1, UserDefined2, UserDefined3,"
                    strSQL = strSQL & " Purged, Solicitation, AccountType, AccountStatus,"
                    strSQL = strSQL & " PercentPrincipal, PercentCreditorFees,"
                    strSQL = strSQL & " PercentCourtCosts, OnlineID"
                    strSQL = strSQL & ") VALUES ("
                    ' Amount, CourtCost and OJCFees go through CDec with no empty default, so each
                    ' must hold a number or the row fails with an exception. AwardDate,
                    ' InterestDate, APR and the two fee fields are passed as the trimmed text.
                    lstValues = New System.Collections.Generic.List(Of Object)(New Object() {
                        strACCOUNTNUMBER, Me.m_strCaseNumber, Me.m_strJC_Agreement_Name,
                        Me.m_strJD_Agreement_Name, Me.m_strPNAMELINE1, Me.m_strPNAMELINE2,
                        Me.m_strPNAMELINE3, Me.m_strPLAIN1ADDRESS, Me.m_strPLAIN2ADDRESS,
                        Me.m_strPLAIN3ADDRESS, Me.m_strDNAMELINE1, Me.m_strDNAMELINE2,
                        Me.m_strDNAMELINE3, Me.m_strDEF1ADDRESS, Me.m_strDEF2ADDRESS,
                        Me.m_strDEF3ADDRESS, Me.m_strCOURT, UCase(Me.m_strCOURT), Me.m_strCourtAddress,
                        Me.m_strCOUNTY_PREFIX, Me.m_strCOUNTY_POSTFIX, Me.m_strCOUNTY,
                        UCase(Me.m_strCOUNTY), Me.m_strSTATE, UCase(Me.m_strSTATE), CDec(strAmount),
                        strAwardDate, strInterestDate, strAPR, CDec(strCourtCost),
                        CDec(strOJCFees), strJC_Fee, strMy_Fee, strCreditorID, strCreditorID2})
                    ' 35 placeholders, one for each value in lstValues above, covering the columns
                    ' from AccountNumber to CreditorID2 in the listed order.
                    strSQL = strSQL & "?, ?, ?, ?, ?, ?, ?"
                    strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?"
                    strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?"
                    strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?"
                    ' After these five lines the text holds exactly 35 placeholders, matching the
                    ' 35 values in lstValues. Every later "?" is paired with its own Add or
                    ' AddRange.
                    strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?"
                    ' An empty date is written as a Null literal and adds no value. A value is
                    ' added only when a "?" is added, which keeps the positional list aligned with
                    ' the placeholders.
                    If strClosedDate > "" Then
                        ' Example: with ClosedDate filled and SatisfiedDate empty, the statement
                        ' ends with 43 placeholders and lstValues with 43 values. The other six of
                        ' the 49 columns are filled by one Null and five True/False literals.
                        strSQL = strSQL & ", ?"
                        lstValues.Add(strClosedDate)
                    Else
                        ' The Null literal fills the ClosedDate column without consuming a value,
                        ' so lstValues stays in step with the placeholders.
                        strSQL = strSQL & ", Null"
                    End If
                    If strSatisfiedDate > "" Then
                        strSQL = strSQL & ", ?"
                        lstValues.Add(strSatisfiedDate)
                    Else
                        strSQL = strSQL & ", Null"
                    End If
                    ' ReasonForClose is always a parameter. An empty reason is therefore stored as
                    ' empty text, not as Null like an empty date.
                    strSQL = strSQL & ", ?"
                    lstValues.Add(m_strReasonForClose)
                    ' These five columns are written as True or False literals, not as parameters.
                    ' Only text equal to "true" in any letter case gives True. Empty or any other
                    ' text gives False.
                    If UCase(strUserDefined1) = "TRUE" Then
                        ' The literal is part of the statement text itself, so this column never
                        ' takes a value from lstValues.
                        strSQL = strSQL & ", True"
                    Else
                        strSQL = strSQL & ", False"
                    End If
                    ' A Boolean source column reads as "True" or "False" through ToString, so its
                    ' value carries over unchanged. Text such as "1", "Yes" or an empty field
                    ' gives False.
                    If UCase(strUserDefined2) = "TRUE" Then
                        strSQL = strSQL & ", True"
                    Else
                        strSQL = strSQL & ", False"
                    End If
                    If UCase(strUserDefined3) = "TRUE" Then
                        strSQL = strSQL & ", True"
                    Else
                        strSQL = strSQL & ", False"
                    End If
                    If UCase(strPurged) = "TRUE" Then
                        strSQL = strSQL & ", True"
                    Else
                        strSQL = strSQL & ", False"
                    End If
                    If UCase(strSolicitation) = "TRUE" Then
                        strSQL = strSQL & ", True"
                    Else
                        strSQL = strSQL & ", False"
                    End If
                    ' The last six placeholders take AccountType through PercentCourtCosts and
                    ' OnlineID. This gives 49 columns in all, matching the column list.
                    strSQL = strSQL & ", ?, ?, ?, ?, ?, ?);"
                    ' These six values must follow the order AccountType, AccountStatus,
                    ' PercentPrincipal, PercentCreditorFees, PercentCourtCosts, OnlineID, which is
                    ' how the column list ends.
                    lstValues.AddRange(New Object() {
                        strAccountType, strAccountStatus, strPercentPrincipal,
                        strPercentCreditorFees, strPercentCourtCosts, p_strOnlineID(p_shoDataBase)})

                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    ' A failed insert throws out of this procedure. This judgment's Payment1 rows
                    ' and all later judgments and stages are then not copied, and rows already
                    ' written stay in place.
                    ExecuteCommandW(strSQL, lstValues.ToArray())

                    ' This check sits between inserting a judgment and reading its Payment1 rows.
                    ' An exit here leaves that judgment without its payment summary.
                    If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                        Exit Sub
                    End If

                    ' Payment1 rows are matched on the judgment's trimmed account number. For
                    ' source 1 there is no OnlineID condition, so rows with that account number
                    ' are read whatever their OnlineID.
                    strSQL = "SELECT Payment1.* FROM Payment1 WHERE AccountNumber = ?"
                    If p_shoDataBase > 1 Then
                        strSQL = strSQL & " AND OnlineID = ?;"
                    End If
                    Select Case p_shoDataBase
                        Case 1
                            strSQL = strSQL & ";"

                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If

                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If

                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If

                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If

                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If

                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                    End Select

                    ' The account number fills the first placeholder. The OnlineID, for sources 2
                    ' to 5, fills the second.
                    m_daDataAdapterP.SelectCommand.Parameters.AddWithValue("?", strACCOUNTNUMBER)
                    If p_shoDataBase > 1 Then
                        m_daDataAdapterP.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
                    End If

                    ' Payment1 rows go into m_recSelectP and m_daDataAdapterP, not the Print pair,
                    ' because this runs inside the loop over m_recSelectPrint. Clearing or
                    ' refilling m_recSelectPrint here would change the rows that loop is still
                    ' walking through.
                    m_recSelectP.Clear()
                    ' m_recSelectP is refilled for each inserted judgment. The Clear above drops
                    ' the previous judgment's Payment1 rows. Otherwise those rows would be
                    ' inserted again under this judgment's account, because the insert writes
                    ' strACCOUNTNUMBER, not each row's own AccountNumber column.
                    m_daDataAdapterP.Fill(m_recSelectP)

                    If m_recSelectP.Rows.Count > 0 Then
                        ' Each Payment1 row of the judgment becomes its own insert, so several
                        ' source rows for one account give several rows in the working table.
                        For shoLoop2 = 0 To m_recSelectP.Rows.Count - 1
                            strCurrentPrincipal = Trim(m_recSelectP.Rows(shoLoop2).Item("CurrentPrincipal").ToString)
                            strCurrentInterest = Trim(m_recSelectP.Rows(shoLoop2).Item("CurrentInterest").ToString)
                            strCurrentRecoveryFees = Trim(m_recSelectP.Rows(shoLoop2).Item("CurrentRecoveryFees").ToString)
                            strCurrentOJCFees = Trim(m_recSelectP.Rows(shoLoop2).Item("CurrentOJCFees").ToString)
                            strCurrentCourtCosts = Trim(m_recSelectP.Rows(shoLoop2).Item("CurrentCourtCosts").ToString)
                            strCurrentBalance = Trim(m_recSelectP.Rows(shoLoop2).Item("CurrentBalance").ToString)
                            ' PerDiem and InterestStartDate get neither the "$0.00" default nor a
                            ' conversion. An empty one is bound as empty text.
                            strPerDiem = Trim(m_recSelectP.Rows(shoLoop2).Item("PerDiem").ToString)
                            strInterestStartDate = Trim(m_recSelectP.Rows(shoLoop2).Item("InterestStartDate").ToString)
                            ' The LastDate values stay as text here. They are converted with CDate
                            ' only when non-empty, further down.
                            strLastDate1 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastDate1").ToString)
                            strLastDate2 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastDate2").ToString)
                            strLastDate3 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastDate3").ToString)
                            strLastDate4 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastDate4").ToString)
                            strLastDate5 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastDate5").ToString)
                            strLastPayment1 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastPayment1").ToString)
                            strLastPayment2 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastPayment2").ToString)
                            strLastPayment3 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastPayment3").ToString)
                            strLastPayment4 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastPayment4").ToString)
                            strLastPayment5 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastPayment5").ToString)
                            strLastRebate1 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRebate1").ToString)
                            strLastRebate2 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRebate2").ToString)
                            strLastRebate3 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRebate3").ToString)
                            strLastRebate4 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRebate4").ToString)
                            strLastRebate5 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRebate5").ToString)
                            strLastRecoveryFees1 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRecoveryFees1").ToString)
                            strLastRecoveryFees2 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRecoveryFees2").ToString)
                            strLastRecoveryFees3 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRecoveryFees3").ToString)
                            strLastRecoveryFees4 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRecoveryFees4").ToString)
                            strLastRecoveryFees5 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastRecoveryFees5").ToString)
                            strLastCreditorFees1 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCreditorFees1").ToString)
                            strLastCreditorFees2 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCreditorFees2").ToString)
                            strLastCreditorFees3 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCreditorFees3").ToString)
                            strLastCreditorFees4 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCreditorFees4").ToString)
                            strLastCreditorFees5 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCreditorFees5").ToString)
                            strLastCourtCosts1 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCourtCosts1").ToString)
                            strLastCourtCosts2 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCourtCosts2").ToString)
                            strLastCourtCosts3 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCourtCosts3").ToString)
                            strLastCourtCosts4 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCourtCosts4").ToString)
                            strLastCourtCosts5 = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCourtCosts5").ToString)
                            strLastInterestOwed = Trim(m_recSelectP.Rows(shoLoop2).Item("LastInterestOwed").ToString)
                            strLastPrincipalOwed = Trim(m_recSelectP.Rows(shoLoop2).Item("LastPrincipalOwed").ToString)
                            strLastCourtOwed = Trim(m_recSelectP.Rows(shoLoop2).Item("LastCourtOwed").ToString)
                            strSavedPayments = Trim(m_recSelectP.Rows(shoLoop2).Item("SavedPayments").ToString)
                            strSavedRebates = Trim(m_recSelectP.Rows(shoLoop2).Item("SavedRebates").ToString)
                            strSavedRecoveryFees = Trim(m_recSelectP.Rows(shoLoop2).Item("SavedRecoveryFees").ToString)
                            strSavedCreditorFees = Trim(m_recSelectP.Rows(shoLoop2).Item("SavedCreditorFees").ToString)
                            strSavedCourtCosts = Trim(m_recSelectP.Rows(shoLoop2).Item("SavedCourtCosts").ToString)
                            strSavedInterest = Trim(m_recSelectP.Rows(shoLoop2).Item("SavedInterest").ToString)
                            strOwePrincipal = Trim(m_recSelectP.Rows(shoLoop2).Item("OwePrincipal").ToString)
                            strOweFees = Trim(m_recSelectP.Rows(shoLoop2).Item("OweFees").ToString)
                            strOweCosts = Trim(m_recSelectP.Rows(shoLoop2).Item("OweCosts").ToString)
                            strOweTotal = Trim(m_recSelectP.Rows(shoLoop2).Item("OweTotal").ToString)
                            strPaidPrincipal = Trim(m_recSelectP.Rows(shoLoop2).Item("PaidPrincipal").ToString)
                            strPaidFees = Trim(m_recSelectP.Rows(shoLoop2).Item("PaidFees").ToString)
                            strPaidCosts = Trim(m_recSelectP.Rows(shoLoop2).Item("PaidCosts").ToString)
                            strPaidTotal = Trim(m_recSelectP.Rows(shoLoop2).Item("PaidTotal").ToString)
                            strOwePrincipal2 = Trim(m_recSelectP.Rows(shoLoop2).Item("OwePrincipal2").ToString)
                            strOweFees2 = Trim(m_recSelectP.Rows(shoLoop2).Item("OweFees2").ToString)
                            strOweCosts2 = Trim(m_recSelectP.Rows(shoLoop2).Item("OweCosts2").ToString)
                            strOweTotal2 = Trim(m_recSelectP.Rows(shoLoop2).Item("OweTotal2").ToString)

                            ' Every one of these amounts is later passed through CDec, and CDec of
                            ' an empty string throws. An empty source field therefore becomes
                            ' "$0.00", which CDec reads as 0 when the current culture's currency
                            ' format is used.
                            If strCurrentPrincipal = "" Then
                                ' Example: a row with an empty CurrentPrincipal and a
                                ' CurrentInterest of "12.50" inserts 0 and 12.5, the second parsed
                                ' with the current culture's number format.
                                strCurrentPrincipal = "$0.00"
                            End If
                            If strCurrentInterest = "" Then
                                strCurrentInterest = "$0.00"
                            End If
                            If strCurrentRecoveryFees = "" Then
                                strCurrentRecoveryFees = "$0.00"
                            End If
                            If strCurrentOJCFees = "" Then
                                strCurrentOJCFees = "$0.00"
                            End If
                            If strCurrentCourtCosts = "" Then
                                strCurrentCourtCosts = "$0.00"
                            End If
                            If strCurrentBalance = "" Then
                                strCurrentBalance = "$0.00"
                            End If
                            ' The same default covers every LastPayment, LastRebate,
                            ' LastRecoveryFees, LastCreditorFees and LastCourtCosts slot, one to
                            ' five. All 25 of them therefore reach CDec holding a value.
                            If strLastPayment1 = "" Then
                                strLastPayment1 = "$0.00"
                            End If
                            If strLastPayment2 = "" Then
                                strLastPayment2 = "$0.00"
                            End If
                            If strLastPayment3 = "" Then
                                strLastPayment3 = "$0.00"
                            End If
                            If strLastPayment4 = "" Then
                                strLastPayment4 = "$0.00"
                            End If
                            If strLastPayment5 = "" Then
                                strLastPayment5 = "$0.00"
                            End If
                            If strLastRebate1 = "" Then
                                strLastRebate1 = "$0.00"
                            End If
                            If strLastRebate2 = "" Then
                                strLastRebate2 = "$0.00"
                            End If
                            If strLastRebate3 = "" Then
                                strLastRebate3 = "$0.00"
                            End If
                            If strLastRebate4 = "" Then
                                strLastRebate4 = "$0.00"
                            End If
                            If strLastRebate5 = "" Then
                                strLastRebate5 = "$0.00"
                            End If

                            If strLastRecoveryFees1 = "" Then
                                strLastRecoveryFees1 = "$0.00"
                            End If
                            If strLastRecoveryFees2 = "" Then
                                strLastRecoveryFees2 = "$0.00"
                            End If
                            If strLastRecoveryFees3 = "" Then
                                strLastRecoveryFees3 = "$0.00"
                            End If
                            If strLastRecoveryFees4 = "" Then
                                strLastRecoveryFees4 = "$0.00"
                            End If
                            If strLastRecoveryFees5 = "" Then
                                strLastRecoveryFees5 = "$0.00"
                            End If
                            If strLastCreditorFees1 = "" Then
                                strLastCreditorFees1 = "$0.00"
                            End If
                            If strLastCreditorFees2 = "" Then
                                strLastCreditorFees2 = "$0.00"
                            End If
                            If strLastCreditorFees3 = "" Then
                                strLastCreditorFees3 = "$0.00"
                            End If
                            If strLastCreditorFees4 = "" Then
                                strLastCreditorFees4 = "$0.00"
                            End If
                            If strLastCreditorFees5 = "" Then
                                strLastCreditorFees5 = "$0.00"
                            End If
                            If strLastCourtCosts1 = "" Then
                                strLastCourtCosts1 = "$0.00"
                            End If
                            If strLastCourtCosts2 = "" Then
                                strLastCourtCosts2 = "$0.00"
                            End If
                            If strLastCourtCosts3 = "" Then
                                strLastCourtCosts3 = "$0.00"
                            End If
                            If strLastCourtCosts4 = "" Then
                                strLastCourtCosts4 = "$0.00"
                            End If
                            If strLastCourtCosts5 = "" Then
                                strLastCourtCosts5 = "$0.00"
                            End If
                            ' Counting the six Current values, the 25 Last slots and the owed,
                            ' saved, owe, paid and second-owe totals from here on, 52 fields get
                            ' this default. The same 52 go through CDec in the insert.
                            If strLastInterestOwed = "" Then
                                strLastInterestOwed = "$0.00"
                            End If
                            If strLastPrincipalOwed = "" Then
                                strLastPrincipalOwed = "$0.00"
                            End If
                            If strLastCourtOwed = "" Then
                                strLastCourtOwed = "$0.00"
                            End If
                            If strSavedPayments = "" Then
                                strSavedPayments = "$0.00"
                            End If
                            If strSavedRebates = "" Then
                                strSavedRebates = "$0.00"
                            End If
                            If strSavedRecoveryFees = "" Then
                                strSavedRecoveryFees = "$0.00"
                            End If
                            If strSavedCreditorFees = "" Then
                                strSavedCreditorFees = "$0.00"
                            End If
                            If strSavedCourtCosts = "" Then
                                strSavedCourtCosts = "$0.00"
                            End If
                            If strSavedInterest = "" Then
                                strSavedInterest = "$0.00"
                            End If
                            If strOwePrincipal = "" Then
                                strOwePrincipal = "$0.00"
                            End If
                            If strOweFees = "" Then
                                strOweFees = "$0.00"
                            End If
                            If strOweCosts = "" Then
                                strOweCosts = "$0.00"
                            End If
                            If strOweTotal = "" Then
                                strOweTotal = "$0.00"
                            End If
                            If strPaidPrincipal = "" Then
                                strPaidPrincipal = "$0.00"
                            End If
                            If strPaidFees = "" Then
                                strPaidFees = "$0.00"
                            End If
                            If strPaidCosts = "" Then
                                strPaidCosts = "$0.00"
                            End If
                            If strPaidTotal = "" Then
                                strPaidTotal = "$0.00"
                            End If
                            If strOwePrincipal2 = "" Then
                                strOwePrincipal2 = "$0.00"
                            End If
                            If strOweFees2 = "" Then
                                strOweFees2 = "$0.00"
                            End If
                            If strOweCosts2 = "" Then
                                strOweCosts2 = "$0.00"
                            End If
                            If strOweTotal2 = "" Then
                                strOweTotal2 = "$0.00"
                            End If

                            ' Seventy-six columns: nine leading ones, the five LastDate columns,
                            ' then 62 more. With all dates present the statement binds 76 values.
                            ' Each empty date lowers both the placeholder count and the value
                            ' count by one, so two empty dates give 74 of each.
                            strSQL = "INSERT INTO Payment1 ("
                            strSQL = strSQL & "AccountNumber, CurrentPrincipal,"
                            strSQL = strSQL & " CurrentInterest, CurrentRecoveryFees,"
                            strSQL = strSQL & " CurrentOJCFees, CurrentCourtCosts,"
                            strSQL = strSQL & " CurrentBalance, PerDiem, InterestStartDate,"
                            strSQL = strSQL & " LastDate1, LastDate2, LastDate3, LastDate4,"
                            strSQL = strSQL & " LastDate5, LastPayment1, LastPayment2,"
                            strSQL = strSQL & " LastPayment3, LastPayment4, LastPayment5,"
                            strSQL = strSQL & " LastRebate1, LastRebate2, LastRebate3,"
                            strSQL = strSQL & " LastRebate4, LastRebate5, LastRecoveryFees1,"
                            strSQL = strSQL & " LastRecoveryFees2, LastRecoveryFees3, LastRecoveryFees4,"
                            strSQL = strSQL & " LastRecoveryFees5, LastCreditorFees1, LastCreditorFees2,"
                            strSQL = strSQL & " LastCreditorFees3, LastCreditorFees4, LastCreditorFees5,"
                            strSQL = strSQL & " LastCourtCosts1, LastCourtCosts2, LastCourtCosts3,"
                            strSQL = strSQL & " LastCourtCosts4, LastCourtCosts5, LastInterestOwed,"
                            strSQL = strSQL & " LastPrincipalOwed, LastCourtOwed, SavedPayments,"
                            strSQL = strSQL & " SavedRebates, SavedRecoveryFees, SavedCreditorFees,"
                            strSQL = strSQL & " SavedCourtCosts, SavedInterest, OwePrincipal,"
                            strSQL = strSQL & " OweFees, OweCosts, OweTotal, PaidPrincipal,"
                            strSQL = strSQL & " PaidFees, PaidCosts, PaidTotal,"
                            strSQL = strSQL & " OnlineID, OwePrincipal2, OweFees2,"
                            strSQL = strSQL & " OweCosts2, OweTotal2, GrossInterest,"
                            strSQL = strSQL & " InterestPaid2Date, TotalPayments,"
                            strSQL = strSQL & " CostsFeesExpenses, AdjCostsFeesExpenses,"
                            strSQL = strSQL & " CostsExpenses, AdjCostsExpenses,"
                            strSQL = strSQL & " OwedCostsFeesExpenses, AdjOwedCostsFeesExpenses,"
                            strSQL = strSQL & " OwedCostsExpenses, AdjOwedCostsExpenses,"
                            strSQL = strSQL & " PaidCostsFeesExpenses, AdjPaidCostsFeesExpenses,"
                            strSQL = strSQL & " PaidCostsExpenses, AdjPaidCostsExpenses"
                            strSQL = strSQL & ") VALUES ("
                            lstValues = New System.Collections.Generic.List(Of Object)(New Object() {
                                strACCOUNTNUMBER, CDec(strCurrentPrincipal), CDec(strCurrentInterest),
                                CDec(strCurrentRecoveryFees), CDec(strCurrentOJCFees), CDec(strCurrentCourtCosts),
                                CDec(strCurrentBalance), strPerDiem, strInterestStartDate})
                            ' Nine placeholders for AccountNumber through InterestStartDate.
                            ' PerDiem and InterestStartDate are passed as text, and only the five
                            ' money values before them go through CDec.
                            strSQL = strSQL & "?, ?, ?, ?, ?, ?, ?, ?, ?"
                            ' Each LastDate that is present must be text CDate can read. An empty
                            ' one becomes NULL and adds no value.
                            If strLastDate1 > "" Then
                                ' A present LastDate is converted here and bound as a Date rather
                                ' than text. Text CDate cannot read throws and stops the whole
                                ' copy.
                                strSQL = strSQL & ", ?"
                                lstValues.Add(CDate(strLastDate1))
                            Else
                                strSQL = strSQL & ", NULL"
                            End If
                            If strLastDate2 > "" Then
                                strSQL = strSQL & ", ?"
                                lstValues.Add(CDate(strLastDate2))
                            Else
                                strSQL = strSQL & ", NULL"
                            End If
                            If strLastDate3 > "" Then
                                strSQL = strSQL & ", ?"
                                lstValues.Add(CDate(strLastDate3))
                            Else
                                strSQL = strSQL & ", NULL"
                            End If
                            If strLastDate4 > "" Then
                                strSQL = strSQL & ", ?"
                                lstValues.Add(CDate(strLastDate4))
                            Else
                                strSQL = strSQL & ", NULL"
                            End If
                            If strLastDate5 > "" Then
                                strSQL = strSQL & ", ?"
                                lstValues.Add(CDate(strLastDate5))
                            Else
                                strSQL = strSQL & ", NULL"
                            End If
                            ' 62 placeholders: 47 from LastPayment1 through OweTotal2, with
                            ' OnlineID among them, and 15 from GrossInterest through
                            ' AdjPaidCostsExpenses. They must stay in the same order as the column list.
                            strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
                            strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
                            strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
                            strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
                            strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
                            strSQL = strSQL & ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
                            ' These two placeholders bring this group to 62, ending at
                            ' AdjPaidCostsExpenses.
                            strSQL = strSQL & ", ?, ?"
                            strSQL = strSQL & ");"
                            ' The last 15 values are the source row's own totals, an empty one as $0.00.
                            lstValues.AddRange(New Object() {
                                CDec(strLastPayment1), CDec(strLastPayment2), CDec(strLastPayment3),
                                CDec(strLastPayment4), CDec(strLastPayment5),
                                CDec(strLastRebate1), CDec(strLastRebate2), CDec(strLastRebate3),
                                CDec(strLastRebate4), CDec(strLastRebate5),
                                CDec(strLastRecoveryFees1), CDec(strLastRecoveryFees2), CDec(strLastRecoveryFees3),
                                CDec(strLastRecoveryFees4), CDec(strLastRecoveryFees5),
                                CDec(strLastCreditorFees1), CDec(strLastCreditorFees2), CDec(strLastCreditorFees3),
                                CDec(strLastCreditorFees4), CDec(strLastCreditorFees5),
                                CDec(strLastCourtCosts1), CDec(strLastCourtCosts2), CDec(strLastCourtCosts3),
                                CDec(strLastCourtCosts4), CDec(strLastCourtCosts5),
                                CDec(strLastInterestOwed), CDec(strLastPrincipalOwed), CDec(strLastCourtOwed),
                                CDec(strSavedPayments), CDec(strSavedRebates), CDec(strSavedRecoveryFees),
                                CDec(strSavedCreditorFees), CDec(strSavedCourtCosts), CDec(strSavedInterest),
                                CDec(strOwePrincipal), CDec(strOweFees), CDec(strOweCosts), CDec(strOweTotal),
                                CDec(strPaidPrincipal), CDec(strPaidFees), CDec(strPaidCosts), CDec(strPaidTotal),
                                p_strOnlineID(p_shoDataBase),
                                CDec(strOwePrincipal2), CDec(strOweFees2), CDec(strOweCosts2), CDec(strOweTotal2),
                                RowAmount(m_recSelectP.Rows(shoLoop2), "GrossInterest"), RowAmount(m_recSelectP.Rows(shoLoop2), "InterestPaid2Date"),
                                RowAmount(m_recSelectP.Rows(shoLoop2), "TotalPayments"), RowAmount(m_recSelectP.Rows(shoLoop2), "CostsFeesExpenses"),
                                RowAmount(m_recSelectP.Rows(shoLoop2), "AdjCostsFeesExpenses"), RowAmount(m_recSelectP.Rows(shoLoop2), "CostsExpenses"),
                                RowAmount(m_recSelectP.Rows(shoLoop2), "AdjCostsExpenses"), RowAmount(m_recSelectP.Rows(shoLoop2), "OwedCostsFeesExpenses"),
                                RowAmount(m_recSelectP.Rows(shoLoop2), "AdjOwedCostsFeesExpenses"), RowAmount(m_recSelectP.Rows(shoLoop2), "OwedCostsExpenses"),
                                RowAmount(m_recSelectP.Rows(shoLoop2), "AdjOwedCostsExpenses"), RowAmount(m_recSelectP.Rows(shoLoop2), "PaidCostsFeesExpenses"),
                                RowAmount(m_recSelectP.Rows(shoLoop2), "AdjPaidCostsFeesExpenses"), RowAmount(m_recSelectP.Rows(shoLoop2), "PaidCostsExpenses"),
                                RowAmount(m_recSelectP.Rows(shoLoop2), "AdjPaidCostsExpenses")})

                            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                                GetConnectionW()
                            End If
                            ' One insert runs per Payment1 row. A failure here stops the copy with
                            ' the judgment already written and possibly some of its Payment1 rows.
                            ExecuteCommandW(strSQL, lstValues.ToArray())
                        Next shoLoop2
                    End If
                End If

            Next shoLoop1
        End If

        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Exit Sub
        End If

        ' Only Payment2 rows whose MMInsert is blank are copied. Both '' and NULL count as blank,
        ' so rows with any MMInsert text are left out.
        strSQL = "SELECT Payment2.* FROM Payment2 WHERE AccountNumber = ?"
        ' MMInsert is only a filter here. It is not among the columns copied into the working
        ' Payment2 table.
        strSQL = strSQL & " AND (Payment2.MMInsert = '' OR Payment2.MMInsert IS NULL)"
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = ?;"
        End If
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL & ";"

                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If

                ' m_daDataAdapterP and m_recSelectP can be reused at this point because every
                ' Payment1 loop has finished.
                m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If

                m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If

                m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If

                m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If

                m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select

        ' This stage filters on m_strAccountNumber, the form's current account, not on the
        ' judgments just copied. It runs even when no creditor or judgment row was found.
        m_daDataAdapterP.SelectCommand.Parameters.AddWithValue("?", m_strAccountNumber)
        ' The OnlineID is bound second, after the account number, as in the other reads.
        If p_shoDataBase > 1 Then
            m_daDataAdapterP.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        End If

        ' This drops the Payment1 rows the last judgment left in m_recSelectP. Clear keeps the
        ' columns but removes the rows, so without it those rows would sit beside the Payment2
        ' rows. Each would then be inserted as a Payment2 row, with its Payment2 fields read as
        ' empty.
        m_recSelectP.Clear()
        m_daDataAdapterP.Fill(m_recSelectP)

        If m_recSelectP.Rows.Count > 0 Then
            For shoLoop3 = 0 To m_recSelectP.Rows.Count - 1
                ' Each field is read as trimmed text. A null column becomes empty and is later
                ' written as NULL.
                strPaymentDate = Trim(m_recSelectP.Rows(shoLoop3).Item("PaymentDate").ToString)
                strPayment = Trim(m_recSelectP.Rows(shoLoop3).Item("Payment").ToString)
                strRebate = Trim(m_recSelectP.Rows(shoLoop3).Item("Rebate").ToString)
                strAppInterest = Trim(m_recSelectP.Rows(shoLoop3).Item("AppInterest").ToString)
                ' The source columns read here are Recovery_Fees, OJC_Fees and Court_Costs, named
                ' differently from the Payment1 columns above.
                strRecoveryFee = Trim(m_recSelectP.Rows(shoLoop3).Item("Recovery_Fees").ToString)
                strOJC_Fees = Trim(m_recSelectP.Rows(shoLoop3).Item("OJC_Fees").ToString)
                strCourtCosts = Trim(m_recSelectP.Rows(shoLoop3).Item("Court_Costs").ToString)

                ' Nine columns. AccountNumber and OnlineID are always parameters, and each of the
                ' seven in between is either a parameter or a NULL literal.
                strSQL = "INSERT INTO Payment2 ("
                strSQL = strSQL & "AccountNumber, PaymentDate, Payment, Rebate,"
                strSQL = strSQL & " AppInterest, Recovery_Fees, OJC_Fees, Court_Costs,"
                strSQL = strSQL & " OnlineID"
                strSQL = strSQL & ") VALUES ("
                ' A new list for each row keeps the previous row's values out of this statement.
                lstValues = New System.Collections.Generic.List(Of Object)
                strSQL = strSQL & "?"
                ' The form's m_strAccountNumber is written here. The row's own AccountNumber
                ' column is never read in this stage.
                lstValues.Add(m_strAccountNumber)
                ' Unlike Payment1, where an empty amount becomes 0, an empty Payment2 field is
                ' stored as NULL. A "?" and its value are added only for non-empty fields, so the
                ' placeholders and values stay aligned.
                If strPaymentDate > "" Then
                    ' Example: a row with Rebate and AppInterest empty gives "?, ?, ?, NULL, NULL,
                    ' ?, ?, ?, ?" with seven values. Those are the account, date, payment, the
                    ' three fee amounts and the OnlineID.
                    strSQL = strSQL & ", ?"
                    lstValues.Add(CDate(strPaymentDate))
                Else
                    strSQL = strSQL & ", NULL"
                End If
                If strPayment > "" Then
                    strSQL = strSQL & ", ?"
                    ' CDec parses a non-empty amount with the current culture. Text that does not
                    ' fit its number or currency format throws and stops the copy.
                    lstValues.Add(CDec(strPayment))
                Else
                    strSQL = strSQL & ", NULL"
                End If
                If strRebate > "" Then
                    strSQL = strSQL & ", ?"
                    lstValues.Add(CDec(strRebate))
                Else
                    strSQL = strSQL & ", NULL"
                End If
                If strAppInterest > "" Then
                    strSQL = strSQL & ", ?"
                    lstValues.Add(CDec(strAppInterest))
                Else
                    strSQL = strSQL & ", NULL"
                End If
                If strRecoveryFee > "" Then
                    strSQL = strSQL & ", ?"
                    lstValues.Add(CDec(strRecoveryFee))
                Else
                    strSQL = strSQL & ", NULL"
                End If
                If strOJC_Fees > "" Then
                    strSQL = strSQL & ", ?"
                    lstValues.Add(CDec(strOJC_Fees))
                Else
                    strSQL = strSQL & ", NULL"
                End If
                If strCourtCosts > "" Then
                    strSQL = strSQL & ", ?"
                    lstValues.Add(CDec(strCourtCosts))
                Else
                    strSQL = strSQL & ", NULL"
                End If
                ' The final placeholder is OnlineID, which is always bound. It is the last value
                ' added, matching the column list.
                strSQL = strSQL & ", ?);"
                lstValues.Add(p_strOnlineID(p_shoDataBase))

                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                ' A failure stops the loop. Payment2 rows inserted before it stay written.
                ExecuteCommandW(strSQL, lstValues.ToArray())
            Next shoLoop3
        End If
    End Sub

    ''' <summary>
    ''' Runs one statement against the working database through the shared m_commandW. Values bind
    ''' to the "?" placeholders strictly by position, so callers must add them in the same order as
    ''' the placeholders appear in the text. A caller that passes an Object() array, such as
    ''' lstValues.ToArray(), has that array used as the whole value list. The creditor insert
    ''' instead passes its 15 values as separate arguments. This method does not open a connection,
    ''' so every caller reopens m_ConnectionW first. Errors from ExecuteNonQuery reach the caller.
    ''' </summary>
    Private Sub ExecuteCommandW(ByVal strCommandText As String, ByVal ParamArray objValues() As Object)
        ' CommandText is replaced on every call, so the command always runs the latest caller's
        ' text.
        m_commandW.CommandText = strCommandText
        m_commandW.Parameters.Clear()
        ' The name "?" is ignored by OLE DB. Only the order of this loop decides which value fills
        ' which placeholder.
        For Each objValue As Object In objValues
            ' AddWithValue takes each parameter's type from the value's runtime type. A Decimal
            ' from CDec, a Date from CDate and a String therefore reach the provider as different
            ' types.
            m_commandW.Parameters.AddWithValue("?", objValue)
        Next
        Try
            ' The affected-row count returned by ExecuteNonQuery is discarded. With an empty
            ' objValues the statement runs with no parameters at all.
            m_commandW.ExecuteNonQuery()
        Finally
            ' Clearing in Finally means a failed statement does not leave its values on m_commandW
            ' for the next caller. The Clear before the loop covers values left by any other user
            ' of the same command.
            m_commandW.Parameters.Clear()
        End Try
    End Sub
End Class
