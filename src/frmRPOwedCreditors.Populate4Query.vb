Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

#Region "Populate4Query"
    'Populate4Query is used for creditors judgment amount print
    Private Sub Populate4Query()
        ' strSQL is reused in turn for each SELECT against the source database and each INSERT
        ' into the working database, so every step rebuilds it from scratch before it runs.
        Dim strSQL As String
        Dim shoP, shoC As Short
        Dim strNum As String
        Dim strCID2 As String
        Dim shoReturn As Short
        Dim strJN(5), strCN(5), strSN(5), strON(5), strSD(5), strComments(5) As String
        ' These arrays are declared with an upper bound of 12, but only indexes 2 to 12 are ever
        ' filled or read, matching the numbered Payment1 columns that run from 2 to 12.
        Dim strACID(12), strANum(12), strACF(12), strACC(12), strAMemo(12) As String
        ' Per-judgment flags, reset at the top of each row; intAmount = 1 means the judgment and
        ' its payments are copied into the working database.
        Dim intAmount, intAmount2 As Short
        Dim shoCount As Short
        Dim strCID As String
        ' These locals hold the trimmed text of each source column before it is defaulted,
        ' converted or turned into SQL, so each one has to be reassigned for every row it is used
        ' with.
        Dim strOa, strR, strS, strT, strU, strUU, strAH, strAI As String
        Dim strAY, strBB, strACU1, strACU2, strACU3, strRN, strRO, strAE, strAD As String
        Dim strF1, strF2, strF3, strF4, strF5, strF6, strF7, strF8, strF9, strF10, strF11, strF12, strF13 As String
        Dim strF14, strF15, strF16, strF17, strF18, strF19, strF20, strF21, strF22, strF23 As String
        Dim strF24, strF25, strF26, strF27, strF28, strF29, strF30, strF31, strF32, strF33 As String
        Dim strF34, strF35, strF36, strF37, strF38, strF39, strF40, strF41 As String
        Dim strF72, strF73, strF74, strF75, strF76, strF77, strF78, strF83, strF88, strF89 As String
        Dim strF93, strF94, strF95, strF96 As String
        Dim strF126, strF127, strF128, strF129, strF130, strF131, strF132 As String
        Dim strACJ20, strACJ21, strACJ22, strACJ23, strACJ24, strACJ25 As String
        Dim strACJ26, strACJ27, strACJ28, strACJ29, strACJ30, strACJ31 As String
        ' Collects the values for one INSERT in the same left-to-right order as its "?"
        ' placeholders; a new list is made for each statement, so values never leak from one
        ' insert into the next.
        Dim lstValues As System.Collections.Generic.List(Of String)

        'creditors
        strSQL = "SELECT Creditors.* FROM Creditors WHERE IDNumber = '" + m_strCreditorID + "'"
        ' For any database numbered above 1, the creditor query is also narrowed to that
        ' database's OnlineID and ended with a semicolon here, so only database 1 needs the
        ' terminator added inside the Select Case.
        If p_shoDataBase > 1 Then strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"
        ' Picks the source connection by database number 1 to 5, reopening it when it is Closed or
        ' Broken so the adapter gets a live connection for Fill.
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL + ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' Fill appends to whatever rows the table already holds, so the shared print table is
        ' cleared first; otherwise rows from an earlier query would be copied again.
        m_recSelectPrint.Clear()
        m_daDataAdapterPrint.Fill(m_recSelectPrint)
        ' Only the first matching creditor row, index 0, is copied; with no match nothing is
        ' written for the creditor, and the judgment query below still runs.
        If m_recSelectPrint.Rows.Count > 0 Then
            shoReturn = 0
            ' The creditor's IDNumber is kept in strNum for the insert; strNum is reused later for
            ' each judgment's account number.
            strNum = Trim(m_recSelectPrint.Rows(shoReturn)("IDNumber").ToString)
            ' The creditor fields go into form-level m_strC_ members rather than locals, so
            ' CheckCreditor, which runs next, sees the same values that the INSERT below writes.
            m_strC_CreditorsIDName = Trim(m_recSelectPrint.Rows(shoReturn)("C_CreditorsIDName").ToString)
            m_strC_PrimaryLastName = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryLastName").ToString)
            m_strC_PrimaryFirstName = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryFirstName").ToString)
            m_strC_PrimaryMailname = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryMailname").ToString)
            m_strC_PrimaryMailname2 = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryMailname2").ToString)
            m_strC_PrimaryEmail = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryEmail").ToString)
            m_strC_PrimaryPhone1 = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryPhone1").ToString)
            m_strC_PrimaryPhone2 = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryPhone2").ToString)
            m_strC_PrimaryAddress1 = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryAddress1").ToString)
            m_strC_PrimaryAddress2 = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryAddress2").ToString)
            m_strC_PrimaryCity = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryCity").ToString)
            m_strC_PrimaryState = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryState").ToString)
            m_strC_PrimaryZip = Trim(m_recSelectPrint.Rows(shoReturn)("C_PrimaryZip").ToString)
            ' Runs after every m_strC_ member is loaded and before the INSERT is built, so any
            ' change it makes to those members reaches the working database.
            CheckCreditor()
            lstValues = New System.Collections.Generic.List(Of String)
            ' The 15 columns listed here are matched one by one with the 15 AddParameterValue
            ' calls below, ID first and OnlineID last; adding or moving a column means moving its
            ' value to the same position.
            strSQL = "INSERT INTO Creditors ("
            strSQL = strSQL + "IDNumber, C_CreditorsIDName, C_PrimaryLastName,"
            strSQL = strSQL + " C_PrimaryFirstName, C_PrimaryMailname,"
            strSQL = strSQL + " C_PrimaryMailname2, C_PrimaryEmail,"
            strSQL = strSQL + " C_PrimaryPhone1, C_PrimaryPhone2,"
            strSQL = strSQL + " C_PrimaryAddress1, C_PrimaryAddress2,"
            strSQL = strSQL + " C_PrimaryCity, C_PrimaryState, C_PrimaryZip,"
            strSQL = strSQL + " OnlineID"
            strSQL = strSQL + ") VALUES ("
            strSQL = strSQL + AddParameterValue(lstValues, strNum)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_CreditorsIDName)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryLastName)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryFirstName)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryMailname)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryMailname2)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryEmail)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryPhone1)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryPhone2)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryAddress1)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryAddress2)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryCity)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryState)
            strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strC_PrimaryZip)
            ' OnlineID is written for every database number, including 1, so rows in the working
            ' tables can be told apart by source; the value list and the statement are closed
            ' together here.
            strSQL = strSQL + ", " + AddParameterValue(lstValues, p_strOnlineID(p_shoDataBase)) + ");"
            ' The working connection is reopened if needed before each write; the command itself
            ' is run through ExecuteWorkingCommand with the collected values.
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then GetConnectionW()
            ExecuteWorkingCommand(strSQL, lstValues)
        End If
        'judgment
        strSQL = "SELECT Judgment.* FROM Judgment WHERE (CreditorID = '" + m_strCreditorID + "'"
        ' The closing parenthesis groups the two ID tests, so the AND filters appended below apply
        ' to both alternatives.
        strSQL = strSQL + " OR CreditorID2 = '" + m_strCreditorID + "')"
        ' shoCount is set to 1 right before it is tested, so the type filter below is applied
        ' whenever the collection checkbox is visible.
        shoCount = 1
        If shoCount = 1 Then
            ' When chkCollection is hidden no type filter is added, and every judgment of the
            ' creditor is fetched.
            If chkCollection.Visible = True Then
                If chkCollection.Checked = True Then
                    ' Checked selects collections, plus any user-defined type whose flag is "1";
                    ' the parenthesis is opened only when at least one flag is "1" and closed
                    ' under the same test, so it always balances.
                    If m_strUserDefinedType1 = "1" Or m_strUserDefinedType2 = "1" Or m_strUserDefinedType3 = "1" Then
                        strSQL = strSQL + " AND (Collection = True"
                    Else
                        strSQL = strSQL + " AND Collection = True"
                    End If
                    ' Example: with only m_strUserDefinedType1 = "1", the filter becomes " AND
                    ' (Collection = True OR UserDefined1 = True)"; with none set to "1" it is just
                    ' " AND Collection = True".
                    If m_strUserDefinedType1 = "1" Then strSQL = strSQL + " OR UserDefined1 = True"
                    If m_strUserDefinedType2 = "1" Then strSQL = strSQL + " OR UserDefined2 = True"
                    If m_strUserDefinedType3 = "1" Then strSQL = strSQL + " OR UserDefined3 = True"
                    If m_strUserDefinedType1 = "1" Or m_strUserDefinedType2 = "1" Or m_strUserDefinedType3 = "1" Then strSQL = strSQL + ")"
                Else
                    ' Unchecked selects judgments, plus any user-defined type whose flag is "0"; a
                    ' flag holding neither "0" nor "1" joins neither the collection group nor the
                    ' judgment group.
                    If m_strUserDefinedType1 = "0" Or m_strUserDefinedType2 = "0" Or m_strUserDefinedType3 = "0" Then
                        strSQL = strSQL + " AND (Judgment = True"
                    Else
                        strSQL = strSQL + " AND Judgment = True"
                    End If
                    ' Example: with m_strUserDefinedType2 = "0" and the other two "1", the filter
                    ' becomes " AND (Judgment = True OR UserDefined2 = True)".
                    If m_strUserDefinedType1 = "0" Then strSQL = strSQL + " OR UserDefined1 = True"
                    If m_strUserDefinedType2 = "0" Then strSQL = strSQL + " OR UserDefined2 = True"
                    If m_strUserDefinedType3 = "0" Then strSQL = strSQL + " OR UserDefined3 = True"
                    If m_strUserDefinedType1 = "0" Or m_strUserDefinedType2 = "0" Or m_strUserDefinedType3 = "0" Then strSQL = strSQL + ")"
                End If
            End If
        End If
        ' For databases above 1, the OnlineID filter and terminator are added, and the statement
        ' is handed to OnlineSQL through the shared m_strSQL field. It must be stored before the
        ' call and read back after it, because OnlineSQL works on that field rather than on a
        ' parameter.
        If p_shoDataBase > 1 Then
            strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If
        Select Case p_shoDataBase
            Case 1
                ' Database 1 gets its terminator here, because only the other databases had one
                ' added with the OnlineID filter.
                strSQL = strSQL + ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapterPrint = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' The print table is cleared again so only this query's judgments are in it when the loop
        ' starts.
        m_recSelectPrint.Clear()
        m_daDataAdapterPrint.Fill(m_recSelectPrint)
        ' m_shoHasAcc becomes 1 as soon as any judgment matches, before the duplicate check below,
        ' so it stays 1 even if every row turns out to be skipped.
        m_shoHasAcc = 0
        If m_recSelectPrint.Rows.Count > 0 Then
            m_shoHasAcc = 1
            ' shoReturn is a Short, so this loop relies on the query returning no more than 32,767
            ' rows.
            For shoReturn = 0 To (m_recSelectPrint.Rows.Count - 1)
                intAmount = 0
                intAmount2 = 0
                ' The account number keys everything that follows for this row: the duplicate
                ' check, the Judgment insert and the Payment1 lookup and inserts.
                strNum = Trim(m_recSelectPrint.Rows(shoReturn)("AccountNumber").ToString)
                strCID2 = Trim(m_recSelectPrint.Rows(shoReturn)("CreditorID2").ToString)
                ' A judgment with no second creditor belongs only to this creditor and is always
                ' copied.
                If strCID2 = "" Then intAmount = 1
                ' Any non-empty text compares greater than "", so this branch is taken exactly
                ' when a second creditor is present, and the row may already have been copied for
                ' the other creditor.
                If strCID2 > "" Then
                    intAmount2 = 1
                    ' The lookup runs against the working database, not the source, to see whether
                    ' this account was already copied in an earlier pass.
                    strSQL = "SELECT AccountNumber FROM Judgment WHERE"
                    strSQL = strSQL + " AccountNumber = ?"
                    ' The OnlineID filter is added here for every database number, including 1,
                    ' because the working rows always carry OnlineID.
                    strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"

                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then GetConnectionW()
                    ' A new adapter is built for each lookup, and the account number is bound to
                    ' its single positional "?" placeholder.
                    m_daDataAdapterJudge = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionW)
                    m_daDataAdapterJudge.SelectCommand.Parameters.AddWithValue("?", strNum)
                    ' Cleared before Fill so the row count reflects only this account's lookup.
                    m_recSelectJudge.Clear()
                    m_daDataAdapterJudge.Fill(m_recSelectJudge)

                    ' Example: the account "A100" with a second creditor is copied on the first
                    ' creditor's pass; on the other creditor's pass the lookup returns one row,
                    ' intAmount stays 0, and the row is skipped.
                    If m_recSelectJudge.Rows.Count = 0 Then intAmount = 1
                End If
                ' Rows that are not copied also skip their payments, so payments are only written
                ' together with their judgment.
                If intAmount = 1 Then
                    ' These fields feed the Judgment insert below; the name and address members
                    ' are form-level, so CheckAccount sees them.
                    strCID = Trim(m_recSelectPrint.Rows(shoReturn)("CreditorID").ToString)
                    m_strCasenumber = Trim(m_recSelectPrint.Rows(shoReturn)("Casenumber").ToString)
                    m_strJC_Agreement_Name = Trim(m_recSelectPrint.Rows(shoReturn)("JC_Agreement_Name").ToString)
                    m_strJD_Agreement_Name = Trim(m_recSelectPrint.Rows(shoReturn)("JD_Agreement_Name").ToString)
                    m_strPNameLine1 = Trim(m_recSelectPrint.Rows(shoReturn)("PNameLine1").ToString)
                    m_strPNameLine2 = Trim(m_recSelectPrint.Rows(shoReturn)("PNameLine2").ToString)
                    m_strPNameLine3 = Trim(m_recSelectPrint.Rows(shoReturn)("PNameLine3").ToString)
                    m_strPlain1Address = Trim(m_recSelectPrint.Rows(shoReturn)("Plain1Address").ToString)
                    m_strPlain2Address = Trim(m_recSelectPrint.Rows(shoReturn)("Plain2Address").ToString)
                    m_strPlain3Address = Trim(m_recSelectPrint.Rows(shoReturn)("Plain3Address").ToString)
                    m_strDNameLine1 = Trim(m_recSelectPrint.Rows(shoReturn)("DNameLine1").ToString)
                    m_strDNameLine2 = Trim(m_recSelectPrint.Rows(shoReturn)("DNameLine2").ToString)
                    m_strDNameLine3 = Trim(m_recSelectPrint.Rows(shoReturn)("DNameLine3").ToString)
                    m_strDef1Address = Trim(m_recSelectPrint.Rows(shoReturn)("Def1Address").ToString)
                    m_strDef2Address = Trim(m_recSelectPrint.Rows(shoReturn)("Def2Address").ToString)
                    m_strDef3Address = Trim(m_recSelectPrint.Rows(shoReturn)("Def3Address").ToString)
                    m_strCourt = Trim(m_recSelectPrint.Rows(shoReturn)("Court").ToString)
                    m_strCounty_Prefix = Trim(m_recSelectPrint.Rows(shoReturn)("County_Prefix").ToString)
                    m_strCounty_Postfix = Trim(m_recSelectPrint.Rows(shoReturn)("County_Postfix").ToString)
                    m_strCounty = Trim(m_recSelectPrint.Rows(shoReturn)("County").ToString)
                    m_strCountyUpperCase = Trim(m_recSelectPrint.Rows(shoReturn)("CountyUpperCase").ToString)
                    m_strState = Trim(m_recSelectPrint.Rows(shoReturn)("State").ToString)
                    ' The amount, date and fee fields are kept as raw text; the three amounts
                    ' converted with CDec are defaulted next, while the dates and the other fees
                    ' are written as read.
                    strOa = Trim(m_recSelectPrint.Rows(shoReturn)("Amount").ToString)
                    strR = Trim(m_recSelectPrint.Rows(shoReturn)("AwardDate").ToString)
                    strS = Trim(m_recSelectPrint.Rows(shoReturn)("InterestDate").ToString)
                    strT = Trim(m_recSelectPrint.Rows(shoReturn)("APR").ToString)
                    strU = Trim(m_recSelectPrint.Rows(shoReturn)("CourtCost").ToString)
                    strUU = Trim(m_recSelectPrint.Rows(shoReturn)("OJCFees").ToString)
                    strAH = Trim(m_recSelectPrint.Rows(shoReturn)("JC_Fee").ToString)
                    strAI = Trim(m_recSelectPrint.Rows(shoReturn)("My_Fee").ToString)
                    strAY = Trim(m_recSelectPrint.Rows(shoReturn)("ClosedDate").ToString)
                    strBB = Trim(m_recSelectPrint.Rows(shoReturn)("SatisfiedDate").ToString)
                    m_strReasonForClose = Trim(m_recSelectPrint.Rows(shoReturn)("ReasonForClose").ToString)
                    strACU1 = Trim(m_recSelectPrint.Rows(shoReturn)("UserDefined1").ToString)
                    strACU2 = Trim(m_recSelectPrint.Rows(shoReturn)("UserDefined2").ToString)
                    strACU3 = Trim(m_recSelectPrint.Rows(shoReturn)("UserDefined3").ToString)
                    strRN = Trim(m_recSelectPrint.Rows(shoReturn)("Purged").ToString)
                    strRO = Trim(m_recSelectPrint.Rows(shoReturn)("Solicitation").ToString)
                    strAE = Trim(m_recSelectPrint.Rows(shoReturn)("AccountType").ToString)
                    strAD = Trim(m_recSelectPrint.Rows(shoReturn)("AccountStatus").ToString)


                    ' A blank amount becomes "0" because CDec throws on an empty string; the same
                    ' holds for court cost and OJC fees just below.
                    If strOa = "" Then strOa = "0"

                    If strU = "" Then strU = "0"
                    If strUU = "" Then strUU = "0"

                    ' Runs after all judgment fields are loaded and before the INSERT is built, so
                    ' any change it makes to the form-level members is what gets written.
                    CheckAccount()

                    lstValues = New System.Collections.Generic.List(Of String)
                    ' The 43 columns here must line up positionally with the values below. The
                    ' five flag columns are always written as literals, and the closed and
                    ' satisfied dates become literals when blank, so between 36 and 38
                    ' placeholders are bound.
                    strSQL = "INSERT INTO Judgment ("
                    strSQL = strSQL + "AccountNumber, Casenumber, JC_Agreement_Name,"
                    strSQL = strSQL + " JD_Agreement_Name, PNameLine1, PNameLine2,"
                    strSQL = strSQL + " PNameLine3, Plain1Address, Plain2Address,"
                    strSQL = strSQL + " Plain3Address, DNameLine1, DNameLine2,"
                    strSQL = strSQL + " DNameLine3, Def1Address, Def2Address,"
                    strSQL = strSQL + " Def3Address, Court, County_Prefix, County_Postfix,"
                    strSQL = strSQL + " County, CountyUpperCase, State, Amount,"
                    strSQL = strSQL + " AwardDate, InterestDate, APR, CourtCost,"
                    strSQL = strSQL + " OJCFees, JC_Fee, My_Fee, CreditorID, CreditorID2,"
                    strSQL = strSQL + " ClosedDate, SatisfiedDate, ReasonForClose,"
                    strSQL = strSQL + " UserDefined1, UserDefined2, UserDefined3,"
                    strSQL = strSQL + " Purged, Solicitation, AccountType, AccountStatus,"
                    strSQL = strSQL + " OnlineID"
                    strSQL = strSQL + ") VALUES ("
                    strSQL = strSQL + AddParameterValue(lstValues, strNum)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strCasenumber)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strJC_Agreement_Name)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strJD_Agreement_Name)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strPNameLine1)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strPNameLine2)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strPNameLine3)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strPlain1Address)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strPlain2Address)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strPlain3Address)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strDNameLine1)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strDNameLine2)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strDNameLine3)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strDef1Address)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strDef2Address)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strDef3Address)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strCourt)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strCounty_Prefix)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strCounty_Postfix)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strCounty)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strCountyUpperCase)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strState)
                    ' CDec parses the text by the current culture and CStr writes it back, so a
                    ' value that is not numeric throws here and stops the whole copy.
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strOa)))
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, strR)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, strS)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, strT)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strU)))
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strUU)))
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, strAH)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, strAI)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, strCID)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, strCID2)
                    ' A blank closed date is written as the literal Null and adds nothing to
                    ' lstValues, which keeps placeholders and values in step; the satisfied date
                    ' below works the same way.
                    If strAY > "" Then
                        strSQL = strSQL + ", " + AddParameterValue(lstValues, strAY)
                    Else
                        strSQL = strSQL + ", Null"
                    End If
                    If strBB > "" Then
                        strSQL = strSQL + ", " + AddParameterValue(lstValues, strBB)
                    Else
                        strSQL = strSQL + ", Null"
                    End If
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, m_strReasonForClose)
                    ' Each flag column is compared case-insensitively with "TRUE", so "True",
                    ' "true" or "TRUE" give True, and anything else, including a blank from a null
                    ' field, gives False; these are written as literals, not parameters.
                    If UCase(strACU1) = "TRUE" Then
                        strSQL = strSQL + ", True"
                    Else
                        strSQL = strSQL + ", False"
                    End If
                    If UCase(strACU2) = "TRUE" Then
                        strSQL = strSQL + ", True"
                    Else
                        strSQL = strSQL + ", False"
                    End If
                    If UCase(strACU3) = "TRUE" Then
                        strSQL = strSQL + ", True"
                    Else
                        strSQL = strSQL + ", False"
                    End If
                    If UCase(strRN) = "TRUE" Then
                        strSQL = strSQL + ", True"
                    Else
                        strSQL = strSQL + ", False"
                    End If
                    If UCase(strRO) = "TRUE" Then
                        strSQL = strSQL + ", True"
                    Else
                        strSQL = strSQL + ", False"
                    End If
                    ' Account type and status are written as text, followed by OnlineID, which
                    ' closes the value list.
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, strAE)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, strAD)
                    strSQL = strSQL + ", " + AddParameterValue(lstValues, p_strOnlineID(p_shoDataBase)) + ");"
                    ' The judgment row is written before its payments are read, so the working
                    ' Judgment table already holds the account when the Payment1 rows follow.
                    If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then GetConnectionW()
                    ExecuteWorkingCommand(strSQL, lstValues)

                    ' The payment rows are read from the same source database as the judgment,
                    ' filtered by the account number through a positional parameter.
                    strSQL = "SELECT Payment1.* FROM Payment1 WHERE AccountNumber = ?"
                    ' As with the other source queries, databases above 1 get the OnlineID filter
                    ' and terminator here, and database 1 gets its semicolon in the Select Case.
                    If p_shoDataBase > 1 Then strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"
                    Select Case p_shoDataBase
                        Case 1
                            strSQL = strSQL + ";"
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                            m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                    End Select
                    ' The account number is bound as the only parameter of the new select command
                    ' before Fill runs.
                    m_daDataAdapterP.SelectCommand.Parameters.Clear()
                    m_daDataAdapterP.SelectCommand.Parameters.AddWithValue("?", strNum)
                    ' Cleared so that only this account's payment rows are looped over.
                    m_recSelectP.Clear()
                    m_daDataAdapterP.Fill(m_recSelectP)
                    If m_recSelectP.Rows.Count > 0 Then
                        ' Each payment row for the account is copied as its own Payment1 insert;
                        ' shoP is a Short like the outer counter.
                        For shoP = 0 To (m_recSelectP.Rows.Count - 1)
                            ' The numbered strF and strACJ locals each hold one Payment1 column;
                            ' the same local appears again in the defaults and the value list, so
                            ' renaming or reusing one must be done in all three places.
                            strF1 = Trim(m_recSelectP.Rows(shoP)("CurrentPrincipal").ToString)
                            strF2 = Trim(m_recSelectP.Rows(shoP)("CurrentInterest").ToString)
                            strF3 = Trim(m_recSelectP.Rows(shoP)("CurrentRecoveryFees").ToString)
                            strF4 = Trim(m_recSelectP.Rows(shoP)("CurrentOJCFees").ToString)
                            strF5 = Trim(m_recSelectP.Rows(shoP)("CurrentCourtCosts").ToString)
                            strF6 = Trim(m_recSelectP.Rows(shoP)("CurrentBalance").ToString)
                            ' PerDiem and InterestStartDate are never defaulted or converted; they
                            ' are bound exactly as read, blank text included.
                            strF7 = Trim(m_recSelectP.Rows(shoP)("PerDiem").ToString)
                            strF8 = Trim(m_recSelectP.Rows(shoP)("InterestStartDate").ToString)
                            strF9 = Trim(m_recSelectP.Rows(shoP)("LastDate1").ToString)
                            strF10 = Trim(m_recSelectP.Rows(shoP)("LastDate2").ToString)
                            strF11 = Trim(m_recSelectP.Rows(shoP)("LastDate3").ToString)
                            strF12 = Trim(m_recSelectP.Rows(shoP)("LastDate4").ToString)
                            strF13 = Trim(m_recSelectP.Rows(shoP)("LastDate5").ToString)
                            strF14 = Trim(m_recSelectP.Rows(shoP)("LastPayment1").ToString)
                            strF15 = Trim(m_recSelectP.Rows(shoP)("LastPayment2").ToString)
                            strF16 = Trim(m_recSelectP.Rows(shoP)("LastPayment3").ToString)
                            strF17 = Trim(m_recSelectP.Rows(shoP)("LastPayment4").ToString)
                            strF18 = Trim(m_recSelectP.Rows(shoP)("LastPayment5").ToString)
                            strF19 = Trim(m_recSelectP.Rows(shoP)("LastRebate1").ToString)
                            strF20 = Trim(m_recSelectP.Rows(shoP)("LastRebate2").ToString)
                            strF21 = Trim(m_recSelectP.Rows(shoP)("LastRebate3").ToString)
                            strF22 = Trim(m_recSelectP.Rows(shoP)("LastRebate4").ToString)
                            strF23 = Trim(m_recSelectP.Rows(shoP)("LastRebate5").ToString)
                            strF24 = Trim(m_recSelectP.Rows(shoP)("LastRecoveryFees1").ToString)
                            strF25 = Trim(m_recSelectP.Rows(shoP)("LastRecoveryFees2").ToString)
                            strF26 = Trim(m_recSelectP.Rows(shoP)("LastRecoveryFees3").ToString)
                            strF27 = Trim(m_recSelectP.Rows(shoP)("LastRecoveryFees4").ToString)
                            strF28 = Trim(m_recSelectP.Rows(shoP)("LastRecoveryFees5").ToString)
                            strF29 = Trim(m_recSelectP.Rows(shoP)("LastCreditorFees1").ToString)
                            strF30 = Trim(m_recSelectP.Rows(shoP)("LastCreditorFees2").ToString)
                            strF31 = Trim(m_recSelectP.Rows(shoP)("LastCreditorFees3").ToString)
                            strF32 = Trim(m_recSelectP.Rows(shoP)("LastCreditorFees4").ToString)
                            strF33 = Trim(m_recSelectP.Rows(shoP)("LastCreditorFees5").ToString)
                            strF34 = Trim(m_recSelectP.Rows(shoP)("LastCourtCosts1").ToString)
                            strF35 = Trim(m_recSelectP.Rows(shoP)("LastCourtCosts2").ToString)
                            strF36 = Trim(m_recSelectP.Rows(shoP)("LastCourtCosts3").ToString)
                            strF37 = Trim(m_recSelectP.Rows(shoP)("LastCourtCosts4").ToString)
                            strF38 = Trim(m_recSelectP.Rows(shoP)("LastCourtCosts5").ToString)
                            strF39 = Trim(m_recSelectP.Rows(shoP)("LastInterestOwed").ToString)
                            strF40 = Trim(m_recSelectP.Rows(shoP)("LastPrincipalOwed").ToString)
                            strF41 = Trim(m_recSelectP.Rows(shoP)("LastCourtOwed").ToString)
                            strF72 = Trim(m_recSelectP.Rows(shoP)("SavedPayments").ToString)
                            strF73 = Trim(m_recSelectP.Rows(shoP)("SavedRebates").ToString)
                            strF74 = Trim(m_recSelectP.Rows(shoP)("SavedRecoveryFees").ToString)
                            strF75 = Trim(m_recSelectP.Rows(shoP)("SavedCreditorFees").ToString)
                            strF76 = Trim(m_recSelectP.Rows(shoP)("SavedCourtCosts").ToString)
                            strF77 = Trim(m_recSelectP.Rows(shoP)("SavedInterest").ToString)
                            strF78 = Trim(m_recSelectP.Rows(shoP)("OwePrincipal").ToString)
                            strF83 = Trim(m_recSelectP.Rows(shoP)("OweFees").ToString)
                            strF88 = Trim(m_recSelectP.Rows(shoP)("OweCosts").ToString)
                            strF89 = Trim(m_recSelectP.Rows(shoP)("OweTotal").ToString)
                            strF93 = Trim(m_recSelectP.Rows(shoP)("PaidPrincipal").ToString)
                            strF94 = Trim(m_recSelectP.Rows(shoP)("PaidFees").ToString)
                            strF95 = Trim(m_recSelectP.Rows(shoP)("PaidCosts").ToString)
                            strF96 = Trim(m_recSelectP.Rows(shoP)("PaidTotal").ToString)
                            strF126 = Trim(m_recSelectP.Rows(shoP)("OwePrincipal2").ToString)
                            strF127 = Trim(m_recSelectP.Rows(shoP)("OweFees2").ToString)
                            strF128 = Trim(m_recSelectP.Rows(shoP)("OweCosts2").ToString)
                            strF129 = Trim(m_recSelectP.Rows(shoP)("OweTotal2").ToString)
                            strF130 = Trim(m_recSelectP.Rows(shoP)("GrossInterest").ToString)
                            strF131 = Trim(m_recSelectP.Rows(shoP)("InterestPaid2Date").ToString)
                            strF132 = Trim(m_recSelectP.Rows(shoP)("TotalPayments").ToString)
                            strACJ20 = Trim(m_recSelectP.Rows(shoP)("CostsFeesExpenses").ToString)
                            strACJ21 = Trim(m_recSelectP.Rows(shoP)("AdjCostsFeesExpenses").ToString)
                            strACJ22 = Trim(m_recSelectP.Rows(shoP)("CostsExpenses").ToString)
                            strACJ23 = Trim(m_recSelectP.Rows(shoP)("AdjCostsExpenses").ToString)
                            strACJ24 = Trim(m_recSelectP.Rows(shoP)("OwedCostsFeesExpenses").ToString)
                            strACJ25 = Trim(m_recSelectP.Rows(shoP)("AdjOwedCostsFeesExpenses").ToString)
                            strACJ26 = Trim(m_recSelectP.Rows(shoP)("OwedCostsExpenses").ToString)
                            strACJ27 = Trim(m_recSelectP.Rows(shoP)("AdjOwedCostsExpenses").ToString)
                            strACJ28 = Trim(m_recSelectP.Rows(shoP)("PaidCostsFeesExpenses").ToString)
                            strACJ29 = Trim(m_recSelectP.Rows(shoP)("AdjPaidCostsFeesExpenses").ToString)
                            strACJ30 = Trim(m_recSelectP.Rows(shoP)("PaidCostsExpenses").ToString)
                            strACJ31 = Trim(m_recSelectP.Rows(shoP)("AdjPaidCostsExpenses").ToString)
                            ' The numbered column names are built at run time: Str(2) gives " 2"
                            ' with a leading space for the sign, and Trim removes it, so the first
                            ' pass reads "CreditorDate2", "AppPrincipal2" and so on, up to the 12
                            ' columns.
                            For shoC = 2 To 12
                                strACID(shoC) = Trim(m_recSelectP.Rows(shoP)("CreditorDate" + Trim(Str(shoC))).ToString)
                                strANum(shoC) = Trim(m_recSelectP.Rows(shoP)("AppPrincipal" + Trim(Str(shoC))).ToString)
                                strACF(shoC) = Trim(m_recSelectP.Rows(shoP)("AppCreditorFees" + Trim(Str(shoC))).ToString)
                                strACC(shoC) = Trim(m_recSelectP.Rows(shoP)("AppCourtCosts" + Trim(Str(shoC))).ToString)
                                ' Only the three amounts per number are defaulted to "0" for CDec;
                                ' the date and memo for that number are kept as read, blank or
                                ' not.
                                If strANum(shoC) = "" Then strANum(shoC) = "0"
                                If strACF(shoC) = "" Then strACF(shoC) = "0"
                                If strACC(shoC) = "" Then strACC(shoC) = "0"
                                strAMemo(shoC) = Trim(m_recSelectP.Rows(shoP)("AppMemo" + Trim(Str(shoC))).ToString)
                            Next
                            ' Every amount that is passed through CDec below is defaulted to "0"
                            ' when blank, because CDec throws on an empty string; the LastDate
                            ' fields are left alone since blanks there become NULL instead.
                            If strF1 = "" Then strF1 = "0"
                            If strF2 = "" Then strF2 = "0"
                            If strF3 = "" Then strF3 = "0"
                            If strF4 = "" Then strF4 = "0"
                            If strF5 = "" Then strF5 = "0"
                            If strF6 = "" Then strF6 = "0"
                            If strF14 = "" Then strF14 = "0"
                            If strF15 = "" Then strF15 = "0"
                            If strF16 = "" Then strF16 = "0"
                            If strF17 = "" Then strF17 = "0"
                            If strF18 = "" Then strF18 = "0"
                            If strF19 = "" Then strF19 = "0"
                            If strF20 = "" Then strF20 = "0"
                            If strF21 = "" Then strF21 = "0"
                            If strF22 = "" Then strF22 = "0"
                            If strF23 = "" Then strF23 = "0"
                            If strF24 = "" Then strF24 = "0"
                            If strF25 = "" Then strF25 = "0"
                            If strF26 = "" Then strF26 = "0"
                            If strF27 = "" Then strF27 = "0"
                            If strF28 = "" Then strF28 = "0"
                            If strF29 = "" Then strF29 = "0"
                            If strF30 = "" Then strF30 = "0"
                            If strF31 = "" Then strF31 = "0"
                            If strF32 = "" Then strF32 = "0"
                            If strF33 = "" Then strF33 = "0"
                            If strF34 = "" Then strF34 = "0"
                            If strF35 = "" Then strF35 = "0"
                            If strF36 = "" Then strF36 = "0"
                            If strF37 = "" Then strF37 = "0"
                            If strF38 = "" Then strF38 = "0"
                            If strF39 = "" Then strF39 = "0"
                            If strF40 = "" Then strF40 = "0"
                            If strF41 = "" Then strF41 = "0"
                            If strF72 = "" Then strF72 = "0"
                            If strF73 = "" Then strF73 = "0"
                            If strF74 = "" Then strF74 = "0"
                            If strF75 = "" Then strF75 = "0"
                            If strF76 = "" Then strF76 = "0"
                            If strF77 = "" Then strF77 = "0"
                            If strF78 = "" Then strF78 = "0"
                            If strF83 = "" Then strF83 = "0"
                            If strF88 = "" Then strF88 = "0"
                            If strF89 = "" Then strF89 = "0"
                            If strF93 = "" Then strF93 = "0"
                            If strF94 = "" Then strF94 = "0"
                            If strF95 = "" Then strF95 = "0"
                            If strF96 = "" Then strF96 = "0"
                            If strF126 = "" Then strF126 = "0"
                            If strF127 = "" Then strF127 = "0"
                            If strF128 = "" Then strF128 = "0"
                            If strF129 = "" Then strF129 = "0"
                            If strF130 = "" Then strF130 = "0"
                            If strF131 = "" Then strF131 = "0"
                            If strF132 = "" Then strF132 = "0"
                            If strACJ20 = "" Then strACJ20 = "0"
                            If strACJ21 = "" Then strACJ21 = "0"
                            If strACJ22 = "" Then strACJ22 = "0"
                            If strACJ23 = "" Then strACJ23 = "0"
                            If strACJ24 = "" Then strACJ24 = "0"
                            If strACJ25 = "" Then strACJ25 = "0"
                            If strACJ26 = "" Then strACJ26 = "0"
                            If strACJ27 = "" Then strACJ27 = "0"
                            If strACJ28 = "" Then strACJ28 = "0"
                            If strACJ29 = "" Then strACJ29 = "0"
                            If strACJ30 = "" Then strACJ30 = "0"
                            If strACJ31 = "" Then strACJ31 = "0"
                            ' A new value list is started for each payment row, so its
                            ' placeholders count only this row's values.
                            lstValues = New System.Collections.Generic.List(Of String)
                            ' The named columns are listed in the same order as the values below,
                            ' with OnlineID placed right after PaidTotal; the value list puts
                            ' OnlineID in that same slot.
                            strSQL = "INSERT INTO Payment1 ("
                            strSQL = strSQL + "AccountNumber, CurrentPrincipal,"
                            strSQL = strSQL + " CurrentInterest, CurrentRecoveryFees,"
                            strSQL = strSQL + " CurrentOJCFees, CurrentCourtCosts,"
                            strSQL = strSQL + " CurrentBalance, PerDiem, InterestStartDate,"
                            strSQL = strSQL + " LastDate1, LastDate2, LastDate3, LastDate4,"
                            strSQL = strSQL + " LastDate5, LastPayment1, LastPayment2,"
                            strSQL = strSQL + " LastPayment3, LastPayment4, LastPayment5,"
                            strSQL = strSQL + " LastRebate1, LastRebate2, LastRebate3,"
                            strSQL = strSQL + " LastRebate4, LastRebate5, LastRecoveryFees1,"
                            strSQL = strSQL + " LastRecoveryFees2, LastRecoveryFees3, LastRecoveryFees4,"
                            strSQL = strSQL + " LastRecoveryFees5, LastCreditorFees1, LastCreditorFees2,"
                            strSQL = strSQL + " LastCreditorFees3, LastCreditorFees4, LastCreditorFees5,"
                            strSQL = strSQL + " LastCourtCosts1, LastCourtCosts2, LastCourtCosts3,"
                            strSQL = strSQL + " LastCourtCosts4, LastCourtCosts5, LastInterestOwed,"
                            strSQL = strSQL + " LastPrincipalOwed, LastCourtOwed, SavedPayments,"
                            strSQL = strSQL + " SavedRebates, SavedRecoveryFees, SavedCreditorFees,"
                            strSQL = strSQL + " SavedCourtCosts, SavedInterest, OwePrincipal,"
                            strSQL = strSQL + " OweFees, OweCosts, OweTotal, PaidPrincipal,"
                            strSQL = strSQL + " PaidFees, PaidCosts, PaidTotal,"
                            strSQL = strSQL + " OnlineID, OwePrincipal2, OweFees2,"
                            strSQL = strSQL + " OweCosts2, OweTotal2, GrossInterest,"
                            strSQL = strSQL + " InterestPaid2Date, TotalPayments,"
                            strSQL = strSQL + " CostsFeesExpenses, AdjCostsFeesExpenses,"
                            strSQL = strSQL + " CostsExpenses, AdjCostsExpenses,"
                            strSQL = strSQL + " OwedCostsFeesExpenses, AdjOwedCostsFeesExpenses,"
                            strSQL = strSQL + " OwedCostsExpenses, AdjOwedCostsExpenses,"
                            strSQL = strSQL + " PaidCostsFeesExpenses, AdjPaidCostsFeesExpenses,"
                            strSQL = strSQL + " PaidCostsExpenses, AdjPaidCostsExpenses"
                            ' Appends 11 groups of five numbered columns, 2 through 12, always in
                            ' the order memo, date, principal, creditor fees, court costs; the
                            ' value loop at the end must use the same order.
                            For shoC = 2 To 12
                                strSQL = strSQL + ", AppMemo" + Trim(Str(shoC))
                                strSQL = strSQL + ", CreditorDate" + Trim(Str(shoC))
                                strSQL = strSQL + ", AppPrincipal" + Trim(Str(shoC))
                                strSQL = strSQL + ", AppCreditorFees" + Trim(Str(shoC))
                                strSQL = strSQL + ", AppCourtCosts" + Trim(Str(shoC))
                            Next
                            strSQL = strSQL + ") VALUES ("
                            strSQL = strSQL + AddParameterValue(lstValues, strNum)
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF1)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF2)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF3)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF4)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF5)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF6)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, strF7)
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, strF8)
                            ' A present LastDate is parsed with CDate and written back as text, so
                            ' an unparseable date throws here; a blank one becomes the literal
                            ' NULL and adds no value, keeping placeholders and values in step.
                            If strF9 > "" Then
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDate(strF9)))
                            Else
                                strSQL = strSQL + ", NULL"
                            End If
                            If strF10 > "" Then
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDate(strF10)))
                            Else
                                strSQL = strSQL + ", NULL"
                            End If
                            If strF11 > "" Then
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDate(strF11)))
                            Else
                                strSQL = strSQL + ", NULL"
                            End If
                            If strF12 > "" Then
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDate(strF12)))
                            Else
                                strSQL = strSQL + ", NULL"
                            End If
                            If strF13 > "" Then
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDate(strF13)))
                            Else
                                strSQL = strSQL + ", NULL"
                            End If
                            ' The payment, rebate, fee and cost amounts numbered 1 to 5 follow in
                            ' column order, each parsed by CDec from text already defaulted to "0"
                            ' when blank.
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF14)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF15)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF16)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF17)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF18)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF19)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF20)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF21)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF22)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF23)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF24)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF25)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF26)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF27)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF28)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF29)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF30)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF31)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF32)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF33)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF34)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF35)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF36)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF37)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF38)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF39)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF40)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF41)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF72)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF73)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF74)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF75)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF76)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF77)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF78)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF83)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF88)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF89)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF93)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF94)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF95)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF96)))
                            ' OnlineID is bound here, between PaidTotal and OwePrincipal2, to
                            ' match its place in the column list.
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, p_strOnlineID(p_shoDataBase))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF126)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF127)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF128)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF129)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF130)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF131)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strF132)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ20)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ21)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ22)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ23)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ24)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ25)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ26)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ27)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ28)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ29)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ30)))
                            strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACJ31)))
                            ' Same order as the column loop: memo and date as text, the three
                            ' amounts through CDec, for each number from 2 to 12, giving 55
                            ' values.
                            For shoC = 2 To 12
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, strAMemo(shoC))
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, strACID(shoC))
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strANum(shoC))))
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACF(shoC))))
                                strSQL = strSQL + ", " + AddParameterValue(lstValues, CStr(CDec(strACC(shoC))))
                            Next
                            ' With every date present this insert binds 128 values; each blank
                            ' LastDate lowers that count by one along with its placeholder.
                            strSQL = strSQL + ");"
                            ' Each payment row is written through the shared working command as
                            ' soon as it is built.
                            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then GetConnectionW()
                            ExecuteWorkingCommand(strSQL, lstValues)
                        Next
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Records one value for a positional placeholder and returns the "?" that stands for it, so
    ''' the order of calls fixes the order of binding. A Nothing value is stored as "", which means
    ''' these values are never bound as database nulls; nulls have to be written as literals, as the
    ''' callers do.
    ''' </summary>
    Private Function AddParameterValue(ByVal lstValues As System.Collections.Generic.List(Of String), ByVal strValue As String) As String
        lstValues.Add(If(strValue, ""))
        Return "?"
    End Function

    ''' <summary>
    ''' Runs one statement on the shared working command, binding the collected values in list
    ''' order. OleDb matches "?" placeholders by position and not by name, so every parameter is
    ''' simply named "?".
    ''' </summary>
    Private Sub ExecuteWorkingCommand(ByVal strSQL As String, ByVal lstValues As System.Collections.Generic.List(Of String))
        m_commandW.CommandText = strSQL
        ' Parameters left over from a previous statement are removed first, so a statement with
        ' fewer placeholders does not get extra values.
        m_commandW.Parameters.Clear()
        For Each strValue As String In lstValues
            ' Each value is added as a string, so the text is converted to the column's type by
            ' the provider or the database when the command runs.
            m_commandW.Parameters.AddWithValue("?", strValue)
        Next
        ' An error from the database comes straight back to the caller; in that case the clear
        ' below is skipped, and the leftover parameters are removed by the first clear on the next
        ' call.
        m_commandW.ExecuteNonQuery()
        ' Clearing again leaves the shared command empty for whatever code uses it next.
        m_commandW.Parameters.Clear()
    End Sub
#End Region
End Class
