Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic
Imports System.DBNull
Imports System.Convert
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports System.Security.Cryptography

Partial Public Class frmRPOwedCreditors

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies one creditor, m_strCreditorID, from the source database chosen by p_shoDataBase into
    ''' the working database reached through m_ConnectionW. It copies, in order, the Creditors row,
    ''' each Judgment naming the creditor as CreditorID or CreditorID2, and the Payment1 summary and
    ''' Payment2 history rows of each judgment it inserts. Source rows are read into shared
    ''' DataTables, and every write goes through ExecuteWithValues. Any exception from a query, a
    ''' conversion or an insert leaves this method at once, and rows inserted by earlier statements
    ''' are not removed here.
    ''' </summary>
    Private Sub Populate4Query4()

        ' i is reused. The first loop walks the Creditors rows in m_recSelectPrint, and the second
        ' walks the judgment rows in the same table.
        Dim i As Short
        ' j walks m_recSelectP, first over the Payment1 rows and then over the Payment2 rows of
        ' the judgment being copied. The two uses never overlap, because the Payment1 loop ends
        ' before Payment2 is read.
        Dim j As Short
        ' First holds the IDNumber of each creditor row read. Inside the judgment loop it is
        ' overwritten with that judgment's CreditorID before the Judgment insert.
        Dim strCreditorID As String
        ' Holds the AccountNumber of the judgment row being read, which keys the Payment1 and
        ' Payment2 rows copied with it.
        Dim strAccountNumber As String = ""
        ' Holds the trimmed CreditorID2 of the current judgment row. It decides whether a
        ' working-database lookup is needed, and it is written to the CreditorID2 column, as an
        ' empty string when the source had none.
        Dim strCreditorID3 As String
        ' These Judgment values are kept as trimmed text. Only Amount, CourtCost and OJCFees are
        ' converted, to Decimal, when inserted.
        Dim strAmount As String
        Dim strAwardDate As String
        Dim strInterestDate As String
        Dim strAPR As String
        Dim strCourtCost As String
        Dim strOJCFees As String
        Dim strJC_Fee As String
        Dim strMy_Fee As String
        Dim strCurrentPrincipal As String
        Dim strCurrentInterest As String
        Dim strCurrentRecoveryFees As String
        Dim strCurrentOJCFees As String
        Dim strCurrentCourtCosts As String
        Dim strCurrentBalance As String
        Dim strPerDiem As String
        Dim strInterestStartDate As String
        ' LastDate1 to LastDate5 stay as text until the Payment1 insert, where CDate turns each
        ' non-blank one into a Date.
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
        Dim strGrossInterest As String
        Dim strInterestPaid2Date As String
        Dim strTotalPayments As String
        Dim strCostsFeesExpenses As String
        Dim strAdjCostsFeesExpenses As String
        Dim strCostsExpenses As String
        Dim strAdjCostsExpenses As String
        Dim strOwedCostsFeesExpenses As String
        Dim strAdjOwedCostsFeesExpenses As String
        Dim strOwedCostsExpenses As String
        Dim strAdjOwedCostsExpenses As String
        Dim strPaidCostsFeesExpenses As String
        Dim strAdjPaidCostsFeesExpenses As String
        Dim strPaidCostsExpenses As String
        Dim strAdjPaidCostsExpenses As String
        ' UserDefined1 to UserDefined3, Purged and Solicitation hold the text of boolean fields.
        ' They become the literal True or False in the Judgment insert.
        Dim strUserDefined1 As String
        Dim strUserDefined2 As String
        Dim strUserDefined3 As String
        Dim strClosedDate As String
        Dim strPurged As String
        Dim strSolicitation As String
        Dim strSatisfiedDate As String
        Dim strAccountStatus As String
        Dim strAccountType As String
        ' PaymentDate to Court_Costs hold one Payment2 row at a time and are overwritten for each
        ' row copied.
        Dim strPaymentDate As String
        Dim strPayment As String
        Dim strRebate As String
        Dim strAppInterest As String
        Dim strRecovery_Fees As String
        Dim strOJC_Fees As String
        Dim strCourt_Costs As String
        ' Rebuilt from scratch for every statement. Values read from the sources or from fields
        ' never appear in this text; each goes in as a "?" placed by AddSqlValue.
        Dim sSQL As String
        ' Holds the values for the "?" marks of the statement being built, in the order the marks
        ' appear in sSQL.
        Dim sqlValues As List(Of Object)

        ' Each statement starts a new value list, so values from an earlier statement never carry
        ' into the next one.
        sqlValues = New List(Of Object)
        ' Example with creditor ID C. For source 2 this builds "SELECT Creditors.* FROM Creditors
        ' WHERE IDNumber = ? AND OnlineID = ?;" with the list {C, p_strOnlineID(2)}. For source 1
        ' it builds "... WHERE IDNumber = ?;" with {C}.
        sSQL = "SELECT Creditors.* FROM Creditors WHERE " _
        & "IDNumber = " & AddSqlValue(sqlValues, m_strCreditorID)
        ' Only sources 2 to 5 are filtered by OnlineID. For source 1 the query ends after the
        ' IDNumber test. The closing semicolon is appended exactly once on each path: here for
        ' sources 2 to 5, and in Case 1 for source 1.
        If p_shoDataBase > 1 Then
            ' p_strOnlineID is indexed by the same number that selects the source connection, so
            ' each source is read under its own OnlineID.
            sSQL = sSQL & " AND OnlineID = " & AddSqlValue(sqlValues, p_strOnlineID(p_shoDataBase)) & ";"
        End If
        ' Only values 1 to 5 choose a connection. Any other value leaves m_daDataAdapterPrint as
        ' it was before this point. A connection is reopened only when Closed or Broken; in any
        ' other state it is used as it stands.
        Select Case p_shoDataBase
            Case 1
                sSQL = sSQL & ";"
                If (m_Connection.State = ConnectionState.Closed) Or (m_Connection.State = ConnectionState.Broken) Then GetConnection()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_Connection)
            Case 2
                If (m_ConnectionDB2.State = ConnectionState.Closed) Or (m_ConnectionDB2.State = ConnectionState.Broken) Then GetConnectionDB2()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_ConnectionDB2)
            Case 3
                If (m_ConnectionDB3.State = ConnectionState.Closed) Or (m_ConnectionDB3.State = ConnectionState.Broken) Then GetConnectionDB3()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_ConnectionDB3)
            Case 4
                If (m_ConnectionDB4.State = ConnectionState.Closed) Or (m_ConnectionDB4.State = ConnectionState.Broken) Then GetConnectionDB4()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_ConnectionDB4)
            Case 5
                If (m_ConnectionDB5.State = ConnectionState.Closed) Or (m_ConnectionDB5.State = ConnectionState.Broken) Then GetConnectionDB5()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_ConnectionDB5)
        End Select
        ' The values are bound to the SelectCommand of the adapter just created. This must happen
        ' after the Select Case and before Fill.
        SetSelectValues(m_daDataAdapterPrint, sqlValues)
        ' Fill adds to whatever the table already holds, so the table is cleared first. Otherwise
        ' rows from the previous query would be walked again.
        m_recSelectPrint.Clear()
        ' After this Fill, m_recSelectPrint holds the creditor rows for the whole first loop. It
        ' is refilled with judgment rows only after that loop ends.
        m_daDataAdapterPrint.Fill(m_recSelectPrint)

        ' With no creditor row found, nothing is written to Creditors, but the judgment query
        ' below still runs for m_strCreditorID.
        If m_recSelectPrint.Rows.Count > 0 Then
            ' i and j are Short, so a result with more than 32767 rows overflows the loop counter.
            For i = 0 To (m_recSelectPrint.Rows.Count - 1)
                ' ToString turns a DBNull field into "", so a NULL field and an empty field look
                ' the same from here on.
                strCreditorID = Trim(m_recSelectPrint.Rows(i).Item("IDNumber").ToString)
                ' The m_strC_ fields belong to the form, so after the loop they keep the values of
                ' the last creditor row read.
                m_strC_CreditorsIDName = Trim(m_recSelectPrint.Rows(i).Item("C_CreditorsIDName").ToString)
                m_strC_PrimaryLastName = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryLastName").ToString)
                m_strC_PrimaryFirstName = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryFirstName").ToString)
                m_strC_PrimaryMailname = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryMailname").ToString)
                m_strC_PrimaryMailname2 = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryMailname2").ToString)
                m_strC_PrimaryEmail = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryEmail").ToString)
                m_strC_PrimaryPhone1 = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryPhone1").ToString)
                m_strC_PrimaryPhone2 = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryPhone2").ToString)
                m_strC_PrimaryAddress1 = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryAddress1").ToString)
                m_strC_PrimaryAddress2 = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryAddress2").ToString)
                m_strC_PrimaryCity = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryCity").ToString)
                m_strC_PrimaryState = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryState").ToString)
                m_strC_PrimaryZip = Trim(m_recSelectPrint.Rows(i).Item("C_PrimaryZip").ToString)

                ' CheckCreditor runs after the m_strC_ fields hold this row's values and before
                ' the Creditors insert.
                CheckCreditor()

                sqlValues = New List(Of Object)
                ' The column list has 15 names and the VALUES part 15 "?" marks, added in the same
                ' order, so sqlValues ends with 15 entries. A new column needs its value added at
                ' the same position.
                sSQL = "INSERT INTO Creditors ("
                sSQL = sSQL & "IDNumber, C_CreditorsIDName, C_PrimaryLastName,"
                sSQL = sSQL & " C_PrimaryFirstName, C_PrimaryMailname,"
                sSQL = sSQL & " C_PrimaryMailname2, C_PrimaryEmail,"
                sSQL = sSQL & " C_PrimaryPhone1, C_PrimaryPhone2,"
                sSQL = sSQL & " C_PrimaryAddress1, C_PrimaryAddress2,"
                sSQL = sSQL & " C_PrimaryCity, C_PrimaryState, C_PrimaryZip,"
                sSQL = sSQL & " OnlineID"
                sSQL = sSQL & ") VALUES ("
                ' strCreditorID is the trimmed IDNumber of the row read, which is the row that
                ' matched m_strCreditorID in the query.
                sSQL = sSQL & AddSqlValue(sqlValues, strCreditorID)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_CreditorsIDName)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryLastName)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryFirstName)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryMailname)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryMailname2)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryEmail)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryPhone1)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryPhone2)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryAddress1)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryAddress2)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryCity)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryState)
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strC_PrimaryZip)
                ' The working row is stamped with the OnlineID of the selected source. This holds
                ' for source 1 too, even though its read was not filtered by OnlineID.
                sSQL = sSQL & ", " & AddSqlValue(sqlValues, p_strOnlineID(p_shoDataBase)) & ");"
                ' Unlike a shared judgment below, the creditor row goes in with no lookup against
                ' the working database. It is written once for each creditor row the query
                ' returned.
                ExecuteWithValues(sSQL, sqlValues)

            Next
        End If

        sqlValues = New List(Of Object)
        ' The creditor is matched as either CreditorID or CreditorID2. The parentheses keep the OR
        ' together, so the OnlineID test added below applies to both cases.
        sSQL = "SELECT Judgment.* FROM Judgment WHERE (CreditorID = " & AddSqlValue(sqlValues, m_strCreditorID)
        sSQL = sSQL & " OR CreditorID2 = " & AddSqlValue(sqlValues, m_strCreditorID) & ")"

        If p_shoDataBase > 1 Then
            ' As in the Creditors query, the semicolon is appended here for sources 2 to 5, and in
            ' Case 1 below for source 1.
            sSQL = sSQL & " AND OnlineID = " & AddSqlValue(sqlValues, p_strOnlineID(p_shoDataBase)) & ";"
        End If
        ' Chooses the connection by source number, with the same reopen rule and the same handling
        ' of values outside 1 to 5 as the Creditors query.
        Select Case p_shoDataBase
            Case 1
                sSQL = sSQL & ";"
                If (m_Connection.State = ConnectionState.Closed) Or (m_Connection.State = ConnectionState.Broken) Then GetConnection()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_Connection)
            Case 2
                If (m_ConnectionDB2.State = ConnectionState.Closed) Or (m_ConnectionDB2.State = ConnectionState.Broken) Then GetConnectionDB2()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_ConnectionDB2)
            Case 3
                If (m_ConnectionDB3.State = ConnectionState.Closed) Or (m_ConnectionDB3.State = ConnectionState.Broken) Then GetConnectionDB3()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_ConnectionDB3)
            Case 4
                If (m_ConnectionDB4.State = ConnectionState.Closed) Or (m_ConnectionDB4.State = ConnectionState.Broken) Then GetConnectionDB4()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_ConnectionDB4)
            Case 5
                If (m_ConnectionDB5.State = ConnectionState.Closed) Or (m_ConnectionDB5.State = ConnectionState.Broken) Then GetConnectionDB5()
                m_daDataAdapterPrint = New OleDbDataAdapter(sSQL, m_ConnectionDB5)
        End Select
        ' Binds the judgment query values as {ID, ID} or {ID, ID, OnlineID}, matching the "?"
        ' marks.
        SetSelectValues(m_daDataAdapterPrint, sqlValues)
        ' The creditor rows are dropped here. From now on m_recSelectPrint holds only the judgment
        ' rows walked by i.
        m_recSelectPrint.Clear()
        m_daDataAdapterPrint.Fill(m_recSelectPrint)

        ' With no judgment found, the method ends after the creditor inserts, and no Payment1 or
        ' Payment2 rows are read.
        If m_recSelectPrint.Rows.Count > 0 Then
            ' Lookups inside this loop fill m_recSelectJudge and m_recSelectP, never
            ' m_recSelectPrint, because this loop is still reading m_recSelectPrint row by row
            ' through i. Refilling that table inside the loop would change the rows being walked.
            For i = 0 To (m_recSelectPrint.Rows.Count - 1)
                ' Both flags are reset for every judgment row. Only shoInsert decides whether the
                ' row, its Payment1 summary and its Payment2 history are copied.
                Dim shoInsert As Short = 0
                Dim shoUpdate As Short = 0

                ' Read for every judgment row, whether or not it is inserted. It is used below for
                ' the lookup, the inserts and the Payment1 and Payment2 queries.
                strAccountNumber = Trim(m_recSelectPrint.Rows(i).Item("AccountNumber").ToString)
                ' Because of Trim, a CreditorID2 made only of spaces counts as no second creditor.
                strCreditorID3 = Trim(m_recSelectPrint.Rows(i).Item("CreditorID2").ToString)

                ' A judgment with no second creditor is inserted with no check against the working
                ' database. A judgment with a second creditor can be reached while copying either
                ' creditor, so it is inserted only when the working Judgment table has no row yet
                ' with the same AccountNumber and OnlineID. For example, creditor A is CreditorID
                ' and B is CreditorID2: copying A inserts the judgment, and copying B afterwards
                ' finds it and skips it.
                If strCreditorID3 = "" Then
                    shoInsert = 1
                End If
                ' Any non-empty string compares greater than "". So this test and the one above
                ' exclude each other, and together they cover every value of strCreditorID3.
                If strCreditorID3 > "" Then
                    shoUpdate = 1

                    sqlValues = New List(Of Object)
                    ' Only AccountNumber is selected, because the check uses nothing but the row
                    ' count.
                    sSQL = "SELECT AccountNumber FROM Judgment WHERE"
                    ' The lookup keys only on AccountNumber and OnlineID, not on the creditor IDs.
                    ' Any working row with that account under this OnlineID therefore blocks the
                    ' insert.
                    sSQL = sSQL & " AccountNumber = " & AddSqlValue(sqlValues, strAccountNumber)
                    ' The OnlineID test is applied here for every source, including source 1,
                    ' because the working database can hold rows copied from several sources under
                    ' different OnlineID values.
                    sSQL = sSQL & " AND OnlineID = " & AddSqlValue(sqlValues, p_strOnlineID(p_shoDataBase)) & ";"
                    ' The lookup reads the working database through m_ConnectionW, so it can find
                    ' a judgment already inserted while copying the other creditor.
                    If (m_ConnectionW.State = ConnectionState.Closed) Or (m_ConnectionW.State = ConnectionState.Broken) Then GetConnectionW()
                    m_daDataAdapterJudge = New OleDbDataAdapter(sSQL, m_ConnectionW)
                    SetSelectValues(m_daDataAdapterJudge, sqlValues)
                    ' m_recSelectJudge holds only the result of this lookup, and its row count
                    ' alone decides the insert.
                    m_recSelectJudge.Clear()
                    m_daDataAdapterJudge.Fill(m_recSelectJudge)

                    ' Example: the working Judgment table already has account N under this
                    ' OnlineID. The count is 1, shoInsert stays 0, and the judgment and its
                    ' Payment1 and Payment2 rows are skipped.
                    If m_recSelectJudge.Rows.Count = 0 Then
                        shoInsert = 1
                    End If

                End If

                ' shoInsert is 1 either because there is no second creditor or because the lookup
                ' found no working row. Otherwise everything up to the end of this If is skipped.
                If shoInsert = 1 Then

                    ' This ID is taken from the judgment row, not from m_strCreditorID. The copied
                    ' row therefore keeps the source's CreditorID even when the current creditor
                    ' appears only as CreditorID2.
                    strCreditorID = Trim(m_recSelectPrint.Rows(i).Item("CreditorID").ToString)
                    ' The m_str fields set here belong to the form and are assigned only for
                    ' inserted judgments. A skipped judgment leaves the previous judgment's values
                    ' in them.
                    m_strCasenumber = Trim(m_recSelectPrint.Rows(i).Item("Casenumber").ToString)
                    m_strJC_Agreement_Name = Trim(m_recSelectPrint.Rows(i).Item("JC_Agreement_Name").ToString)
                    m_strJD_Agreement_Name = Trim(m_recSelectPrint.Rows(i).Item("JD_Agreement_Name").ToString)
                    m_strPNameLine1 = Trim(m_recSelectPrint.Rows(i).Item("PNameLine1").ToString)
                    m_strPNameLine2 = Trim(m_recSelectPrint.Rows(i).Item("PNameLine2").ToString)
                    m_strPNameLine3 = Trim(m_recSelectPrint.Rows(i).Item("PNameLine3").ToString)
                    m_strPlain1Address = Trim(m_recSelectPrint.Rows(i).Item("Plain1Address").ToString)
                    m_strPlain2Address = Trim(m_recSelectPrint.Rows(i).Item("Plain2Address").ToString)
                    m_strPlain3Address = Trim(m_recSelectPrint.Rows(i).Item("Plain3Address").ToString)
                    m_strDNameLine1 = Trim(m_recSelectPrint.Rows(i).Item("DNameLine1").ToString)
                    m_strDNameLine2 = Trim(m_recSelectPrint.Rows(i).Item("DNameLine2").ToString)
                    m_strDNameLine3 = Trim(m_recSelectPrint.Rows(i).Item("DNameLine3").ToString)
                    m_strDef1Address = Trim(m_recSelectPrint.Rows(i).Item("Def1Address").ToString)
                    m_strDef2Address = Trim(m_recSelectPrint.Rows(i).Item("Def2Address").ToString)
                    m_strDef3Address = Trim(m_recSelectPrint.Rows(i).Item("Def3Address").ToString)
                    m_strCourt = Trim(m_recSelectPrint.Rows(i).Item("Court").ToString)
                    m_strCounty_Prefix = Trim(m_recSelectPrint.Rows(i).Item("County_Prefix").ToString)
                    m_strCounty_Postfix = Trim(m_recSelectPrint.Rows(i).Item("County_Postfix").ToString)
                    m_strCounty = Trim(m_recSelectPrint.Rows(i).Item("County").ToString)
                    m_strCountyUpperCase = Trim(m_recSelectPrint.Rows(i).Item("CountyUpperCase").ToString)
                    m_strState = Trim(m_recSelectPrint.Rows(i).Item("State").ToString)
                    ' Amount, CourtCost and OJCFees are the only Judgment values converted to
                    ' Decimal at insert. The other amounts and fees read here stay text.
                    strAmount = Trim(m_recSelectPrint.Rows(i).Item("Amount").ToString)
                    ' AwardDate and InterestDate keep the text produced by ToString and are passed
                    ' as strings. A blank one goes in as an empty string, not as NULL.
                    strAwardDate = Trim(m_recSelectPrint.Rows(i).Item("AwardDate").ToString)
                    strInterestDate = Trim(m_recSelectPrint.Rows(i).Item("InterestDate").ToString)
                    strAPR = Trim(m_recSelectPrint.Rows(i).Item("APR").ToString)
                    strCourtCost = Trim(m_recSelectPrint.Rows(i).Item("CourtCost").ToString)
                    strOJCFees = Trim(m_recSelectPrint.Rows(i).Item("OJCFees").ToString)
                    strJC_Fee = Trim(m_recSelectPrint.Rows(i).Item("JC_Fee").ToString)
                    strMy_Fee = Trim(m_recSelectPrint.Rows(i).Item("My_Fee").ToString)
                    ' ClosedDate and SatisfiedDate are read as text. A blank one becomes the Null
                    ' literal in the insert below.
                    strClosedDate = Trim(m_recSelectPrint.Rows(i).Item("ClosedDate").ToString)
                    strSatisfiedDate = Trim(m_recSelectPrint.Rows(i).Item("SatisfiedDate").ToString)
                    m_strReasonForClose = Trim(m_recSelectPrint.Rows(i).Item("ReasonForClose").ToString)
                    strUserDefined1 = Trim(m_recSelectPrint.Rows(i).Item("UserDefined1").ToString)
                    strUserDefined2 = Trim(m_recSelectPrint.Rows(i).Item("UserDefined2").ToString)
                    strUserDefined3 = Trim(m_recSelectPrint.Rows(i).Item("UserDefined3").ToString)
                    strPurged = Trim(m_recSelectPrint.Rows(i).Item("Purged").ToString)
                    strSolicitation = Trim(m_recSelectPrint.Rows(i).Item("Solicitation").ToString)
                    strAccountType = Trim(m_recSelectPrint.Rows(i).Item("AccountType").ToString)
                    strAccountStatus = Trim(m_recSelectPrint.Rows(i).Item("AccountStatus").ToString)
                    ' As with the Payment1 amounts below, a blank or NULL amount is copied as zero,
                    ' because CType cannot convert an empty string to Decimal.
                    If strAmount = "" Then strAmount = "$0.00"
                    If strCourtCost = "" Then strCourtCost = "$0.00"
                    If strOJCFees = "" Then strOJCFees = "$0.00"

                    ' CheckAccount runs after the judgment fields hold this row's values and
                    ' before the Judgment insert.
                    CheckAccount()

                    ' The statement has 43 columns and 43 value positions in matching order. The
                    ' five boolean columns are always literals, and a blank ClosedDate or
                    ' SatisfiedDate is Null. So the list holds 38 values when both dates are set
                    ' and 36 when both are blank.
                    sqlValues = New List(Of Object)
                    sSQL = "INSERT INTO Judgment ("
                    sSQL = sSQL & "AccountNumber, Casenumber, JC_Agreement_Name,"
                    sSQL = sSQL & " JD_Agreement_Name, PNameLine1, PNameLine2,"
                    sSQL = sSQL & " PNameLine3, Plain1Address, Plain2Address,"
                    sSQL = sSQL & " Plain3Address, DNameLine1, DNameLine2,"
                    sSQL = sSQL & " DNameLine3, Def1Address, Def2Address,"
                    sSQL = sSQL & " Def3Address, Court, County_Prefix, County_Postfix,"
                    sSQL = sSQL & " County, CountyUpperCase, State, Amount,"
                    sSQL = sSQL & " AwardDate, InterestDate, APR, CourtCost,"
                    sSQL = sSQL & " OJCFees, JC_Fee, My_Fee, CreditorID, CreditorID2,"
                    sSQL = sSQL & " ClosedDate, SatisfiedDate, ReasonForClose,"
                    sSQL = sSQL & " UserDefined1, UserDefined2, UserDefined3,"
                    sSQL = sSQL & " Purged, Solicitation, AccountType, AccountStatus,"
                    sSQL = sSQL & " OnlineID"
                    sSQL = sSQL & ") VALUES ("
                    ' The Payment1 and Payment2 queries below use this same AccountNumber, so the
                    ' copied rows stay tied to this judgment.
                    sSQL = sSQL & AddSqlValue(sqlValues, strAccountNumber)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strCasenumber)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strJC_Agreement_Name)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strJD_Agreement_Name)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strPNameLine1)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strPNameLine2)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strPNameLine3)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strPlain1Address)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strPlain2Address)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strPlain3Address)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strDNameLine1)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strDNameLine2)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strDNameLine3)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strDef1Address)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strDef2Address)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strDef3Address)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strCourt)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strCounty_Prefix)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strCounty_Postfix)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strCounty)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strCountyUpperCase)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strState)
                    ' A non-blank Amount that CType cannot read as a Decimal throws here, before
                    ' ExecuteWithValues. This judgment and everything after it in the call are
                    ' then not inserted.
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strAmount, Decimal))
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, strAwardDate)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, strInterestDate)
                    ' APR, JC_Fee and My_Fee are passed as the text read, with no blank default
                    ' and no conversion.
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, strAPR)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCourtCost, Decimal))
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOJCFees, Decimal))
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, strJC_Fee)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, strMy_Fee)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, strCreditorID)
                    ' With no second creditor this is an empty string, which AddSqlValue passes
                    ' through as "" rather than NULL.
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, strCreditorID3)
                    ' A blank ClosedDate or SatisfiedDate is written as a Null literal, which
                    ' takes no parameter slot. A non-blank one is passed as the text read, as
                    ' AwardDate and InterestDate are.
                    If strClosedDate > "" Then
                        sSQL = sSQL & ", " & AddSqlValue(sqlValues, strClosedDate)
                    Else
                        sSQL = sSQL & ", Null"
                    End If
                    If strSatisfiedDate > "" Then
                        sSQL = sSQL & ", " & AddSqlValue(sqlValues, strSatisfiedDate)
                    Else
                        sSQL = sSQL & ", Null"
                    End If
                    ' ReasonForClose is passed as text even when blank, unlike the two dates
                    ' before it.
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, m_strReasonForClose)
                    ' Boolean fields read as "True" or "False". Comparing the upper-cased text
                    ' means any other text, a blank or a NULL writes False. The literal goes into
                    ' the SQL text and takes no parameter slot.
                    If UCase(strUserDefined1) = "TRUE" Then
                        ' A UserDefined1 read as "true" or "True" becomes "TRUE" under UCase, so
                        ' True is written.
                        sSQL = sSQL & ", True"
                    Else
                        sSQL = sSQL & ", False"
                    End If
                    If UCase(strUserDefined2) = "TRUE" Then
                        sSQL = sSQL & ", True"
                    Else
                        sSQL = sSQL & ", False"
                    End If
                    If UCase(strUserDefined3) = "TRUE" Then
                        sSQL = sSQL & ", True"
                    Else
                        sSQL = sSQL & ", False"
                    End If
                    If UCase(strPurged) = "TRUE" Then
                        sSQL = sSQL & ", True"
                    Else
                        sSQL = sSQL & ", False"
                    End If
                    If UCase(strSolicitation) = "TRUE" Then
                        sSQL = sSQL & ", True"
                    Else
                        sSQL = sSQL & ", False"
                    End If
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, strAccountType)
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, strAccountStatus)
                    ' The last "?" is OnlineID, and the ");" closes both the VALUES list and the
                    ' statement.
                    sSQL = sSQL & ", " & AddSqlValue(sqlValues, p_strOnlineID(p_shoDataBase)) & ");"
                    ' If this insert throws, the method ends before the Payment1 and Payment2 rows
                    ' of this judgment are read.
                    ExecuteWithValues(sSQL, sqlValues)

                    sqlValues = New List(Of Object)
                    ' Payment1 rows are copied only for judgments inserted above. A shared
                    ' judgment that is skipped because it already exists brings no second copy of
                    ' its summary.
                    sSQL = "SELECT Payment1.* FROM Payment1 WHERE AccountNumber = " & AddSqlValue(sqlValues, strAccountNumber)

                    ' Same OnlineID filter and semicolon rule as the other source reads.
                    If p_shoDataBase > 1 Then
                        sSQL = sSQL & " AND OnlineID = " & AddSqlValue(sqlValues, p_strOnlineID(p_shoDataBase)) & ";"
                    End If
                    ' Same choice of source connection, but on m_daDataAdapterP, so
                    ' m_daDataAdapterPrint and its judgment rows stay untouched.
                    Select Case p_shoDataBase
                        Case 1
                            sSQL = sSQL & ";"
                            If (m_Connection.State = ConnectionState.Closed) Or (m_Connection.State = ConnectionState.Broken) Then GetConnection()
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_Connection)
                        Case 2
                            If (m_ConnectionDB2.State = ConnectionState.Closed) Or (m_ConnectionDB2.State = ConnectionState.Broken) Then GetConnectionDB2()
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_ConnectionDB2)
                        Case 3
                            If (m_ConnectionDB3.State = ConnectionState.Closed) Or (m_ConnectionDB3.State = ConnectionState.Broken) Then GetConnectionDB3()
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_ConnectionDB3)
                        Case 4
                            If (m_ConnectionDB4.State = ConnectionState.Closed) Or (m_ConnectionDB4.State = ConnectionState.Broken) Then GetConnectionDB4()
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_ConnectionDB4)
                        Case 5
                            If (m_ConnectionDB5.State = ConnectionState.Closed) Or (m_ConnectionDB5.State = ConnectionState.Broken) Then GetConnectionDB5()
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_ConnectionDB5)
                    End Select
                    ' Binds {AccountNumber} for source 1, or {AccountNumber, OnlineID} for sources
                    ' 2 to 5.
                    SetSelectValues(m_daDataAdapterP, sqlValues)
                    ' Cleared before each fill, because this table is refilled for every inserted
                    ' judgment and later reused for Payment2.
                    m_recSelectP.Clear()
                    m_daDataAdapterP.Fill(m_recSelectP)

                    ' An account with no Payment1 row gets none in the working database. The
                    ' Payment2 copy below still runs.
                    If m_recSelectP.Rows.Count > 0 Then
                        For j = 0 To (m_recSelectP.Rows.Count - 1)
                            ' Every Payment1 row found is copied, so an account with two summary
                            ' rows in the source gets two in the working database.
                            strCurrentPrincipal = Trim(m_recSelectP.Rows(j).Item("CurrentPrincipal").ToString)
                            strCurrentInterest = Trim(m_recSelectP.Rows(j).Item("CurrentInterest").ToString)
                            strCurrentRecoveryFees = Trim(m_recSelectP.Rows(j).Item("CurrentRecoveryFees").ToString)
                            strCurrentOJCFees = Trim(m_recSelectP.Rows(j).Item("CurrentOJCFees").ToString)
                            strCurrentCourtCosts = Trim(m_recSelectP.Rows(j).Item("CurrentCourtCosts").ToString)
                            strCurrentBalance = Trim(m_recSelectP.Rows(j).Item("CurrentBalance").ToString)
                            strPerDiem = Trim(m_recSelectP.Rows(j).Item("PerDiem").ToString)
                            strInterestStartDate = Trim(m_recSelectP.Rows(j).Item("InterestStartDate").ToString)
                            ' The dates stay as text here and are converted by CDate only in the
                            ' insert.
                            strLastDate1 = Trim(m_recSelectP.Rows(j).Item("LastDate1").ToString)
                            strLastDate2 = Trim(m_recSelectP.Rows(j).Item("LastDate2").ToString)
                            strLastDate3 = Trim(m_recSelectP.Rows(j).Item("LastDate3").ToString)
                            strLastDate4 = Trim(m_recSelectP.Rows(j).Item("LastDate4").ToString)
                            strLastDate5 = Trim(m_recSelectP.Rows(j).Item("LastDate5").ToString)
                            strLastPayment1 = Trim(m_recSelectP.Rows(j).Item("LastPayment1").ToString)
                            strLastPayment2 = Trim(m_recSelectP.Rows(j).Item("LastPayment2").ToString)
                            strLastPayment3 = Trim(m_recSelectP.Rows(j).Item("LastPayment3").ToString)
                            strLastPayment4 = Trim(m_recSelectP.Rows(j).Item("LastPayment4").ToString)
                            strLastPayment5 = Trim(m_recSelectP.Rows(j).Item("LastPayment5").ToString)
                            strLastRebate1 = Trim(m_recSelectP.Rows(j).Item("LastRebate1").ToString)
                            strLastRebate2 = Trim(m_recSelectP.Rows(j).Item("LastRebate2").ToString)
                            strLastRebate3 = Trim(m_recSelectP.Rows(j).Item("LastRebate3").ToString)
                            strLastRebate4 = Trim(m_recSelectP.Rows(j).Item("LastRebate4").ToString)
                            strLastRebate5 = Trim(m_recSelectP.Rows(j).Item("LastRebate5").ToString)
                            strLastRecoveryFees1 = Trim(m_recSelectP.Rows(j).Item("LastRecoveryFees1").ToString)
                            strLastRecoveryFees2 = Trim(m_recSelectP.Rows(j).Item("LastRecoveryFees2").ToString)
                            strLastRecoveryFees3 = Trim(m_recSelectP.Rows(j).Item("LastRecoveryFees3").ToString)
                            strLastRecoveryFees4 = Trim(m_recSelectP.Rows(j).Item("LastRecoveryFees4").ToString)
                            strLastRecoveryFees5 = Trim(m_recSelectP.Rows(j).Item("LastRecoveryFees5").ToString)
                            strLastCreditorFees1 = Trim(m_recSelectP.Rows(j).Item("LastCreditorFees1").ToString)
                            strLastCreditorFees2 = Trim(m_recSelectP.Rows(j).Item("LastCreditorFees2").ToString)
                            strLastCreditorFees3 = Trim(m_recSelectP.Rows(j).Item("LastCreditorFees3").ToString)
                            strLastCreditorFees4 = Trim(m_recSelectP.Rows(j).Item("LastCreditorFees4").ToString)
                            strLastCreditorFees5 = Trim(m_recSelectP.Rows(j).Item("LastCreditorFees5").ToString)
                            strLastCourtCosts1 = Trim(m_recSelectP.Rows(j).Item("LastCourtCosts1").ToString)
                            strLastCourtCosts2 = Trim(m_recSelectP.Rows(j).Item("LastCourtCosts2").ToString)
                            strLastCourtCosts3 = Trim(m_recSelectP.Rows(j).Item("LastCourtCosts3").ToString)
                            strLastCourtCosts4 = Trim(m_recSelectP.Rows(j).Item("LastCourtCosts4").ToString)
                            strLastCourtCosts5 = Trim(m_recSelectP.Rows(j).Item("LastCourtCosts5").ToString)
                            strLastInterestOwed = Trim(m_recSelectP.Rows(j).Item("LastInterestOwed").ToString)
                            strLastPrincipalOwed = Trim(m_recSelectP.Rows(j).Item("LastPrincipalOwed").ToString)
                            strLastCourtOwed = Trim(m_recSelectP.Rows(j).Item("LastCourtOwed").ToString)
                            strSavedPayments = Trim(m_recSelectP.Rows(j).Item("SavedPayments").ToString)
                            strSavedRebates = Trim(m_recSelectP.Rows(j).Item("SavedRebates").ToString)
                            strSavedRecoveryFees = Trim(m_recSelectP.Rows(j).Item("SavedRecoveryFees").ToString)
                            strSavedCreditorFees = Trim(m_recSelectP.Rows(j).Item("SavedCreditorFees").ToString)
                            strSavedCourtCosts = Trim(m_recSelectP.Rows(j).Item("SavedCourtCosts").ToString)
                            strSavedInterest = Trim(m_recSelectP.Rows(j).Item("SavedInterest").ToString)
                            strOwePrincipal = Trim(m_recSelectP.Rows(j).Item("OwePrincipal").ToString)
                            strOweFees = Trim(m_recSelectP.Rows(j).Item("OweFees").ToString)
                            strOweCosts = Trim(m_recSelectP.Rows(j).Item("OweCosts").ToString)
                            strOweTotal = Trim(m_recSelectP.Rows(j).Item("OweTotal").ToString)
                            strPaidPrincipal = Trim(m_recSelectP.Rows(j).Item("PaidPrincipal").ToString)
                            strPaidFees = Trim(m_recSelectP.Rows(j).Item("PaidFees").ToString)
                            strPaidCosts = Trim(m_recSelectP.Rows(j).Item("PaidCosts").ToString)
                            strPaidTotal = Trim(m_recSelectP.Rows(j).Item("PaidTotal").ToString)

                            ' These owed, paid and adjusted amounts are placed after OnlineID in
                            ' the insert.
                            strOwePrincipal2 = Trim(m_recSelectP.Rows(j).Item("OwePrincipal2").ToString)
                            strOweFees2 = Trim(m_recSelectP.Rows(j).Item("OweFees2").ToString)
                            strOweCosts2 = Trim(m_recSelectP.Rows(j).Item("OweCosts2").ToString)
                            strOweTotal2 = Trim(m_recSelectP.Rows(j).Item("OweTotal2").ToString)
                            strGrossInterest = Trim(m_recSelectP.Rows(j).Item("GrossInterest").ToString)
                            strInterestPaid2Date = Trim(m_recSelectP.Rows(j).Item("InterestPaid2Date").ToString)
                            strTotalPayments = Trim(m_recSelectP.Rows(j).Item("TotalPayments").ToString)
                            strCostsFeesExpenses = Trim(m_recSelectP.Rows(j).Item("CostsFeesExpenses").ToString)
                            strAdjCostsFeesExpenses = Trim(m_recSelectP.Rows(j).Item("AdjCostsFeesExpenses").ToString)
                            strCostsExpenses = Trim(m_recSelectP.Rows(j).Item("CostsExpenses").ToString)
                            strAdjCostsExpenses = Trim(m_recSelectP.Rows(j).Item("AdjCostsExpenses").ToString)
                            strOwedCostsFeesExpenses = Trim(m_recSelectP.Rows(j).Item("OwedCostsFeesExpenses").ToString)
                            strAdjOwedCostsFeesExpenses = Trim(m_recSelectP.Rows(j).Item("AdjOwedCostsFeesExpenses").ToString)
                            strOwedCostsExpenses = Trim(m_recSelectP.Rows(j).Item("OwedCostsExpenses").ToString)
                            strAdjOwedCostsExpenses = Trim(m_recSelectP.Rows(j).Item("AdjOwedCostsExpenses").ToString)
                            strPaidCostsFeesExpenses = Trim(m_recSelectP.Rows(j).Item("PaidCostsFeesExpenses").ToString)
                            strAdjPaidCostsFeesExpenses = Trim(m_recSelectP.Rows(j).Item("AdjPaidCostsFeesExpenses").ToString)
                            strPaidCostsExpenses = Trim(m_recSelectP.Rows(j).Item("PaidCostsExpenses").ToString)
                            strAdjPaidCostsExpenses = Trim(m_recSelectP.Rows(j).Item("AdjPaidCostsExpenses").ToString)
                            ' CType cannot convert an empty string to Decimal, and ToString of a
                            ' DBNull field gives an empty string. So a blank or NULL amount is
                            ' replaced by a zero amount before conversion. The replacement text
                            ' has to remain something the Decimal conversion accepts.
                            If strCurrentPrincipal = "" Then strCurrentPrincipal = "$0.00"
                            If strCurrentInterest = "" Then strCurrentInterest = "$0.00"
                            If strCurrentRecoveryFees = "" Then strCurrentRecoveryFees = "$0.00"
                            If strCurrentOJCFees = "" Then strCurrentOJCFees = "$0.00"
                            If strCurrentCourtCosts = "" Then strCurrentCourtCosts = "$0.00"
                            If strCurrentBalance = "" Then strCurrentBalance = "$0.00"
                            If strLastPayment1 = "" Then strLastPayment1 = "$0.00"
                            If strLastPayment2 = "" Then strLastPayment2 = "$0.00"
                            If strLastPayment3 = "" Then strLastPayment3 = "$0.00"
                            If strLastPayment4 = "" Then strLastPayment4 = "$0.00"
                            If strLastPayment5 = "" Then strLastPayment5 = "$0.00"
                            If strLastRebate1 = "" Then strLastRebate1 = "$0.00"
                            If strLastRebate2 = "" Then strLastRebate2 = "$0.00"
                            If strLastRebate3 = "" Then strLastRebate3 = "$0.00"
                            If strLastRebate4 = "" Then strLastRebate4 = "$0.00"
                            If strLastRebate5 = "" Then strLastRebate5 = "$0.00"
                            If strLastRecoveryFees1 = "" Then strLastRecoveryFees1 = "$0.00"
                            If strLastRecoveryFees2 = "" Then strLastRecoveryFees2 = "$0.00"
                            If strLastRecoveryFees3 = "" Then strLastRecoveryFees3 = "$0.00"
                            If strLastRecoveryFees4 = "" Then strLastRecoveryFees4 = "$0.00"
                            If strLastRecoveryFees5 = "" Then strLastRecoveryFees5 = "$0.00"
                            If strLastCreditorFees1 = "" Then strLastCreditorFees1 = "$0.00"
                            If strLastCreditorFees2 = "" Then strLastCreditorFees2 = "$0.00"
                            If strLastCreditorFees3 = "" Then strLastCreditorFees3 = "$0.00"
                            If strLastCreditorFees4 = "" Then strLastCreditorFees4 = "$0.00"
                            If strLastCreditorFees5 = "" Then strLastCreditorFees5 = "$0.00"
                            If strLastCourtCosts1 = "" Then strLastCourtCosts1 = "$0.00"
                            If strLastCourtCosts2 = "" Then strLastCourtCosts2 = "$0.00"
                            If strLastCourtCosts3 = "" Then strLastCourtCosts3 = "$0.00"
                            If strLastCourtCosts4 = "" Then strLastCourtCosts4 = "$0.00"
                            If strLastCourtCosts5 = "" Then strLastCourtCosts5 = "$0.00"
                            If strLastInterestOwed = "" Then strLastInterestOwed = "$0.00"
                            If strLastPrincipalOwed = "" Then strLastPrincipalOwed = "$0.00"
                            If strLastCourtOwed = "" Then strLastCourtOwed = "$0.00"
                            If strSavedPayments = "" Then strSavedPayments = "$0.00"
                            If strSavedRebates = "" Then strSavedRebates = "$0.00"
                            If strSavedRecoveryFees = "" Then strSavedRecoveryFees = "$0.00"
                            If strSavedCreditorFees = "" Then strSavedCreditorFees = "$0.00"
                            If strSavedCourtCosts = "" Then strSavedCourtCosts = "$0.00"
                            If strSavedInterest = "" Then strSavedInterest = "$0.00"
                            If strOwePrincipal = "" Then strOwePrincipal = "$0.00"
                            If strOweFees = "" Then strOweFees = "$0.00"
                            If strOweCosts = "" Then strOweCosts = "$0.00"
                            If strOweTotal = "" Then strOweTotal = "$0.00"
                            If strPaidPrincipal = "" Then strPaidPrincipal = "$0.00"
                            If strPaidFees = "" Then strPaidFees = "$0.00"
                            If strPaidCosts = "" Then strPaidCosts = "$0.00"
                            If strPaidTotal = "" Then strPaidTotal = "$0.00"
                            If strOwePrincipal2 = "" Then strOwePrincipal2 = "$0.00"
                            If strOweFees2 = "" Then strOweFees2 = "$0.00"
                            If strOweCosts2 = "" Then strOweCosts2 = "$0.00"
                            If strOweTotal2 = "" Then strOweTotal2 = "$0.00"
                            If strGrossInterest = "" Then strGrossInterest = "$0.00"
                            If strInterestPaid2Date = "" Then strInterestPaid2Date = "$0.00"
                            If strTotalPayments = "" Then strTotalPayments = "$0.00"
                            If strCostsFeesExpenses = "" Then strCostsFeesExpenses = "$0.00"
                            If strAdjCostsFeesExpenses = "" Then strAdjCostsFeesExpenses = "$0.00"
                            If strCostsExpenses = "" Then strCostsExpenses = "$0.00"
                            If strAdjCostsExpenses = "" Then strAdjCostsExpenses = "$0.00"
                            If strOwedCostsFeesExpenses = "" Then strOwedCostsFeesExpenses = "$0.00"
                            If strAdjOwedCostsFeesExpenses = "" Then strAdjOwedCostsFeesExpenses = "$0.00"
                            If strOwedCostsExpenses = "" Then strOwedCostsExpenses = "$0.00"
                            If strAdjOwedCostsExpenses = "" Then strAdjOwedCostsExpenses = "$0.00"
                            If strPaidCostsFeesExpenses = "" Then strPaidCostsFeesExpenses = "$0.00"
                            If strAdjPaidCostsFeesExpenses = "" Then strAdjPaidCostsFeesExpenses = "$0.00"
                            If strPaidCostsExpenses = "" Then strPaidCostsExpenses = "$0.00"
                            If strAdjPaidCostsExpenses = "" Then strAdjPaidCostsExpenses = "$0.00"

                            sqlValues = New List(Of Object)
                            ' The statement has 76 columns and 76 value positions in the same
                            ' order. Each blank LastDate becomes a NULL literal with no list
                            ' entry, so the list holds 71 to 76 values. With LastDate1 and
                            ' LastDate2 set and the rest blank, it holds 73.
                            sSQL = "INSERT INTO Payment1 ("
                            sSQL = sSQL & "AccountNumber, CurrentPrincipal,"
                            sSQL = sSQL & " CurrentInterest, CurrentRecoveryFees,"
                            sSQL = sSQL & " CurrentOJCFees, CurrentCourtCosts,"
                            sSQL = sSQL & " CurrentBalance, PerDiem, InterestStartDate,"
                            sSQL = sSQL & " LastDate1, LastDate2, LastDate3, LastDate4,"
                            sSQL = sSQL & " LastDate5, LastPayment1, LastPayment2,"
                            sSQL = sSQL & " LastPayment3, LastPayment4, LastPayment5,"
                            sSQL = sSQL & " LastRebate1, LastRebate2, LastRebate3,"
                            sSQL = sSQL & " LastRebate4, LastRebate5, LastRecoveryFees1,"
                            sSQL = sSQL & " LastRecoveryFees2, LastRecoveryFees3, LastRecoveryFees4,"
                            sSQL = sSQL & " LastRecoveryFees5, LastCreditorFees1, LastCreditorFees2,"
                            sSQL = sSQL & " LastCreditorFees3, LastCreditorFees4, LastCreditorFees5,"
                            sSQL = sSQL & " LastCourtCosts1, LastCourtCosts2, LastCourtCosts3,"
                            sSQL = sSQL & " LastCourtCosts4, LastCourtCosts5, LastInterestOwed,"
                            sSQL = sSQL & " LastPrincipalOwed, LastCourtOwed, SavedPayments,"
                            sSQL = sSQL & " SavedRebates, SavedRecoveryFees, SavedCreditorFees,"
                            sSQL = sSQL & " SavedCourtCosts, SavedInterest, OwePrincipal,"
                            sSQL = sSQL & " OweFees, OweCosts, OweTotal, PaidPrincipal,"
                            sSQL = sSQL & " PaidFees, PaidCosts, PaidTotal,"
                            ' OnlineID sits between PaidTotal and OwePrincipal2 in this column
                            ' list, and its value is added at the matching place further down.
                            ' Moving one without the other shifts every later value into the wrong
                            ' column.
                            sSQL = sSQL & " OnlineID, OwePrincipal2, OweFees2,"
                            sSQL = sSQL & " OweCosts2, OweTotal2, GrossInterest,"
                            sSQL = sSQL & " InterestPaid2Date, TotalPayments,"
                            sSQL = sSQL & " CostsFeesExpenses, AdjCostsFeesExpenses,"
                            sSQL = sSQL & " CostsExpenses, AdjCostsExpenses,"
                            sSQL = sSQL & " OwedCostsFeesExpenses, AdjOwedCostsFeesExpenses,"
                            sSQL = sSQL & " OwedCostsExpenses, AdjOwedCostsExpenses,"
                            sSQL = sSQL & " PaidCostsFeesExpenses, AdjPaidCostsFeesExpenses,"
                            sSQL = sSQL & " PaidCostsExpenses, AdjPaidCostsExpenses"
                            sSQL = sSQL & ") VALUES ("
                            ' AccountNumber is the first "?" and the first list entry, matching
                            ' the first column.
                            sSQL = sSQL & AddSqlValue(sqlValues, strAccountNumber)
                            ' From CurrentPrincipal on, every amount goes in as a Decimal. PerDiem
                            ' and InterestStartDate go in as the text read, with no blank default.
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCurrentPrincipal, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCurrentInterest, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCurrentRecoveryFees, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCurrentOJCFees, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCurrentCourtCosts, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCurrentBalance, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, strPerDiem)
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, strInterestStartDate)
                            ' LastDate1 to LastDate5 come from DateTime.ToString, and CDate parses
                            ' them back under the current culture. A blank date is sent as NULL
                            ' instead, because CDate throws on an empty string.
                            If strLastDate1 > "" Then
                                ' A non-blank date that CDate cannot parse throws here. The method
                                ' then ends after the judgment row has been inserted but before
                                ' this Payment1 row.
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CDate(strLastDate1))
                            Else
                                ' NULL here takes no list entry, so the next "?" still binds to
                                ' the LastPayment1 value.
                                sSQL = sSQL & ", NULL"
                            End If
                            If strLastDate2 > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CDate(strLastDate2))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            If strLastDate3 > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CDate(strLastDate3))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            If strLastDate4 > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CDate(strLastDate4))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            If strLastDate5 > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CDate(strLastDate5))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            ' LastPayment1 through AdjPaidCostsExpenses were all defaulted to
                            ' "$0.00" above when blank. None of them is sent as NULL; a blank one
                            ' becomes zero.
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastPayment1, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastPayment2, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastPayment3, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastPayment4, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastPayment5, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRebate1, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRebate2, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRebate3, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRebate4, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRebate5, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRecoveryFees1, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRecoveryFees2, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRecoveryFees3, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRecoveryFees4, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastRecoveryFees5, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCreditorFees1, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCreditorFees2, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCreditorFees3, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCreditorFees4, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCreditorFees5, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCourtCosts1, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCourtCosts2, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCourtCosts3, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCourtCosts4, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCourtCosts5, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastInterestOwed, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastPrincipalOwed, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strLastCourtOwed, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strSavedPayments, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strSavedRebates, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strSavedRecoveryFees, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strSavedCreditorFees, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strSavedCourtCosts, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strSavedInterest, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOwePrincipal, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOweFees, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOweCosts, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOweTotal, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strPaidPrincipal, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strPaidFees, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strPaidCosts, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strPaidTotal, Decimal))
                            ' This value pairs with OnlineID in the column list, between PaidTotal
                            ' and OwePrincipal2.
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, p_strOnlineID(p_shoDataBase))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOwePrincipal2, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOweFees2, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOweCosts2, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOweTotal2, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strGrossInterest, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strInterestPaid2Date, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strTotalPayments, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCostsFeesExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strAdjCostsFeesExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCostsExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strAdjCostsExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOwedCostsFeesExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strAdjOwedCostsFeesExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOwedCostsExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strAdjOwedCostsExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strPaidCostsFeesExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strAdjPaidCostsFeesExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strPaidCostsExpenses, Decimal))
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strAdjPaidCostsExpenses, Decimal))
                            ' Closes the VALUES list after AdjPaidCostsExpenses, the 76th value
                            ' position.
                            sSQL = sSQL & ");"
                            ' Runs once per Payment1 row. The list is rebuilt for the next row at
                            ' the top of this insert.
                            ExecuteWithValues(sSQL, sqlValues)

                        Next
                    End If

                    ' The Payment2 query gets its own list, built after the Payment1 loop has
                    ' finished with m_recSelectP.
                    sqlValues = New List(Of Object)
                    sSQL = "SELECT Payment2.* FROM Payment2 WHERE AccountNumber = " & AddSqlValue(sqlValues, strAccountNumber)
                    ' Only Payment2 rows whose MMInsert is an empty string or NULL are copied. Both tests are
                    ' needed because NULL never equals '' in SQL.
                    sSQL = sSQL & " AND (Payment2.MMInsert = '' OR Payment2.MMInsert IS NULL)"

                    ' The OnlineID test follows the MMInsert test, so for sources 2 to 5 the list
                    ' reads {AccountNumber, OnlineID}. The '' in the text is a literal, not a "?".
                    If p_shoDataBase > 1 Then
                        sSQL = sSQL & " AND OnlineID = " & AddSqlValue(sqlValues, p_strOnlineID(p_shoDataBase)) & ";"
                    End If
                    Select Case p_shoDataBase
                        Case 1
                            sSQL = sSQL & ";"
                            If (m_Connection.State = ConnectionState.Closed) Or (m_Connection.State = ConnectionState.Broken) Then GetConnection()
                            ' Payment2 reuses m_daDataAdapterP, and the adapter made for Payment1
                            ' is replaced here.
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_Connection)
                        Case 2
                            If (m_ConnectionDB2.State = ConnectionState.Closed) Or (m_ConnectionDB2.State = ConnectionState.Broken) Then GetConnectionDB2()
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_ConnectionDB2)
                        Case 3
                            If (m_ConnectionDB3.State = ConnectionState.Closed) Or (m_ConnectionDB3.State = ConnectionState.Broken) Then GetConnectionDB3()
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_ConnectionDB3)
                        Case 4
                            If (m_ConnectionDB4.State = ConnectionState.Closed) Or (m_ConnectionDB4.State = ConnectionState.Broken) Then GetConnectionDB4()
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_ConnectionDB4)
                        Case 5
                            If (m_ConnectionDB5.State = ConnectionState.Closed) Or (m_ConnectionDB5.State = ConnectionState.Broken) Then GetConnectionDB5()
                            m_daDataAdapterP = New OleDbDataAdapter(sSQL, m_ConnectionDB5)
                    End Select
                    SetSelectValues(m_daDataAdapterP, sqlValues)
                    ' Clearing drops the last Payment1 rows read into this shared table, so only Payment2 rows
                    ' are walked below.
                    m_recSelectP.Clear()
                    m_daDataAdapterP.Fill(m_recSelectP)

                    ' An account with no Payment2 rows whose MMInsert is blank or NULL gets no
                    ' Payment2 rows in the working database.
                    If m_recSelectP.Rows.Count > 0 Then
                        For j = 0 To (m_recSelectP.Rows.Count - 1)
                            ' After ToString and Trim, a NULL field and an empty one both read as "", so both
                            ' are stored as NULL below.
                            strPaymentDate = Trim(m_recSelectP.Rows(j).Item("PaymentDate").ToString)
                            strPayment = Trim(m_recSelectP.Rows(j).Item("Payment").ToString)
                            strRebate = Trim(m_recSelectP.Rows(j).Item("Rebate").ToString)
                            strAppInterest = Trim(m_recSelectP.Rows(j).Item("AppInterest").ToString)
                            strRecovery_Fees = Trim(m_recSelectP.Rows(j).Item("Recovery_Fees").ToString)
                            strOJC_Fees = Trim(m_recSelectP.Rows(j).Item("OJC_Fees").ToString)
                            strCourt_Costs = Trim(m_recSelectP.Rows(j).Item("Court_Costs").ToString)

                            ' Nine columns and nine value positions. Each blank field from
                            ' PaymentDate to Court_Costs becomes a NULL literal, so the list holds
                            ' 2 to 9 values and always includes AccountNumber and OnlineID.
                            sqlValues = New List(Of Object)
                            sSQL = "INSERT INTO Payment2 ("
                            sSQL = sSQL & "AccountNumber, PaymentDate, Payment, Rebate,"
                            sSQL = sSQL & " AppInterest, Recovery_Fees, OJC_Fees, Court_Costs,"
                            sSQL = sSQL & " OnlineID"
                            sSQL = sSQL & ") VALUES ("
                            sSQL = sSQL & AddSqlValue(sqlValues, strAccountNumber)
                            ' Unlike Payment1, a blank Payment2 field is stored as NULL rather than as zero.
                            If strPaymentDate > "" Then
                                ' CType from String to Date throws on text it cannot parse, and
                                ' the method then ends with this Payment2 row not inserted.
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strPaymentDate, Date))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            If strPayment > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strPayment, Decimal))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            If strRebate > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strRebate, Decimal))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            If strAppInterest > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strAppInterest, Decimal))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            If strRecovery_Fees > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strRecovery_Fees, Decimal))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            If strOJC_Fees > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strOJC_Fees, Decimal))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            If strCourt_Costs > "" Then
                                sSQL = sSQL & ", " & AddSqlValue(sqlValues, CType(strCourt_Costs, Decimal))
                            Else
                                sSQL = sSQL & ", NULL"
                            End If
                            ' Every copied Payment2 row is stamped with the selected source's
                            ' OnlineID, source 1 included.
                            sSQL = sSQL & ", " & AddSqlValue(sqlValues, p_strOnlineID(p_shoDataBase)) & ");"
                            ' One insert per Payment2 row, after which the loop moves to the next
                            ' row of m_recSelectP.
                            ExecuteWithValues(sSQL, sqlValues)
                        Next
                    End If

                End If

            Next
        End If

    End Sub

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, not by name. The "?" returned here must be
    ''' concatenated into the SQL text in the same order its value is added to the list. The
    ''' literals Null, NULL, True and False written straight into the text take no list entry, so
    ''' the later values stay aligned. For example, "VALUES (" &amp; AddSqlValue(v, a) &amp; ",
    ''' Null, " &amp; AddSqlValue(v, b) &amp; ")" gives "VALUES (?, Null, ?)" with the list {a, b}.
    ''' </summary>
    Private Function AddSqlValue(ByVal values As List(Of Object), ByVal value As Object) As String
        ' Only Nothing is replaced by an empty string, so every list entry carries a value. An
        ' empty string or a DBNull passes through unchanged.
        values.Add(If(value, String.Empty))
        ' Every call returns the same marker, so only its position ties it to its value.
        Return "?"
    End Function

    ''' <summary>
    ''' The "?" name given to AddWithValue plays no part in binding. Only the order of the list
    ''' matters, and it must match the "?" marks in the SELECT text.
    ''' </summary>
    Private Sub SetSelectValues(ByVal adapter As OleDbDataAdapter, ByVal values As List(Of Object))
        ' Clearing first means the command holds exactly the values of this list, even if the
        ' SelectCommand already had parameters.
        adapter.SelectCommand.Parameters.Clear()
        For Each value As Object In values
            ' AddWithValue takes the parameter type from the value. A String goes as text, a
            ' Decimal as a number and a Date as a date-time.
            adapter.SelectCommand.Parameters.AddWithValue("?", value)
        Next
    End Sub

    ''' <summary>
    ''' All inserts run on the shared m_commandW over the working connection, which is reopened here
    ''' when it is Closed or Broken. Values are bound in list order to match the "?" marks. The
    ''' Finally clears the parameters even when ExecuteNonQuery throws, so the next statement never
    ''' starts with leftover values. The exception itself still reaches the caller.
    ''' </summary>
    Private Sub ExecuteWithValues(ByVal sql As String, ByVal values As List(Of Object))
        ' Each insert checks the working connection again, so one that broke during a long copy is
        ' reopened before the next statement.
        If (m_ConnectionW.State = ConnectionState.Closed) Or (m_ConnectionW.State = ConnectionState.Broken) Then GetConnectionW()
        ' m_commandW is shared by every insert, and its text and parameters are replaced on each
        ' call.
        m_commandW.CommandText = sql
        ' Clearing before adding, as well as after executing, keeps the parameter count equal to
        ' the number of entries in values.
        m_commandW.Parameters.Clear()
        For Each value As Object In values
            m_commandW.Parameters.AddWithValue("?", value)
        Next
        Try
            ' The number of "?" marks in sql must equal the number of parameters just added, or
            ' the bound values shift or the command fails.
            m_commandW.ExecuteNonQuery()
        Finally
            m_commandW.Parameters.Clear()
        End Try
    End Sub

End Class
