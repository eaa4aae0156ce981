Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies one creditor's records from the database chosen by p_shoDataBase (1 to 5) into the
    ''' work database behind m_ConnectionW. It copies the Creditors rows whose IDNumber is
    ''' m_strCreditorID, then the Judgment rows naming that creditor as CreditorID or CreditorID2,
    ''' then each copied judgment's Payment1 rows. Reads use a new OleDbDataAdapter on that
    ''' database's connection, and writes go through m_commandW. Every row written carries
    ''' p_strOnlineID(p_shoDataBase). For databases above 1, the method returns without further
    ''' writes whenever p_shoHasInternet is 0.
    ''' </summary>
    Private Sub Populate4Query()

        ' The loop counters are Short. a_CNT is set to 1 when the current judgment row is to be
        ' copied, and a_CNT3 walks the payment rows. In the Dim lines below that list several
        ' names before one As String, every name is a String.
        Dim a_CNT, a_CNT2, a_CNT3, a_Num As Short
        Dim z8888 As String
        Dim a_Amount, a_AwardDate, a_InterestDate, a_APR, a_CourtCost As String
        Dim a_OJCFees, a_JC_Fee, a_My_Fee, a_ClosedDate, a_SatisfiedDate As String
        Dim a_LastDate1, a_LastDate2, a_LastDate3, a_LastDate4, a_LastDate5 As String
        Dim a_LastRebate1, a_LastRebate2, a_LastRebate3, a_LastRebate4, a_LastRebate5 As String
        Dim a_LastRecoveryFees1, a_LastRecoveryFees2, a_LastRecoveryFees3 As String
        Dim a_LastRecoveryFees4, a_LastRecoveryFees5, a_LastCreditorFees1 As String
        Dim a_LastCreditorFees2, a_LastCreditorFees3, a_LastCreditorFees4 As String
        Dim a_LastCreditorFees5, a_LastCourtCosts1, a_LastCourtCosts2 As String
        Dim a_LastCourtCosts3, a_LastCourtCosts4, a_LastCourtCosts5 As String
        Dim a_CurrentPrincipal, a_CurrentInterest, a_CurrentRecoveryFees, a_CurrentOJCFees As String
        Dim a_CurrentCourtCosts, a_CurrentBalance, a_PerDiem, a_InterestStartDate As String
        Dim a_LastPayment1, a_LastPayment2, a_LastPayment3, a_LastPayment4, a_LastPayment5 As String
        Dim a_LastInterestOwed, a_LastPrincipalOwed, a_LastCourtOwed, a_CreditorDate(12), a_SavedPayments As String
        Dim a_SavedRebates, a_SavedRecoveryFees, a_SavedCreditorFees, a_SavedCourtCosts As String
        Dim a_SavedInterest, a_OwePrincipal, a_OweFees, a_OweCosts, a_OweTotal As String
        Dim a_PaidPrincipal, a_PaidFees, a_PaidCosts, a_PaidTotal As String
        Dim a_OwePrincipal2, a_OweFees2, a_OweCosts2, a_OweTotal2 As String
        Dim a_AppPrincipal(12), a_AppCreditorFees(12), a_AppCourtCosts(12), a_AppMemo(12) As String
        Dim a_AccountNumber, a_IDNumber, a_CreditorID, a_CreditorID2 As String
        Dim a_AccountType, a_AccountStatus, a_PercentPrincipal, a_PercentCreditorFees, a_PercentCourtCosts As String
        Dim a_UserDefined1, a_UserDefined2, a_UserDefined3, a_Solicitation, a_Purged As String
        Dim a_AppMemoHolder, a_Char As String
        Dim a_Count, Count01 As Short

        ' For any database above 1, CheckInternet runs with TimerInternet off, so no timer tick
        ' comes in during the check. p_shoHasInternet is read right after it, and with no
        ' connection the method leaves before any query. Database 1 skips this check.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                Exit Sub
            End If
            TimerInternet.Enabled = True
        End If

        ' The filter is built as text, with the ID's apostrophes doubled by EscapeQuotes, so an ID
        ' of AB'C becomes 'AB''C' inside the literal. Databases above 1 get the OnlineID clause
        ' plus the closing semicolon. Database 1 gets only the semicolon, in its Case below, so
        ' each statement ends with one semicolon.
        z8888 = "SELECT Creditors.* FROM Creditors" & _
        " WHERE IDNumber = '" & EscapeQuotes(m_strCreditorID) & "'"
        If p_shoDataBase > 1 Then
            z8888 = z8888 & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        ' Each database number has its own connection and its own connect routine. A connection
        ' that is Closed or Broken is reopened before the adapter is built on it.
        Select Case p_shoDataBase
            Case 1
                z8888 = z8888 & ";"
                If m_Connection.State = ConnectionState.Closed _
                Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed _
                Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed _
                Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed _
                Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed _
                Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB5)
        End Select
        ' m_recSelectPrint is cleared before each Fill so rows of an earlier query are not mixed
        ' in. The same table is reused for the judgment query below, so the creditor loop must
        ' finish with it first.
        m_recSelectPrint.Clear()
        m_daDataAdapterPrint.Fill(m_recSelectPrint)
        If m_recSelectPrint.Rows.Count > 0 Then
            For a_Num = 0 To m_recSelectPrint.Rows.Count - 1
                ' IDNumber goes into a local and is escaped when the INSERT is built. The other
                ' creditor columns go into the form's m_strC_ fields, where CheckCreditor sees
                ' them next.
                a_IDNumber = Trim(m_recSelectPrint.Rows(a_Num).Item("IDNumber").ToString)
                m_strC_CreditorsIDName = _
                Trim(m_recSelectPrint.Rows(a_Num).Item("C_CreditorsIDName").ToString)
                m_strC_PrimaryLastName = _
                Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryLastName").ToString)
                m_strC_PrimaryFirstName = _
                Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryFirstName").ToString)
                m_strC_PrimaryMailname = _
                Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryMailname").ToString)
                m_strC_PrimaryMailname2 = _
                Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryMailname2").ToString)
                m_strC_PrimaryEmail = Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryEmail").ToString)
                m_strC_PrimaryPhone1 = Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryPhone1").ToString)
                m_strC_PrimaryPhone2 = Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryPhone2").ToString)
                m_strC_PrimaryAddress1 = _
                Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryAddress1").ToString)
                m_strC_PrimaryAddress2 = _
                Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryAddress2").ToString)
                m_strC_PrimaryCity = Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryCity").ToString)
                m_strC_PrimaryState = Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryState").ToString)
                m_strC_PrimaryZip = Trim(m_recSelectPrint.Rows(a_Num).Item("C_PrimaryZip").ToString)
                ' CheckCreditor runs after all the m_strC_ fields are filled and before the INSERT
                ' is built. The statement takes those fields as they stand after that call and
                ' puts them into the literals without EscapeQuotes.
                CheckCreditor()
                ' The column list and the VALUES list are paired by position, so a column added or
                ' moved on one side must be added or moved on the other. Every value here is a
                ' quoted text literal, and the 15th is the OnlineID.
                z8888 = "INSERT INTO Creditors ("
                z8888 = z8888 & "IDNumber, C_CreditorsIDName, C_PrimaryLastName,"
                z8888 = z8888 & " C_PrimaryFirstName, C_PrimaryMailname,"
                z8888 = z8888 & " C_PrimaryMailname2, C_PrimaryEmail,"
                z8888 = z8888 & " C_PrimaryPhone1, C_PrimaryPhone2,"
                z8888 = z8888 & " C_PrimaryAddress1, C_PrimaryAddress2,"
                z8888 = z8888 & " C_PrimaryCity, C_PrimaryState, C_PrimaryZip,"
                z8888 = z8888 & " OnlineID"
                z8888 = z8888 & ") VALUES ("
                z8888 = z8888 & "'" & EscapeQuotes(a_IDNumber) & "'"
                z8888 = z8888 & ", '" & m_strC_CreditorsIDName & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryLastName & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryFirstName & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryMailname & "'"

                z8888 = z8888 & ", '" & m_strC_PrimaryMailname2 & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryEmail & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryPhone1 & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryPhone2 & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryAddress1 & "'"

                z8888 = z8888 & ", '" & m_strC_PrimaryAddress2 & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryCity & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryState & "'"
                z8888 = z8888 & ", '" & m_strC_PrimaryZip & "'"
                ' Database 1 also gets an OnlineID, p_strOnlineID(1), in the work database, even
                ' though its source query has no OnlineID filter.
                z8888 = z8888 & ", '" & p_strOnlineID(p_shoDataBase) & "');"

                ' The write goes to the work database through m_commandW, after reopening
                ' m_ConnectionW if it is Closed or Broken. ExecuteNonQuery runs once per creditor
                ' row read.
                If m_ConnectionW.State = ConnectionState.Closed _
                    Or m_ConnectionW.State = ConnectionState.Broken Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = z8888
                m_commandW.ExecuteNonQuery()
            Next a_Num
        End If

        ' CheckInternet is not called again, so this tests the value of p_shoHasInternet as it
        ' stands now. A 0 for a database above 1 ends the method after the creditor rows and
        ' before any judgment.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Exit Sub
        End If
        ' The parentheses keep the two creditor tests in one group. AND binds tighter than OR, so
        ' without them the OnlineID clause would apply only to the CreditorID2 test. Rows matching
        ' CreditorID under any OnlineID would then be copied.
        z8888 = "SELECT Judgment.* FROM Judgment WHERE (CreditorID = '" & EscapeQuotes(m_strCreditorID) & "'"
        z8888 = z8888 & " OR CreditorID2 = '" & EscapeQuotes(m_strCreditorID) & "')"
        If p_shoDataBase > 1 Then
            z8888 = z8888 & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        Select Case p_shoDataBase
            Case 1
                z8888 = z8888 & ";"
                If m_Connection.State = ConnectionState.Closed _
                Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed _
                Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed _
                Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed _
                Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed _
                Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB5)
        End Select
        ' The judgment rows replace the creditor rows in m_recSelectPrint, since the creditor loop
        ' above has finished with them.
        m_recSelectPrint.Clear()
        m_daDataAdapterPrint.Fill(m_recSelectPrint)

        If m_recSelectPrint.Rows.Count > 0 Then
            ' a_Num is reused as the row index. Each pass reads the account number and the second
            ' creditor first, because they decide whether the row is copied.
            For a_Num = 0 To m_recSelectPrint.Rows.Count - 1
                ' a_CNT and a_CNT2 are reset for every judgment row, so a decision to copy one row
                ' never carries over to the next.
                a_CNT = 0
                a_CNT2 = 0
                a_AccountNumber = Trim(m_recSelectPrint.Rows(a_Num).Item("AccountNumber").ToString)
                a_CreditorID2 = Trim(m_recSelectPrint.Rows(a_Num).Item("CreditorID2").ToString)
                ' A judgment with no second creditor is copied without any check against the work
                ' database.
                If a_CreditorID2 = "" Then
                    a_CNT = 1
                End If
                If a_CreditorID2 > "" Then
                    a_CNT2 = 1
                    If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                        Exit Sub
                    End If
                    ' A judgment with a CreditorID2 matches the judgment query under either of its
                    ' two creditors, so it can be reached more than once. It is copied only if the
                    ' work database has no Judgment row with this AccountNumber and OnlineID. For
                    ' example, if account X names creditors A and B, a run for A writes it, and a
                    ' later run for B finds it and skips it, so its payments are written once.
                    z8888 = "SELECT AccountNumber FROM Judgment WHERE"
                    z8888 = z8888 & " AccountNumber = '" & EscapeQuotes(a_AccountNumber) & "'"
                    z8888 = z8888 & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    If m_ConnectionW.State = ConnectionState.Closed _
                    Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    ' The check uses its own adapter and table, m_daDataAdapterJudge and
                    ' m_recSelectJudge. This leaves m_recSelectPrint intact, since the outer loop
                    ' is still walking it.
                    m_daDataAdapterJudge = New OleDb.OleDbDataAdapter(z8888, m_ConnectionW)
                    m_recSelectJudge.Clear()
                    m_daDataAdapterJudge.Fill(m_recSelectJudge)
                    ' No row found means this account is not yet in the work database under this
                    ' OnlineID, so it is marked for copying.
                    If m_recSelectJudge.Rows.Count = 0 Then
                        a_CNT = 1
                    End If
                End If
                ' Only rows marked with a_CNT = 1 are read, inserted and then followed by their
                ' payment rows.
                If a_CNT = 1 Then
                    a_CreditorID = Trim(m_recSelectPrint.Rows(a_Num).Item("CreditorID").ToString)
                    m_strCaseNumber = Trim(m_recSelectPrint.Rows(a_Num).Item("Casenumber").ToString)
                    m_strJC_Agreement_Name = Trim(m_recSelectPrint.Rows(a_Num).Item("JC_Agreement_Name").ToString)
                    m_strJD_Agreement_Name = Trim(m_recSelectPrint.Rows(a_Num).Item("JD_Agreement_Name").ToString)
                    m_strPNAMELINE1 = Trim(m_recSelectPrint.Rows(a_Num).Item("PNameLine1").ToString)
                    m_strPNAMELINE2 = Trim(m_recSelectPrint.Rows(a_Num).Item("PNameLine2").ToString)
                    m_strPNAMELINE3 = Trim(m_recSelectPrint.Rows(a_Num).Item("PNameLine3").ToString)
                    m_strPLAIN1ADDRESS = Trim(m_recSelectPrint.Rows(a_Num).Item("Plain1Address").ToString)
                    m_strPLAIN2ADDRESS = Trim(m_recSelectPrint.Rows(a_Num).Item("Plain2Address").ToString)
                    m_strPLAIN3ADDRESS = Trim(m_recSelectPrint.Rows(a_Num).Item("Plain3Address").ToString)
                    m_strDNAMELINE1 = Trim(m_recSelectPrint.Rows(a_Num).Item("DNameLine1").ToString)
                    m_strDNAMELINE2 = Trim(m_recSelectPrint.Rows(a_Num).Item("DNameLine2").ToString)
                    m_strDNAMELINE3 = Trim(m_recSelectPrint.Rows(a_Num).Item("DNameLine3").ToString)
                    m_strDEF1ADDRESS = Trim(m_recSelectPrint.Rows(a_Num).Item("Def1Address").ToString)
                    m_strDEF2ADDRESS = Trim(m_recSelectPrint.Rows(a_Num).Item("Def2Address").ToString)
                    m_strDEF3ADDRESS = Trim(m_recSelectPrint.Rows(a_Num).Item("Def3Address").ToString)
                    m_strCOURT = Trim(m_recSelectPrint.Rows(a_Num).Item("Court").ToString)
                    m_strCourtAddress = Trim(m_recSelectPrint.Rows(a_Num).Item("CourtAddress").ToString)
                    m_strCOUNTY_PREFIX = Trim(m_recSelectPrint.Rows(a_Num).Item("County_Prefix").ToString)
                    m_strCOUNTY_POSTFIX = Trim(m_recSelectPrint.Rows(a_Num).Item("County_Postfix").ToString)
                    m_strCOUNTY = Trim(m_recSelectPrint.Rows(a_Num).Item("County").ToString)
                    m_strSTATE = Trim(m_recSelectPrint.Rows(a_Num).Item("State").ToString)
                    a_Amount = Trim(m_recSelectPrint.Rows(a_Num).Item("Amount").ToString)
                    a_AwardDate = Trim(m_recSelectPrint.Rows(a_Num).Item("AwardDate").ToString)
                    a_InterestDate = Trim(m_recSelectPrint.Rows(a_Num).Item("InterestDate").ToString)
                    a_APR = Trim(m_recSelectPrint.Rows(a_Num).Item("APR").ToString)
                    a_CourtCost = Trim(m_recSelectPrint.Rows(a_Num).Item("CourtCost").ToString)
                    a_OJCFees = Trim(m_recSelectPrint.Rows(a_Num).Item("OJCFees").ToString)
                    a_JC_Fee = Trim(m_recSelectPrint.Rows(a_Num).Item("JC_Fee").ToString)
                    a_My_Fee = Trim(m_recSelectPrint.Rows(a_Num).Item("My_Fee").ToString)
                    a_ClosedDate = Trim(m_recSelectPrint.Rows(a_Num).Item("ClosedDate").ToString)
                    a_SatisfiedDate = Trim(m_recSelectPrint.Rows(a_Num).Item("SatisfiedDate").ToString)
                    m_strReasonForClose = Trim(m_recSelectPrint.Rows(a_Num).Item("ReasonForClose").ToString)
                    a_UserDefined1 = Trim(m_recSelectPrint.Rows(a_Num).Item("UserDefined1").ToString)
                    a_UserDefined2 = Trim(m_recSelectPrint.Rows(a_Num).Item("UserDefined2").ToString)
                    a_UserDefined3 = Trim(m_recSelectPrint.Rows(a_Num).Item("UserDefined3").ToString)
                    a_Purged = Trim(m_recSelectPrint.Rows(a_Num).Item("Purged").ToString)
                    a_Solicitation = Trim(m_recSelectPrint.Rows(a_Num).Item("Solicitation").ToString)
                    a_AccountType = Trim(m_recSelectPrint.Rows(a_Num).Item("AccountType").ToString)
                    a_AccountStatus = Trim(m_recSelectPrint.Rows(a_Num).Item("AccountStatus").ToString)
                    a_PercentPrincipal = Trim(m_recSelectPrint.Rows(a_Num).Item("PercentPrincipal").ToString)
                    a_PercentCreditorFees = Trim(m_recSelectPrint.Rows(a_Num).Item("PercentCreditorFees").ToString)
                    a_PercentCourtCosts = Trim(m_recSelectPrint.Rows(a_Num).Item("PercentCourtCosts").ToString)
                    ' CheckAccount runs after the m_str judgment fields are set and before the
                    ' INSERT uses them. As with the creditor fields, those values go into the
                    ' literals as they stand after the call.
                    CheckAccount()
                    ' The column and value lists are again paired by position, 49 of each, ending
                    ' with OnlineID. A change on one side needs the same change on the other.
                    z8888 = "INSERT INTO Judgment ("
                    z8888 = z8888 & "AccountNumber, Casenumber, JC_Agreement_Name,"
                    z8888 = z8888 & " JD_Agreement_Name, PNameLine1, PNameLine2,"
                    z8888 = z8888 & " PNameLine3, Plain1Address, Plain2Address,"
                    z8888 = z8888 & " Plain3Address, DNameLine1, DNameLine2,"
                    z8888 = z8888 & " DNameLine3, Def1Address, Def2Address,"
                    z8888 = z8888 & " Def3Address, Court, CourtUpperCase, CourtAddress,"
                    z8888 = z8888 & " County_Prefix, County_Postfix, County,"
                    z8888 = z8888 & " CountyUpperCase, State, StateUpperCase, Amount,"
                    z8888 = z8888 & " AwardDate, InterestDate, APR, CourtCost,"
                    z8888 = z8888 & " OJCFees, JC_Fee, My_Fee, CreditorID, CreditorID2,"
                    z8888 = z8888 & " ClosedDate, SatisfiedDate, ReasonForClose,"
                    z8888 = z8888 & " UserDefined1, UserDefined2, UserDefined3,"
                    z8888 = z8888 & " Purged, Solicitation, AccountType, AccountStatus,"
                    z8888 = z8888 & " PercentPrincipal, PercentCreditorFees,"
                    z8888 = z8888 & " PercentCourtCosts, OnlineID"
                    z8888 = z8888 & ") VALUES ("
                    z8888 = z8888 & "'" & EscapeQuotes(a_AccountNumber) & "'"
                    z8888 = z8888 & ", '" & m_strCaseNumber & "'"
                    z8888 = z8888 & ", '" & m_strJC_Agreement_Name & "'"
                    z8888 = z8888 & ", '" & m_strJD_Agreement_Name & "'"
                    z8888 = z8888 & ", '" & m_strPNAMELINE1 & "'"

                    z8888 = z8888 & ", '" & m_strPNAMELINE2 & "'"
                    z8888 = z8888 & ", '" & m_strPNAMELINE3 & "'"
                    z8888 = z8888 & ", '" & m_strPLAIN1ADDRESS & "'"
                    z8888 = z8888 & ", '" & m_strPLAIN2ADDRESS & "'"
                    z8888 = z8888 & ", '" & m_strPLAIN3ADDRESS & "'"

                    z8888 = z8888 & ", '" & m_strDNAMELINE1 & "'"
                    z8888 = z8888 & ", '" & m_strDNAMELINE2 & "'"
                    z8888 = z8888 & ", '" & m_strDNAMELINE3 & "'"
                    z8888 = z8888 & ", '" & m_strDEF1ADDRESS & "'"
                    z8888 = z8888 & ", '" & m_strDEF2ADDRESS & "'"

                    z8888 = z8888 & ", '" & m_strDEF3ADDRESS & "'"
                    z8888 = z8888 & ", '" & m_strCOURT & "'"
                    ' Court, County and State are each written twice, the second time in upper
                    ' case. Each upper-case value comes right after its own value, matching
                    ' CourtUpperCase, CountyUpperCase and StateUpperCase in the column list.
                    z8888 = z8888 & ", '" & UCase(m_strCOURT) & "'"
                    z8888 = z8888 & ", '" & m_strCourtAddress & "'"
                    z8888 = z8888 & ", '" & m_strCOUNTY_PREFIX & "'"

                    z8888 = z8888 & ", '" & m_strCOUNTY_POSTFIX & "'"
                    z8888 = z8888 & ", '" & m_strCOUNTY & "'"
                    z8888 = z8888 & ", '" & UCase(m_strCOUNTY) & "'"
                    z8888 = z8888 & ", '" & m_strSTATE & "'"
                    z8888 = z8888 & ", '" & UCase(m_strSTATE) & "'"

                    ' Amount, CourtCost and OJCFees pass through CDec. Currency text of the $0.00
                    ' form is turned into a Decimal, whose text goes into the quotes without a
                    ' currency sign or group separators. CDec raises an error on text that is not
                    ' a number, empty text included.
                    z8888 = z8888 & ", '" & CDec(a_Amount) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_AwardDate) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_InterestDate) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_APR) & "'"
                    z8888 = z8888 & ", '" & CDec(a_CourtCost) & "'"

                    z8888 = z8888 & ", '" & CDec(a_OJCFees) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_JC_Fee) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_My_Fee) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_CreditorID) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_CreditorID2) & "'"

                    ' An empty ClosedDate or SatisfiedDate becomes an SQL Null rather than an
                    ' empty quoted string. A Null in the source reads as empty through ToString,
                    ' so it stays Null in the copy.
                    If a_ClosedDate > "" Then
                        z8888 = z8888 & ", '" & EscapeQuotes(a_ClosedDate) & "'"
                    Else
                        z8888 = z8888 & ", Null"
                    End If
                    If a_SatisfiedDate > "" Then
                        z8888 = z8888 & ", '" & EscapeQuotes(a_SatisfiedDate) & "'"
                    Else
                        z8888 = z8888 & ", Null"
                    End If
                    z8888 = z8888 & ", '" & m_strReasonForClose & "'"
                    ' The five flags are matched on their text. A Boolean column read through
                    ' ToString gives True or False, and UCase makes the test ignore case. Anything
                    ' else is written as False, including a Null, which reads as empty text.
                    If UCase(a_UserDefined1) = "TRUE" _
                    Then
                        z8888 = z8888 & ", True"
                    Else
                        z8888 = z8888 & ", False"
                    End If
                    If UCase(a_UserDefined2) = "TRUE" _
                    Then
                        z8888 = z8888 & ", True"
                    Else
                        z8888 = z8888 & ", False"
                    End If
                    If UCase(a_UserDefined3) = "TRUE" _
                    Then
                        z8888 = z8888 & ", True"
                    Else
                        z8888 = z8888 & ", False"
                    End If
                    If UCase(a_Purged) = "TRUE" _
                    Then
                        z8888 = z8888 & ", True"
                    Else
                        z8888 = z8888 & ", False"
                    End If
                    If UCase(a_Solicitation) = "TRUE" _
                    Then
                        z8888 = z8888 & ", True"
                    Else
                        z8888 = z8888 & ", False"
                    End If
                    z8888 = z8888 & ", '" & EscapeQuotes(a_AccountType) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_AccountStatus) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_PercentPrincipal) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_PercentCreditorFees) & "'"
                    z8888 = z8888 & ", '" & EscapeQuotes(a_PercentCourtCosts) & "'"
                    ' The copied judgment carries the OnlineID of the source database, the same
                    ' one the work-database check above searches for.
                    z8888 = z8888 & ", '" & p_strOnlineID(p_shoDataBase) & "');"
                    If m_ConnectionW.State = ConnectionState.Closed _
                    Or m_ConnectionW.State = ConnectionState.Broken Then
                        GetConnectionW()
                    End If
                    m_commandW.CommandText = z8888
                    m_commandW.ExecuteNonQuery()

                    ' The Payment1 rows are read from the same source database by AccountNumber,
                    ' through m_daDataAdapterP and m_recSelectP. This leaves the judgment rows in
                    ' m_recSelectPrint undisturbed while their loop continues. The OnlineID clause
                    ' and semicolon follow the pattern used above.
                    z8888 = "SELECT Payment1.* FROM Payment1 WHERE AccountNumber = '" & _
                    EscapeQuotes(a_AccountNumber) & "'"
                    If p_shoDataBase > 1 Then
                        z8888 = z8888 & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                    End If
                    Select Case p_shoDataBase
                        Case 1
                            z8888 = z8888 & ";"
                            If m_Connection.State = ConnectionState.Closed _
                            Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(z8888, m_Connection)
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed _
                            Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB2)
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed _
                            Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB3)
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed _
                            Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB4)
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed _
                            Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(z8888, m_ConnectionDB5)
                    End Select
                    m_recSelectP.Clear()
                    m_daDataAdapterP.Fill(m_recSelectP)
                    If m_recSelectP.Rows.Count > 0 Then
                        ' Each Payment1 row of the account gets its own INSERT. All its columns
                        ' are first read as trimmed text.
                        For a_CNT3 = 0 To m_recSelectP.Rows.Count - 1
                            a_CurrentPrincipal = Trim(m_recSelectP.Rows(a_CNT3).Item("CurrentPrincipal").ToString)
                            a_CurrentInterest = Trim(m_recSelectP.Rows(a_CNT3).Item("CurrentInterest").ToString)
                            a_CurrentRecoveryFees = Trim(m_recSelectP.Rows(a_CNT3).Item("CurrentRecoveryFees").ToString)
                            a_CurrentOJCFees = Trim(m_recSelectP.Rows(a_CNT3).Item("CurrentOJCFees").ToString)
                            a_CurrentCourtCosts = Trim(m_recSelectP.Rows(a_CNT3).Item("CurrentCourtCosts").ToString)
                            a_CurrentBalance = Trim(m_recSelectP.Rows(a_CNT3).Item("CurrentBalance").ToString)
                            a_PerDiem = Trim(m_recSelectP.Rows(a_CNT3).Item("PerDiem").ToString)
                            a_InterestStartDate = Trim(m_recSelectP.Rows(a_CNT3).Item("InterestStartDate").ToString)
                            a_LastDate1 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastDate1").ToString)
                            a_LastDate2 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastDate2").ToString)
                            a_LastDate3 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastDate3").ToString)
                            a_LastDate4 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastDate4").ToString)
                            a_LastDate5 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastDate5").ToString)
                            a_LastPayment1 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastPayment1").ToString)
                            a_LastPayment2 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastPayment2").ToString)
                            a_LastPayment3 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastPayment3").ToString)
                            a_LastPayment4 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastPayment4").ToString)
                            a_LastPayment5 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastPayment5").ToString)
                            a_LastRebate1 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRebate1").ToString)
                            a_LastRebate2 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRebate2").ToString)
                            a_LastRebate3 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRebate3").ToString)
                            a_LastRebate4 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRebate4").ToString)
                            a_LastRebate5 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRebate5").ToString)
                            a_LastRecoveryFees1 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRecoveryFees1").ToString)
                            a_LastRecoveryFees2 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRecoveryFees2").ToString)
                            a_LastRecoveryFees3 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRecoveryFees3").ToString)
                            a_LastRecoveryFees4 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRecoveryFees4").ToString)
                            a_LastRecoveryFees5 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastRecoveryFees5").ToString)
                            a_LastCreditorFees1 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCreditorFees1").ToString)
                            a_LastCreditorFees2 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCreditorFees2").ToString)
                            a_LastCreditorFees3 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCreditorFees3").ToString)
                            a_LastCreditorFees4 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCreditorFees4").ToString)
                            a_LastCreditorFees5 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCreditorFees5").ToString)
                            a_LastCourtCosts1 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCourtCosts1").ToString)
                            a_LastCourtCosts2 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCourtCosts2").ToString)
                            a_LastCourtCosts3 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCourtCosts3").ToString)
                            a_LastCourtCosts4 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCourtCosts4").ToString)
                            a_LastCourtCosts5 = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCourtCosts5").ToString)
                            a_LastInterestOwed = Trim(m_recSelectP.Rows(a_CNT3).Item("LastInterestOwed").ToString)
                            a_LastPrincipalOwed = Trim(m_recSelectP.Rows(a_CNT3).Item("LastPrincipalOwed").ToString)
                            a_LastCourtOwed = Trim(m_recSelectP.Rows(a_CNT3).Item("LastCourtOwed").ToString)
                            a_SavedPayments = Trim(m_recSelectP.Rows(a_CNT3).Item("SavedPayments").ToString)
                            a_SavedRebates = Trim(m_recSelectP.Rows(a_CNT3).Item("SavedRebates").ToString)
                            a_SavedRecoveryFees = Trim(m_recSelectP.Rows(a_CNT3).Item("SavedRecoveryFees").ToString)
                            a_SavedCreditorFees = Trim(m_recSelectP.Rows(a_CNT3).Item("SavedCreditorFees").ToString)
                            a_SavedCourtCosts = Trim(m_recSelectP.Rows(a_CNT3).Item("SavedCourtCosts").ToString)
                            a_SavedInterest = Trim(m_recSelectP.Rows(a_CNT3).Item("SavedInterest").ToString)
                            a_OwePrincipal = Trim(m_recSelectP.Rows(a_CNT3).Item("OwePrincipal").ToString)
                            a_OweFees = Trim(m_recSelectP.Rows(a_CNT3).Item("OweFees").ToString)
                            a_OweCosts = Trim(m_recSelectP.Rows(a_CNT3).Item("OweCosts").ToString)
                            a_OweTotal = Trim(m_recSelectP.Rows(a_CNT3).Item("OweTotal").ToString)
                            a_PaidPrincipal = Trim(m_recSelectP.Rows(a_CNT3).Item("PaidPrincipal").ToString)
                            a_PaidFees = Trim(m_recSelectP.Rows(a_CNT3).Item("PaidFees").ToString)
                            a_PaidCosts = Trim(m_recSelectP.Rows(a_CNT3).Item("PaidCosts").ToString)
                            a_PaidTotal = Trim(m_recSelectP.Rows(a_CNT3).Item("PaidTotal").ToString)
                            a_OwePrincipal2 = Trim(m_recSelectP.Rows(a_CNT3).Item("OwePrincipal2").ToString)
                            a_OweFees2 = Trim(m_recSelectP.Rows(a_CNT3).Item("OweFees2").ToString)
                            a_OweCosts2 = Trim(m_recSelectP.Rows(a_CNT3).Item("OweCosts2").ToString)
                            a_OweTotal2 = Trim(m_recSelectP.Rows(a_CNT3).Item("OweTotal2").ToString)
                            ' Application rows run from 2 to 12, eleven in all, so elements 0 and
                            ' 1 of these arrays are never set. Str puts a leading space before a
                            ' positive number, so Trim(Str(5)) gives 5, and the column name is
                            ' CreditorDate5.
                            For a_Count = 2 To 12
                                a_CreditorDate(a_Count) = Trim(m_recSelectP.Rows(a_CNT3).Item("CreditorDate" & Trim(Str(a_Count))).ToString)
                                a_AppPrincipal(a_Count) = Trim(m_recSelectP.Rows(a_CNT3).Item("AppPrincipal" & Trim(Str(a_Count))).ToString)
                                a_AppCreditorFees(a_Count) = Trim(m_recSelectP.Rows(a_CNT3).Item("AppCreditorFees" & Trim(Str(a_Count))).ToString)
                                a_AppCourtCosts(a_Count) = Trim(m_recSelectP.Rows(a_CNT3).Item("AppCourtCosts" & Trim(Str(a_Count))).ToString)
                                ' Empty application amounts become $0.00 because CDec, applied
                                ' when the INSERT is built, fails on empty text.
                                If a_AppPrincipal(a_Count) = "" Then
                                    a_AppPrincipal(a_Count) = "$0.00"
                                End If

                                If a_AppCreditorFees(a_Count) = "" Then
                                    a_AppCreditorFees(a_Count) = "$0.00"
                                End If

                                If a_AppCourtCosts(a_Count) = "" Then
                                    a_AppCourtCosts(a_Count) = "$0.00"
                                End If

                                a_AppMemo(a_Count) = Trim(m_recSelectP.Rows(a_CNT3).Item("AppMemo" & Trim(Str(a_Count))).ToString)
                                'insert a second apostrophe
                                If InStr(a_AppMemo(a_Count), "'") > 0 Then
                                    ' Each apostrophe in the memo is written twice, so don't
                                    ' becomes don''t, the same result EscapeQuotes gives. The memo
                                    ' therefore goes into the INSERT without EscapeQuotes, because
                                    ' a second pass would double its apostrophes again.
                                    a_AppMemoHolder = ""
                                    For Count01 = 1 To Len(a_AppMemo(a_Count))
                                        a_Char = Mid(a_AppMemo(a_Count), Count01, 1)
                                        If a_Char = "'" Then
                                            a_AppMemoHolder = a_AppMemoHolder & "'"
                                        End If
                                        a_AppMemoHolder = a_AppMemoHolder & a_Char
                                    Next Count01
                                    a_AppMemo(a_Count) = a_AppMemoHolder
                                End If
                            Next a_Count

                            ' The remaining amounts get the same $0.00 default, each because it
                            ' goes through CDec below. PerDiem and InterestStartDate get no
                            ' default, since they are written through EscapeQuotes as text.
                            If a_CurrentPrincipal = "" Then
                                a_CurrentPrincipal = "$0.00"
                            End If
                            If a_CurrentInterest = "" Then
                                a_CurrentInterest = "$0.00"
                            End If
                            If a_CurrentRecoveryFees = "" Then
                                a_CurrentRecoveryFees = "$0.00"
                            End If
                            If a_CurrentOJCFees = "" Then
                                a_CurrentOJCFees = "$0.00"
                            End If
                            If a_CurrentCourtCosts = "" Then
                                a_CurrentCourtCosts = "$0.00"
                            End If
                            If a_CurrentBalance = "" Then
                                a_CurrentBalance = "$0.00"
                            End If
                            If a_LastPayment1 = "" Then
                                a_LastPayment1 = "$0.00"
                            End If
                            If a_LastPayment2 = "" Then
                                a_LastPayment2 = "$0.00"
                            End If
                            If a_LastPayment3 = "" Then
                                a_LastPayment3 = "$0.00"
                            End If
                            If a_LastPayment4 = "" Then
                                a_LastPayment4 = "$0.00"
                            End If
                            If a_LastPayment5 = "" Then
                                a_LastPayment5 = "$0.00"
                            End If
                            If a_LastRebate1 = "" Then
                                a_LastRebate1 = "$0.00"
                            End If
                            If a_LastRebate2 = "" Then
                                a_LastRebate2 = "$0.00"
                            End If
                            If a_LastRebate3 = "" Then
                                a_LastRebate3 = "$0.00"
                            End If
                            If a_LastRebate4 = "" Then
                                a_LastRebate4 = "$0.00"
                            End If
                            If a_LastRebate5 = "" Then
                                a_LastRebate5 = "$0.00"
                            End If
                            If a_LastRecoveryFees1 = "" Then
                                a_LastRecoveryFees1 = "$0.00"
                            End If
                            If a_LastRecoveryFees2 = "" Then
                                a_LastRecoveryFees2 = "$0.00"
                            End If
                            If a_LastRecoveryFees3 = "" Then
                                a_LastRecoveryFees3 = "$0.00"
                            End If
                            If a_LastRecoveryFees4 = "" Then
                                a_LastRecoveryFees4 = "$0.00"
                            End If
                            If a_LastRecoveryFees5 = "" Then
                                a_LastRecoveryFees5 = "$0.00"
                            End If
                            If a_LastCreditorFees1 = "" Then
                                a_LastCreditorFees1 = "$0.00"
                            End If
                            If a_LastCreditorFees2 = "" Then
                                a_LastCreditorFees2 = "$0.00"
                            End If
                            If a_LastCreditorFees3 = "" Then
                                a_LastCreditorFees3 = "$0.00"
                            End If
                            If a_LastCreditorFees4 = "" Then
                                a_LastCreditorFees4 = "$0.00"
                            End If
                            If a_LastCreditorFees5 = "" Then
                                a_LastCreditorFees5 = "$0.00"
                            End If
                            If a_LastCourtCosts1 = "" Then
                                a_LastCourtCosts1 = "$0.00"
                            End If
                            If a_LastCourtCosts2 = "" Then
                                a_LastCourtCosts2 = "$0.00"
                            End If
                            If a_LastCourtCosts3 = "" Then
                                a_LastCourtCosts3 = "$0.00"
                            End If
                            If a_LastCourtCosts4 = "" Then
                                a_LastCourtCosts4 = "$0.00"
                            End If
                            If a_LastCourtCosts5 = "" Then
                                a_LastCourtCosts5 = "$0.00"
                            End If
                            If a_LastInterestOwed = "" Then
                                a_LastInterestOwed = "$0.00"
                            End If
                            If a_LastPrincipalOwed = "" Then
                                a_LastPrincipalOwed = "$0.00"
                            End If
                            If a_LastCourtOwed = "" Then
                                a_LastCourtOwed = "$0.00"
                            End If
                            If a_SavedPayments = "" Then
                                a_SavedPayments = "$0.00"
                            End If
                            If a_SavedRebates = "" Then
                                a_SavedRebates = "$0.00"
                            End If
                            If a_SavedRecoveryFees = "" Then
                                a_SavedRecoveryFees = "$0.00"
                            End If
                            If a_SavedCreditorFees = "" Then
                                a_SavedCreditorFees = "$0.00"
                            End If
                            If a_SavedCourtCosts = "" Then
                                a_SavedCourtCosts = "$0.00"
                            End If
                            If a_SavedInterest = "" Then
                                a_SavedInterest = "$0.00"
                            End If
                            If a_OwePrincipal = "" Then
                                a_OwePrincipal = "$0.00"
                            End If
                            If a_OweFees = "" Then
                                a_OweFees = "$0.00"
                            End If
                            If a_OweCosts = "" Then
                                a_OweCosts = "$0.00"
                            End If
                            If a_OweTotal = "" Then
                                a_OweTotal = "$0.00"
                            End If
                            If a_PaidPrincipal = "" Then
                                a_PaidPrincipal = "$0.00"
                            End If
                            If a_PaidFees = "" Then
                                a_PaidFees = "$0.00"
                            End If
                            If a_PaidCosts = "" Then
                                a_PaidCosts = "$0.00"
                            End If
                            If a_PaidTotal = "" Then
                                a_PaidTotal = "$0.00"
                            End If
                            If a_OwePrincipal2 = "" Then
                                a_OwePrincipal2 = "$0.00"
                            End If
                            If a_OweFees2 = "" Then
                                a_OweFees2 = "$0.00"
                            End If
                            If a_OweCosts2 = "" Then
                                a_OweCosts2 = "$0.00"
                            End If
                            If a_OweTotal2 = "" Then
                                a_OweTotal2 = "$0.00"
                            End If
                            ' The internet flag is checked once more before each payment INSERT. A
                            ' return here ends the copy after the judgment row that was already
                            ' written.
                            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                                Exit Sub
                            End If
                            ' The column list names the fixed columns first, then OnlineID after
                            ' PaidTotal, then the later totals, then five columns per application
                            ' row. The VALUES part below follows exactly this order, so OnlineID
                            ' also comes after PaidTotal there.
                            z8888 = "INSERT INTO Payment1 ("
                            z8888 = z8888 & "AccountNumber, CurrentPrincipal,"
                            z8888 = z8888 & " CurrentInterest, CurrentRecoveryFees,"
                            z8888 = z8888 & " CurrentOJCFees, CurrentCourtCosts,"
                            z8888 = z8888 & " CurrentBalance, PerDiem, InterestStartDate,"
                            z8888 = z8888 & " LastDate1, LastDate2, LastDate3, LastDate4,"
                            z8888 = z8888 & " LastDate5, LastPayment1, LastPayment2,"
                            z8888 = z8888 & " LastPayment3, LastPayment4, LastPayment5,"
                            z8888 = z8888 & " LastRebate1, LastRebate2, LastRebate3,"
                            z8888 = z8888 & " LastRebate4, LastRebate5, LastRecoveryFees1,"
                            z8888 = z8888 & " LastRecoveryFees2, LastRecoveryFees3, LastRecoveryFees4,"
                            z8888 = z8888 & " LastRecoveryFees5, LastCreditorFees1, LastCreditorFees2,"
                            z8888 = z8888 & " LastCreditorFees3, LastCreditorFees4, LastCreditorFees5,"
                            z8888 = z8888 & " LastCourtCosts1, LastCourtCosts2, LastCourtCosts3,"
                            z8888 = z8888 & " LastCourtCosts4, LastCourtCosts5, LastInterestOwed,"
                            z8888 = z8888 & " LastPrincipalOwed, LastCourtOwed, SavedPayments,"

                            z8888 = z8888 & " SavedRebates, SavedRecoveryFees, SavedCreditorFees,"
                            z8888 = z8888 & " SavedCourtCosts, SavedInterest, OwePrincipal,"
                            z8888 = z8888 & " OweFees, OweCosts, OweTotal, PaidPrincipal,"
                            z8888 = z8888 & " PaidFees, PaidCosts, PaidTotal,"

                            z8888 = z8888 & " OnlineID, OwePrincipal2, OweFees2,"
                            z8888 = z8888 & " OweCosts2, OweTotal2, GrossInterest,"
                            z8888 = z8888 & " InterestPaid2Date, TotalPayments,"
                            z8888 = z8888 & " CostsFeesExpenses, AdjCostsFeesExpenses,"
                            z8888 = z8888 & " CostsExpenses, AdjCostsExpenses,"
                            z8888 = z8888 & " OwedCostsFeesExpenses, AdjOwedCostsFeesExpenses,"
                            z8888 = z8888 & " OwedCostsExpenses, AdjOwedCostsExpenses,"
                            z8888 = z8888 & " PaidCostsFeesExpenses, AdjPaidCostsFeesExpenses,"
                            z8888 = z8888 & " PaidCostsExpenses, AdjPaidCostsExpenses"
                            ' Each application row adds AppMemoN, CreditorDateN, AppPrincipalN,
                            ' AppCreditorFeesN and AppCourtCostsN, 55 columns for rows 2 to 12.
                            ' They come in the same order as the value loop at the end.
                            For a_Count = 2 To 12
                                z8888 = z8888 & ", AppMemo" & Trim(Str(a_Count))
                                z8888 = z8888 & ", CreditorDate" & Trim(Str(a_Count))
                                z8888 = z8888 & ", AppPrincipal" & Trim(Str(a_Count))
                                z8888 = z8888 & ", AppCreditorFees" & Trim(Str(a_Count))
                                z8888 = z8888 & ", AppCourtCosts" & Trim(Str(a_Count))
                            Next a_Count
                            z8888 = z8888 & ") VALUES ("
                            z8888 = z8888 & "'" & EscapeQuotes(a_AccountNumber) & "'"
                            ' The money columns pass through CDec, so text read from the source,
                            ' such as $0.00, is written as plain Decimal text.
                            z8888 = z8888 & ", '" & CDec(a_CurrentPrincipal) & "'"
                            z8888 = z8888 & ", '" & CDec(a_CurrentInterest) & "'"
                            z8888 = z8888 & ", '" & CDec(a_CurrentRecoveryFees) & "'"
                            z8888 = z8888 & ", '" & CDec(a_CurrentOJCFees) & "'"
                            z8888 = z8888 & ", '" & CDec(a_CurrentCourtCosts) & "'"
                            z8888 = z8888 & ", '" & CDec(a_CurrentBalance) & "'"
                            ' PerDiem and InterestStartDate are copied as text with their
                            ' apostrophes doubled, without conversion.
                            z8888 = z8888 & ", '" & EscapeQuotes(a_PerDiem) & "'"
                            z8888 = z8888 & ", '" & EscapeQuotes(a_InterestStartDate) & "'"
                            ' A filled LastDate is parsed with CDate and written as the resulting
                            ' date's text in quotes. An empty one becomes NULL, so CDate never
                            ' sees empty text.
                            If a_LastDate1 > "" Then
                                z8888 = z8888 & ", '" & CDate(a_LastDate1) & "'"
                            Else
                                z8888 = z8888 & ", NULL"
                            End If
                            If a_LastDate2 > "" Then
                                z8888 = z8888 & ", '" & CDate(a_LastDate2) & "'"
                            Else
                                z8888 = z8888 & ", NULL"
                            End If
                            If a_LastDate3 > "" Then
                                z8888 = z8888 & ", '" & CDate(a_LastDate3) & "'"
                            Else
                                z8888 = z8888 & ", NULL"
                            End If
                            If a_LastDate4 > "" Then
                                z8888 = z8888 & ", '" & CDate(a_LastDate4) & "'"
                            Else
                                z8888 = z8888 & ", NULL"
                            End If
                            If a_LastDate5 > "" Then
                                z8888 = z8888 & ", '" & CDate(a_LastDate5) & "'"
                            Else
                                z8888 = z8888 & ", NULL"
                            End If
                            z8888 = z8888 & ", '" & CDec(a_LastPayment1) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastPayment2) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastPayment3) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastPayment4) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastPayment5) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRebate1) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRebate2) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRebate3) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRebate4) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRebate5) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRecoveryFees1) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRecoveryFees2) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRecoveryFees3) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRecoveryFees4) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastRecoveryFees5) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCreditorFees1) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCreditorFees2) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCreditorFees3) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCreditorFees4) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCreditorFees5) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCourtCosts1) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCourtCosts2) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCourtCosts3) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCourtCosts4) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCourtCosts5) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastInterestOwed) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastPrincipalOwed) & "'"
                            z8888 = z8888 & ", '" & CDec(a_LastCourtOwed) & "'"
                            z8888 = z8888 & ", '" & CDec(a_SavedPayments) & "'"
                            z8888 = z8888 & ", '" & CDec(a_SavedRebates) & "'"
                            z8888 = z8888 & ", '" & CDec(a_SavedRecoveryFees) & "'"
                            z8888 = z8888 & ", '" & CDec(a_SavedCreditorFees) & "'"
                            z8888 = z8888 & ", '" & CDec(a_SavedCourtCosts) & "'"
                            z8888 = z8888 & ", '" & CDec(a_SavedInterest) & "'"
                            z8888 = z8888 & ", '" & CDec(a_OwePrincipal) & "'"
                            z8888 = z8888 & ", '" & CDec(a_OweFees) & "'"
                            z8888 = z8888 & ", '" & CDec(a_OweCosts) & "'"
                            z8888 = z8888 & ", '" & CDec(a_OweTotal) & "'"
                            z8888 = z8888 & ", '" & CDec(a_PaidPrincipal) & "'"
                            z8888 = z8888 & ", '" & CDec(a_PaidFees) & "'"
                            z8888 = z8888 & ", '" & CDec(a_PaidCosts) & "'"
                            z8888 = z8888 & ", '" & CDec(a_PaidTotal) & "'"

                            ' This OnlineID pairs with OnlineID in the column list, which comes
                            ' right after PaidTotal.
                            z8888 = z8888 & ", '" & p_strOnlineID(p_shoDataBase) & "'"
                            z8888 = z8888 & ", '" & CDec(a_OwePrincipal2) & "'"
                            z8888 = z8888 & ", '" & CDec(a_OweFees2) & "'"
                            z8888 = z8888 & ", '" & CDec(a_OweCosts2) & "'"
                            z8888 = z8888 & ", '" & CDec(a_OweTotal2) & "'"
                            ' These fifteen columns go through RowAmount. It applies the
                            ' empty-to-$0.00 default and CDec in one step, reading straight from
                            ' the row rather than through an a_ variable.
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "GrossInterest") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "InterestPaid2Date") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "TotalPayments") & "'"

                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "CostsFeesExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "AdjCostsFeesExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "CostsExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "AdjCostsExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "OwedCostsFeesExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "AdjOwedCostsFeesExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "OwedCostsExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "AdjOwedCostsExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "PaidCostsFeesExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "AdjPaidCostsFeesExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "PaidCostsExpenses") & "'"
                            z8888 = z8888 & ", '" & RowAmount(m_recSelectP.Rows(a_CNT3), "AdjPaidCostsExpenses") & "'"
                            ' The values follow the column loop's order for each row: memo,
                            ' creditor date, principal, creditor fees, court costs.
                            For a_Count = 2 To 12
                                ' a_AppMemo already has its apostrophes doubled, so it goes in
                                ' directly. The creditor date, still raw text, is escaped here.
                                z8888 = z8888 & ", '" & a_AppMemo(a_Count) & "'"
                                z8888 = z8888 & ", '" & EscapeQuotes(a_CreditorDate(a_Count)) & "'"
                                z8888 = z8888 & ", '" & CDec(a_AppPrincipal(a_Count)) & "'"
                                z8888 = z8888 & ", '" & CDec(a_AppCreditorFees(a_Count)) & "'"
                                z8888 = z8888 & ", '" & CDec(a_AppCourtCosts(a_Count)) & "'"
                            Next a_Count
                            z8888 = z8888 & ");"
                            If m_ConnectionW.State = ConnectionState.Closed _
                            Or m_ConnectionW.State = ConnectionState.Broken Then
                                GetConnectionW()
                            End If
                            ' ExecuteNonQuery runs once per payment row, on the work connection
                            ' checked just before.
                            m_commandW.CommandText = z8888
                            m_commandW.ExecuteNonQuery()

                        Next a_CNT3
                    End If
                End If

            Next a_Num
        End If
    End Sub

    ''' <summary>
    ''' A currency column of a copied row as an amount, an empty one as $0.00 as the row's other amounts are.
    ''' </summary>
    Private Function RowAmount(ByVal row As DataRow, ByVal strColumn As String) As Decimal
        ' DBNull and empty cells both read as empty text through ToString, become $0.00, and CDec
        ' returns 0. Text such as $12.50 becomes 12.50, as the other payment amounts do. Text that
        ' is not a number makes CDec raise an error.
        Dim strValue As String = Trim(row.Item(strColumn).ToString)
        If strValue = "" Then strValue = "$0.00"
        Return CDec(strValue)
    End Function

    Private Function EscapeQuotes(ByVal value As String) As String
        ' Nothing comes back as an empty string, so callers can concatenate the result without a
        ' null check.
        If value Is Nothing Then
            Return ""
        End If
        ' Each apostrophe is doubled, the form a single-quoted SQL literal needs to hold one. AB'C
        ' becomes AB''C, which the database reads back as AB'C.
        Return value.Replace("'", "''")
    End Function
End Class
