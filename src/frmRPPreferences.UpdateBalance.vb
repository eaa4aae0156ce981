' Recomputes one judgment account's balance and rewrites its stored payments. It reads the
' judgment terms, the account's Payment2 rows and the five Last slots of its payment1 row, packs
' each payment as '#'-separated text in lstPayments, then unpacks the list in reverse into
' parallel arrays with today at element 0 and the judgment as the final element. A walk toward
' today accrues simple or 30-day compound interest and splits each payment between interest and
' principal. Results return to payment1, LetterTable and Payment2 via m_strWrite and
' DatabaseWrite; most writes add a sync-table row when online or p_shoDataBase exceeds 1.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.ServiceProcess


Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. The account comes from m_strAccountNumber, the
    ''' database from p_shoDataBase, and the results go to the database. lstPayments and txtTemp on
    ''' the form serve as scratch space, so their contents change as a side effect, and every query
    ''' overwrites m_recSelect1 and m_daDataAdapter1.
    ''' </summary>
    Private Sub UpdateBalance()

        Dim strData As String
        Dim strTemp As String
        Dim strTemp1, strNewTemp1 As String
        Dim strTemp2, strNewTemp2 As String
        Dim strTemp3, strNewTemp3 As String
        Dim strTemp4, strNewTemp4 As String
        Dim strTemp5, strTemp6, strTemp7 As String
        Dim blnRate As Boolean
        ' shoTemp becomes the entry count and shoTemp1 the running entry or slot index. shoTemp2
        ' holds a slash position and later a month counter. shoTemp3 is the exit flag of the slot
        ' loops.
        Dim shoTemp, shoTemp1, shoTemp2, shoTemp3 As Short
        Dim lngTemp As Long
        ' shoTemp4 walks the list backwards while unpacking. shoTemp5 holds the days left over
        ' after whole 30-day months.
        Dim shoTemp4, shoTemp5 As Short
        Dim lngMonths As Long
        Dim shoDays As Short
        Dim curLastPrincipal, curLastCourtCost, curTemp, curTemp2, curInterestPart As Decimal
        curLastCourtCost = 0
        ' The APR stays as stored text. Val reads its leading number only when interest is
        ' computed, so a blank or non-numeric rate yields 0.
        Dim curLastAPR As String
        curLastAPR = "0"
        curLastPrincipal = 0
        Dim strLastInterestDate As String
        Dim blnInterest As Boolean
        Dim blnCompound As Boolean
        Dim curExpenses As Decimal
        curExpenses = 0
        Dim curLastOJCFee As Decimal
        curLastOJCFee = 0
        ' These are sums over every entry, used to work out the fees and costs still owed on the
        ' judgment.
        Dim curTotalPayments As Decimal = 0
        Dim curTotalOJCFees As Decimal = 0
        Dim curTotalCourtCosts As Decimal = 0
        Dim curTotalRecoveryFees As Decimal = 0
        Dim curAdjust, curPerDiem As Decimal
        Dim datEndDate As Date
        ' These are sums over only the entries reinserted into Payment2, not those held in
        ' payment1 slots.
        Dim curSavedPayments, curSavedRecoveryFees, curSavedCreditorFees, curSavedCourtCosts As Decimal

        ' Per-entry inputs. After the ReDim each array has one element per entry, plus element 0
        ' for today and a last element for the judgment itself.
        Dim datPaymentDate() As Date
        Dim curPayment() As Decimal
        Dim curRebate() As Decimal
        Dim curRecoveryFees() As Decimal
        Dim curOJCFees() As Decimal
        Dim curCourtCost() As Decimal
        Dim strAPR() As String
        Dim blnChangeRate() As Boolean
        Dim strDebtor() As String
        Dim strAccountType() As String
        ' Per-entry results: the principal, court cost and accrued interest still owed after the
        ' entry, the days since the older neighbour, the interest accrued over those days, the
        ' shares of the payment applied to interest and to principal, and principal plus interest.
        Dim curNewPrincipal() As Decimal
        Dim curCourtOwed() As Decimal
        Dim curNewBalance() As Decimal
        Dim shoDayDifference() As Short
        Dim curTotalInterest() As Decimal
        Dim curAppInterest() As Decimal
        Dim curAppPrincipal() As Decimal
        Dim curTotalBalance() As Decimal
        ' 1 marks an entry that is dropped when saving because it neither changes the rate nor
        ' carries a payment.
        Dim shoDelete() As Short

        ' Single quotes are doubled so the value can sit inside the SQL string literals built
        ' below.
        Dim strAccount As String = Replace(m_strAccountNumber, "'", "''")
        Dim strOnlineID As String = ""
        ' The OnlineID is fetched only for online accounts or databases above 1. Otherwise it
        ' stays empty, and the Payment2 INSERT stores that empty value.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            strOnlineID = Replace(p_strOnlineID(p_shoDataBase), "'", "''")
        End If

        ' The wait cursor is set back to the default at the end of the method.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        '*****************************************
        '****Clear the list box used for tracking
        '****the payments.
        '*****************************************
        lstPayments.Items.Clear()

        '*****************************************
        '****Select from necessary fields from the
        '****Judgment table into dataset.
        '*****************************************
        strData = "SELECT courtcost, ojcfees, apr, amount, interestdate,"
        ' Reads the judgment's court cost, OJC fees, APR, principal amount and interest date, plus
        ' the two flags that choose how interest accrues.
        strData = strData & " CourtCostInterest, CompoundAPR FROM Judgment"
        strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
        ' Databases 2 to 5 also filter by OnlineID. Database 1 matches on the account number
        ' alone.
        If p_shoDataBase > 1 Then
            strData = strData & " AND OnlineID = '" & strOnlineID & "'"
        End If
        strData = strData & ";"

        ' Picks the connection for the current database and reopens it through its GetConnection
        ' routine when it is closed or broken. The shared adapter is then built on that
        ' connection. Each later query repeats this same choice.
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB5)
        End Select

        ' Clear empties the shared table first, so that Rows(0) below is this query's row and not
        ' one left over from an earlier fill.
        m_recSelect1.Clear()
        m_daDataAdapter1.Fill(m_recSelect1)

        ' Rows(0) requires the account to have a Judgment row; an empty result raises an exception
        ' here. Blank numeric fields count as 0.
        strTemp1 = Trim(m_recSelect1.Rows(0).Item("courtcost").ToString)
        If strTemp1 = "" Then
            strTemp1 = "0"
        End If
        curLastCourtCost = CDec(strTemp1)

        strTemp1 = Trim(m_recSelect1.Rows(0).Item("ojcfees").ToString)
        If strTemp1 = "" Then
            strTemp1 = "0"
        End If
        curLastOJCFee = CDec(strTemp1)

        curLastAPR = Trim(m_recSelect1.Rows(0).Item("apr").ToString)
        If curLastAPR = "" Then
            curLastAPR = "0"
        End If

        ' amount is the principal that the interest walk starts from.
        strTemp1 = Trim(m_recSelect1.Rows(0).Item("amount").ToString)
        If strTemp1 = "" Then
            strTemp1 = "0"
        End If
        curLastPrincipal = CDec(strTemp1)

        ' The interest date is where accrual starts, and it becomes the date of the judgment
        ' element. A blank date means today, stored as the date's text.
        strLastInterestDate = Trim(m_recSelect1.Rows(0).Item("interestdate").ToString)
        If strLastInterestDate = "" Then
            strLastInterestDate = Today
        End If

        ' When set, CourtCostInterest adds the court cost still owed to the base that interest
        ' accrues on.
        blnInterest = False
        strTemp1 = Trim(m_recSelect1.Rows(0).Item("CourtCostInterest").ToString)
        ' Only text equal to TRUE, in any case, sets the flag. A Boolean column's True qualifies,
        ' while other text such as Yes or -1 leaves it false.
        If UCase(strTemp1) = "TRUE" Then
            blnInterest = True
        End If

        ' CompoundAPR switches the walk from simple interest to 30-day compounding that also
        ' accrues on unpaid interest.
        blnCompound = False
        strTemp1 = Trim(m_recSelect1.Rows(0).Item("CompoundAPR").ToString)
        If UCase(strTemp1) = "TRUE" Then
            blnCompound = True
        End If

        '*****************************************
        '****Select from necessary fields from the
        '****Payment1 table into dataset.
        '*****************************************
        strData = "SELECT Totalexpenses From payment1"
        ' The total expenses, less the recovery fees paid, are added to the final balance as still
        ' owed.
        strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
        If p_shoDataBase > 1 Then
            strData = strData & " AND OnlineID = '" & strOnlineID & "'"
        End If
        strData = strData & ";"

        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB5)
        End Select

        m_recSelect1.Clear()
        m_daDataAdapter1.Fill(m_recSelect1)

        ' DataTable column names are case-insensitive, so totalexpenses finds Totalexpenses. An
        ' account without a payment1 row fails on Rows(0).
        strTemp1 = Trim(m_recSelect1.Rows(0).Item("totalexpenses").ToString)
        If strTemp1 = "" Then
            strTemp1 = "0"
        End If
        curExpenses = CDec(strTemp1)

        '*****************************************
        '****Select from necessary fields from the
        '****Payment2 table into dataset.
        '*****************************************
        strData = "SELECT payment2.* From payment2"
        strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
        ' Rows with MMInsert set are left out here and by the matching DELETE below, so this
        ' method never changes them.
        strData = strData & " AND (Payment2.MMInsert = '' OR Payment2.MMInsert IS NULL)"
        If p_shoDataBase > 1 Then
            strData = strData & " AND OnlineID = '" & strOnlineID & "'"
        End If
        ' Ascending date order puts the earliest Payment2 payment first in lstPayments.
        strData = strData & " ORDER BY PaymentDate;"

        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB5)
        End Select

        m_recSelect1.Clear()
        m_daDataAdapter1.Fill(m_recSelect1)

        ' Each Payment2 row becomes one packed entry, joined by '#': an eight-digit date key, then
        ' date, payment, rebate, recovery fees, OJC fees, court costs, APR, change-rate flag, ID
        ' number and account type.
        If m_recSelect1.Rows.Count > 0 Then
            For lngTemp = 0 To m_recSelect1.Rows.Count - 1
                strTemp1 = Trim(m_recSelect1.Rows(lngTemp).Item("paymentdate").ToString)
                ' A date column's ToString includes the time, as in 3/7/2021 12:00:00 AM.
                ' Converting through CDate and back into the String drops a midnight time, leaving
                ' 3/7/2021 for the slicing below.
                If strTemp1 > "" Then
                    strTemp1 = CDate(strTemp1)
                End If
                strTemp2 = Trim(m_recSelect1.Rows(lngTemp).Item("payment").ToString)
                strTemp3 = Trim(m_recSelect1.Rows(lngTemp).Item("rebate").ToString)
                strTemp4 = Trim(m_recSelect1.Rows(lngTemp).Item("recovery_fees").ToString)
                strTemp5 = Trim(m_recSelect1.Rows(lngTemp).Item("ojc_fees").ToString)
                strTemp6 = Trim(m_recSelect1.Rows(lngTemp).Item("court_costs").ToString)
                strTemp7 = Trim(m_recSelect1.Rows(lngTemp).Item("apr").ToString)
                blnRate = False
                strTemp = Trim(m_recSelect1.Rows(lngTemp).Item("changerate").ToString)
                If UCase(strTemp) = "TRUE" Then
                    blnRate = True
                End If
                ' A blank ID number is stored as 0 in the entry; the writes below turn 0 back into
                ' an empty value.
                strNewTemp1 = Trim(m_recSelect1.Rows(lngTemp).Item("IDNumber").ToString)
                If strNewTemp1 = "" Then
                    strNewTemp1 = "0"
                End If
                strNewTemp2 = Trim(m_recSelect1.Rows(lngTemp).Item("AccountType").ToString)

                ' The key slicing assumes text of the form m/d/yyyy. Dropping the last five
                ' characters leaves month/day, each part is zero-padded to two digits, and the
                ' year goes in front. For 3/7/2021, strTemp is 3/7, the slash is at 2, and the key
                ' is 20210307, so keys compare as text in date order.
                strTemp = Microsoft.VisualBasic.Left(strTemp1, Len(strTemp1) - 5)
                shoTemp2 = InStr(strTemp, "/")
                strNewTemp3 = "0" & Microsoft.VisualBasic.Left(strTemp, shoTemp2 - 1)
                strNewTemp3 = Microsoft.VisualBasic.Right(strNewTemp3, 2)
                strNewTemp4 = "0" & Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - shoTemp2)
                strNewTemp4 = Microsoft.VisualBasic.Right(strNewTemp4, 2)
                strData = Microsoft.VisualBasic.Right(strTemp1, 4) & strNewTemp3 & strNewTemp4
                ' The date text follows the key, so the unpacking reads the date directly and only
                ' skips the key.
                strData = strData & "#" & strTemp1
                strData = strData & "#" & strTemp2
                strData = strData & "#" & strTemp3
                strData = strData & "#" & strTemp4
                strData = strData & "#" & strTemp5
                strData = strData & "#" & strTemp6
                strData = strData & "#" & strTemp7
                strData = strData & "#" & CStr(blnRate)
                strData = strData & "#" & strNewTemp1
                strData = strData & "#" & strNewTemp2
                lstPayments.Items.Add(strData)
            Next lngTemp
        End If

        '*****************************************
        '****Select from necessary fields from the
        '****Payment1 table into dataset.
        '*****************************************
        strData = "SELECT payment1.* From payment1"
        strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
        If p_shoDataBase > 1 Then
            strData = strData & " AND OnlineID = '" & strOnlineID & "'"
        End If
        strData = strData & ";"

        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter _
                    (strData, m_ConnectionDB5)
        End Select

        m_recSelect1.Clear()
        m_daDataAdapter1.Fill(m_recSelect1)


        ' Slot fields map onto the entry layout: LastCreditorFees takes the OJC fees position, and
        ' DebtorPay takes the ID number position.
        strTemp1 = Trim(m_recSelect1.Rows(0).Item("LastDate1").ToString)
        strTemp2 = Trim(m_recSelect1.Rows(0).Item("LastPayment1").ToString)
        strTemp3 = Trim(m_recSelect1.Rows(0).Item("LastRebate1").ToString)
        strTemp4 = Trim(m_recSelect1.Rows(0).Item("LastRecoveryFees1").ToString)
        strTemp5 = Trim(m_recSelect1.Rows(0).Item("LastCreditorFees1").ToString)
        strTemp6 = Trim(m_recSelect1.Rows(0).Item("LastCourtCosts1").ToString)
        strTemp7 = Trim(m_recSelect1.Rows(0).Item("LastApr1").ToString)
        blnRate = False
        strTemp = Trim(m_recSelect1.Rows(0).Item("LastChangeRate1").ToString)
        If UCase(strTemp) = "TRUE" Then
            blnRate = True
        End If
        strNewTemp1 = Trim(m_recSelect1.Rows(0).Item("DebtorPay1").ToString)
        If strNewTemp1 = "" Then
            strNewTemp1 = "0"
        End If
        strNewTemp2 = Trim(m_recSelect1.Rows(0).Item("LastAccountType1").ToString)

        ' A slot is used when it has a date or a change-rate flag; a slot with neither is skipped.
        ' Only slot 1 is also compared with the interest date.
        If strTemp1 > "" Or blnRate = True Then
            strTemp = Microsoft.VisualBasic.Left(strTemp1, Len(strTemp1) - 5)
            shoTemp2 = InStr(strTemp, "/")
            strNewTemp3 = "0" & Microsoft.VisualBasic.Left(strTemp, shoTemp2 - 1)
            strNewTemp3 = Microsoft.VisualBasic.Right(strNewTemp3, 2)
            strNewTemp4 = "0" & Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - shoTemp2)
            strNewTemp4 = Microsoft.VisualBasic.Right(strNewTemp4, 2)
            strData = Microsoft.VisualBasic.Right(strTemp1, 4) & strNewTemp3 & strNewTemp4
            strData = strData & "#" & strTemp1
            strData = strData & "#" & strTemp2
            strData = strData & "#" & strTemp3
            strData = strData & "#" & strTemp4
            strData = strData & "#" & strTemp5
            strData = strData & "#" & strTemp6
            strData = strData & "#" & strTemp7
            strData = strData & "#" & CStr(blnRate)
            strData = strData & "#" & strNewTemp1
            strData = strData & "#" & strNewTemp2
            '****Don't add payment if paymentdate is 
            '****before filing date.
            If CDate(strTemp1) >= CDate(strLastInterestDate) Then
                lstPayments.Items.Add(strData)
            End If
        End If

        ' Slots 2 to 5 repeat the slot 1 steps with their own column numbers and are added without
        ' the interest date check.
        strTemp1 = Trim(m_recSelect1.Rows(0).Item("LastDate2").ToString)
        strTemp2 = Trim(m_recSelect1.Rows(0).Item("LastPayment2").ToString)
        strTemp3 = Trim(m_recSelect1.Rows(0).Item("LastRebate2").ToString)
        strTemp4 = Trim(m_recSelect1.Rows(0).Item("LastRecoveryFees2").ToString)
        strTemp5 = Trim(m_recSelect1.Rows(0).Item("LastCreditorFees2").ToString)
        strTemp6 = Trim(m_recSelect1.Rows(0).Item("LastCourtCosts2").ToString)
        strTemp7 = Trim(m_recSelect1.Rows(0).Item("LastApr2").ToString)
        blnRate = False
        strTemp = Trim(m_recSelect1.Rows(0).Item("LastChangeRate2").ToString)
        If UCase(strTemp) = "TRUE" Then
            blnRate = True
        End If
        strNewTemp1 = Trim(m_recSelect1.Rows(0).Item("DebtorPay2").ToString)
        If strNewTemp1 = "" Then
            strNewTemp1 = "0"
        End If
        strNewTemp2 = Trim(m_recSelect1.Rows(0).Item("LastAccountType2").ToString)

        If strTemp1 > "" Or blnRate = True Then
            strTemp = Microsoft.VisualBasic.Left(strTemp1, Len(strTemp1) - 5)
            shoTemp2 = InStr(strTemp, "/")
            strNewTemp3 = "0" & Microsoft.VisualBasic.Left(strTemp, shoTemp2 - 1)
            strNewTemp3 = Microsoft.VisualBasic.Right(strNewTemp3, 2)
            strNewTemp4 = "0" & Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - shoTemp2)
            strNewTemp4 = Microsoft.VisualBasic.Right(strNewTemp4, 2)
            strData = Microsoft.VisualBasic.Right(strTemp1, 4) & strNewTemp3 & strNewTemp4
            strData = strData & "#" & strTemp1
            strData = strData & "#" & strTemp2
            strData = strData & "#" & strTemp3
            strData = strData & "#" & strTemp4
            strData = strData & "#" & strTemp5
            strData = strData & "#" & strTemp6
            strData = strData & "#" & strTemp7
            strData = strData & "#" & CStr(blnRate)
            strData = strData & "#" & strNewTemp1
            strData = strData & "#" & strNewTemp2
            lstPayments.Items.Add(strData)
        End If

        strTemp1 = Trim(m_recSelect1.Rows(0).Item("LastDate3").ToString)
        strTemp2 = Trim(m_recSelect1.Rows(0).Item("LastPayment3").ToString)
        strTemp3 = Trim(m_recSelect1.Rows(0).Item("LastRebate3").ToString)
        strTemp4 = Trim(m_recSelect1.Rows(0).Item("LastRecoveryFees3").ToString)
        strTemp5 = Trim(m_recSelect1.Rows(0).Item("LastCreditorFees3").ToString)
        strTemp6 = Trim(m_recSelect1.Rows(0).Item("LastCourtCosts3").ToString)
        strTemp7 = Trim(m_recSelect1.Rows(0).Item("LastApr3").ToString)
        blnRate = False
        strTemp = Trim(m_recSelect1.Rows(0).Item("LastChangeRate3").ToString)
        If UCase(strTemp) = "TRUE" Then
            blnRate = True
        End If
        strNewTemp1 = Trim(m_recSelect1.Rows(0).Item("DebtorPay3").ToString)
        If strNewTemp1 = "" Then
            strNewTemp1 = "0"
        End If
        strNewTemp2 = Trim(m_recSelect1.Rows(0).Item("LastAccountType3").ToString)

        If strTemp1 > "" Or blnRate = True Then
            strTemp = Microsoft.VisualBasic.Left(strTemp1, Len(strTemp1) - 5)
            shoTemp2 = InStr(strTemp, "/")
            strNewTemp3 = "0" & Microsoft.VisualBasic.Left(strTemp, shoTemp2 - 1)
            strNewTemp3 = Microsoft.VisualBasic.Right(strNewTemp3, 2)
            strNewTemp4 = "0" & Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - shoTemp2)
            strNewTemp4 = Microsoft.VisualBasic.Right(strNewTemp4, 2)
            strData = Microsoft.VisualBasic.Right(strTemp1, 4) & strNewTemp3 & strNewTemp4
            strData = strData & "#" & strTemp1
            strData = strData & "#" & strTemp2
            strData = strData & "#" & strTemp3
            strData = strData & "#" & strTemp4
            strData = strData & "#" & strTemp5
            strData = strData & "#" & strTemp6
            strData = strData & "#" & strTemp7
            strData = strData & "#" & CStr(blnRate)
            strData = strData & "#" & strNewTemp1
            strData = strData & "#" & strNewTemp2
            lstPayments.Items.Add(strData)
        End If

        strTemp1 = Trim(m_recSelect1.Rows(0).Item("LastDate4").ToString)
        strTemp2 = Trim(m_recSelect1.Rows(0).Item("LastPayment4").ToString)
        strTemp3 = Trim(m_recSelect1.Rows(0).Item("LastRebate4").ToString)
        strTemp4 = Trim(m_recSelect1.Rows(0).Item("LastRecoveryFees4").ToString)
        strTemp5 = Trim(m_recSelect1.Rows(0).Item("LastCreditorFees4").ToString)
        strTemp6 = Trim(m_recSelect1.Rows(0).Item("LastCourtCosts4").ToString)
        strTemp7 = Trim(m_recSelect1.Rows(0).Item("LastApr4").ToString)
        blnRate = False
        strTemp = Trim(m_recSelect1.Rows(0).Item("LastChangeRate4").ToString)
        If UCase(strTemp) = "TRUE" Then
            blnRate = True
        End If
        strNewTemp1 = Trim(m_recSelect1.Rows(0).Item("DebtorPay4").ToString)
        If strNewTemp1 = "" Then
            strNewTemp1 = "0"
        End If
        strNewTemp2 = Trim(m_recSelect1.Rows(0).Item("LastAccountType4").ToString)

        If strTemp1 > "" Or blnRate = True Then
            strTemp = Microsoft.VisualBasic.Left(strTemp1, Len(strTemp1) - 5)
            shoTemp2 = InStr(strTemp, "/")
            strNewTemp3 = "0" & Microsoft.VisualBasic.Left(strTemp, shoTemp2 - 1)
            strNewTemp3 = Microsoft.VisualBasic.Right(strNewTemp3, 2)
            strNewTemp4 = "0" & Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - shoTemp2)
            strNewTemp4 = Microsoft.VisualBasic.Right(strNewTemp4, 2)
            strData = Microsoft.VisualBasic.Right(strTemp1, 4) & strNewTemp3 & strNewTemp4
            strData = strData & "#" & strTemp1
            strData = strData & "#" & strTemp2
            strData = strData & "#" & strTemp3
            strData = strData & "#" & strTemp4
            strData = strData & "#" & strTemp5
            strData = strData & "#" & strTemp6
            strData = strData & "#" & strTemp7
            strData = strData & "#" & CStr(blnRate)
            strData = strData & "#" & strNewTemp1
            strData = strData & "#" & strNewTemp2
            lstPayments.Items.Add(strData)
        End If

        strTemp1 = Trim(m_recSelect1.Rows(0).Item("LastDate5").ToString)
        strTemp2 = Trim(m_recSelect1.Rows(0).Item("LastPayment5").ToString)
        strTemp3 = Trim(m_recSelect1.Rows(0).Item("LastRebate5").ToString)
        strTemp4 = Trim(m_recSelect1.Rows(0).Item("LastRecoveryFees5").ToString)
        strTemp5 = Trim(m_recSelect1.Rows(0).Item("LastCreditorFees5").ToString)
        strTemp6 = Trim(m_recSelect1.Rows(0).Item("LastCourtCosts5").ToString)
        strTemp7 = Trim(m_recSelect1.Rows(0).Item("LastApr5").ToString)
        blnRate = False
        strTemp = Trim(m_recSelect1.Rows(0).Item("LastChangeRate5").ToString)
        If UCase(strTemp) = "TRUE" Then
            blnRate = True
        End If
        strNewTemp1 = Trim(m_recSelect1.Rows(0).Item("DebtorPay5").ToString)
        If strNewTemp1 = "" Then
            strNewTemp1 = "0"
        End If
        strNewTemp2 = Trim(m_recSelect1.Rows(0).Item("LastAccountType5").ToString)

        If strTemp1 > "" Or blnRate = True Then
            strTemp = Microsoft.VisualBasic.Left(strTemp1, Len(strTemp1) - 5)
            shoTemp2 = InStr(strTemp, "/")
            strNewTemp3 = "0" & Microsoft.VisualBasic.Left(strTemp, shoTemp2 - 1)
            strNewTemp3 = Microsoft.VisualBasic.Right(strNewTemp3, 2)
            strNewTemp4 = "0" & Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - shoTemp2)
            strNewTemp4 = Microsoft.VisualBasic.Right(strNewTemp4, 2)
            strData = Microsoft.VisualBasic.Right(strTemp1, 4) & strNewTemp3 & strNewTemp4
            strData = strData & "#" & strTemp1
            strData = strData & "#" & strTemp2
            strData = strData & "#" & strTemp3
            strData = strData & "#" & strTemp4
            strData = strData & "#" & strTemp5
            strData = strData & "#" & strTemp6
            strData = strData & "#" & strTemp7
            strData = strData & "#" & CStr(blnRate)
            strData = strData & "#" & strNewTemp1
            strData = strData & "#" & strNewTemp2
            lstPayments.Items.Add(strData)
        End If

        ' shoTemp is the number of packed entries. Each array gets shoTemp + 2 elements: 0 for
        ' today, 1 to shoTemp for the entries, and shoTemp + 1 for the judgment. With three
        ' entries the indices run 0 to 4.
        shoTemp = lstPayments.Items.Count()
        ReDim datPaymentDate(shoTemp + 1)
        ReDim curPayment(shoTemp + 1)
        ReDim curRebate(shoTemp + 1)
        ReDim curRecoveryFees(shoTemp + 1)
        ReDim curOJCFees(shoTemp + 1)
        ReDim curCourtCost(shoTemp + 1)
        ReDim strAPR(shoTemp + 1)
        ReDim blnChangeRate(shoTemp + 1)
        ReDim strDebtor(shoTemp + 1)
        ReDim strAccountType(shoTemp + 1)
        ReDim curNewPrincipal(shoTemp + 1)
        ReDim curCourtOwed(shoTemp + 1)
        ReDim curNewBalance(shoTemp + 1)
        ReDim shoDayDifference(shoTemp + 1)
        ReDim curTotalInterest(shoTemp + 1)
        ReDim curAppInterest(shoTemp + 1)
        ReDim curAppPrincipal(shoTemp + 1)
        ReDim curTotalBalance(shoTemp + 1)
        ReDim shoDelete(shoTemp + 1)

        ' Defaults every element, including today's and the judgment's, to the interest date, zero
        ' amounts and the judgment APR. Elements that the unpacking does not fill therefore still
        ' take part in the arithmetic without effect.
        For lngTemp = 0 To shoTemp + 1
            datPaymentDate(lngTemp) = CDate(strLastInterestDate)
            curPayment(lngTemp) = 0
            curRebate(lngTemp) = 0
            curRecoveryFees(lngTemp) = 0
            curOJCFees(lngTemp) = 0
            curCourtCost(lngTemp) = 0
            strAPR(lngTemp) = curLastAPR
            blnChangeRate(lngTemp) = False
        Next lngTemp

        ' Unpacks the list from its last item to its first, so the last item becomes index 1 and
        ' the first becomes index shoTemp. With items A, B, C in list order, C lands at 1, B at 2
        ' and A at 3, leaving 4 for the judgment.
        shoTemp1 = 0
        For shoTemp4 = shoTemp To 1 Step -1
            shoTemp1 = shoTemp1 + 1
            strData = lstPayments.Items(shoTemp4 - 1).ToString
            ' Each field is cut at the next '#', the '#' is dropped from the cut text, and the
            ' rest of the string moves on. The first cut only removes the date key.
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 1)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            datPaymentDate(shoTemp1) = CDate(strTemp)
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 1)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            ' The amount fields must hold numbers, since CDec raises an exception on empty or
            ' non-numeric text.
            curPayment(shoTemp1) = CDec(strTemp)
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 1)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            curRebate(shoTemp1) = CDec(strTemp)
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 1)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            curRecoveryFees(shoTemp1) = CDec(strTemp)
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 1)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            curOJCFees(shoTemp1) = CDec(strTemp)
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 1)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            curCourtCost(shoTemp1) = CDec(strTemp)
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 1)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            strAPR(shoTemp1) = strTemp
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 1)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            blnChangeRate(shoTemp1) = CBool(strTemp)
            lngTemp = InStr(strData, "#")
            strTemp = Microsoft.VisualBasic.Left(strData, lngTemp)
            strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - 1)
            strData = Microsoft.VisualBasic.Right(strData, Len(strData) - lngTemp)
            strDebtor(shoTemp1) = strTemp
            ' After the tenth '#' only the account type remains, so the remainder is taken whole.
            strAccountType(shoTemp1) = strData
        Next shoTemp4


        ' The judgment element holds the interest date, the judgment APR, the principal and the
        ' court cost, with no accrued interest. The walk toward today starts from these values.
        strAPR(shoTemp + 1) = curLastAPR
        datPaymentDate(shoTemp + 1) = CDate(strLastInterestDate)
        curNewPrincipal(shoTemp + 1) = curLastPrincipal
        curCourtOwed(shoTemp + 1) = curLastCourtCost
        curNewBalance(shoTemp + 1) = 0
        shoDayDifference(shoTemp + 1) = 0

        ' Runs from the judgment side toward index 1, so each entry inherits from an older
        ' neighbour at index + 1 that is already settled.
        For lngTemp = shoTemp To 1 Step -1
            ' A date equal to a bare midnight time is the empty Date value. Such an entry takes
            ' its older neighbour's date, so zero days pass between them.
            If datPaymentDate(lngTemp) = CDate("12:00:00 AM") Then
                datPaymentDate(lngTemp) = datPaymentDate(lngTemp + 1)
            End If
            ' A blank APR takes the older neighbour's rate.
            If strAPR(lngTemp) = "" Then
                strAPR(lngTemp) = strAPR(lngTemp + 1)
            End If
            ' A rate is kept only when the entry's change-rate flag is set; any other entry takes
            ' the older neighbour's APR. With a judgment APR of 9, an entry flagged with 6 and a
            ' later unflagged entry showing 9, the later entry gets 6.
            If blnChangeRate(lngTemp) = False Then
                strAPR(lngTemp) = strAPR(lngTemp + 1)
            End If
        Next lngTemp

        For lngTemp = 1 To shoTemp
            ' Each entry's day count runs from its older neighbour's date to its own. A span above
            ' 32767 days does not fit in Short.
            shoDayDifference(lngTemp) = DateDiff(DateInterval.Day, datPaymentDate(lngTemp + 1), datPaymentDate(lngTemp))
        Next lngTemp
        ' Index 0 counts from the entry at index 1 up to today. With no entries, index 1 is the
        ' judgment, so the span runs from the interest date to today.
        shoDayDifference(0) = DateDiff(DateInterval.Day, datPaymentDate(1), Today)

        '*****************************************
        '****This loop calculates the interest and
        '****security interest for each payment
        '****made and calculates any leftover from
        '****payments dealing with the OJ fees,
        '****creditor fees, and court costs.
        '*****************************************
        For lngTemp = shoTemp To 0 Step -1
            ' Simple interest accrues on principal only, plus court cost owed when
            ' CourtCostInterest is set, and never on accrued interest. The APR is a percentage,
            ' hence the /100, spread over 365 days. For example, 1000 at APR 10 for 30 days gives
            ' 1000 × 10 / 365 × 30 / 100 = 8.22.
            If blnCompound = False Then
                curTemp = curNewPrincipal(lngTemp + 1)
                If blnInterest = True Then
                    '****Compound the court cost and interest owed.
                    curTemp = curTemp + curCourtOwed(lngTemp + 1)
                End If
                curTotalInterest(lngTemp) = ((curTemp * (Val(strAPR(lngTemp + 1)) / 365) * shoDayDifference(lngTemp)) / 100)
            End If
            If blnCompound = True Then
                ' Compound mode splits the days into whole 30-day months and a remainder, and each
                ' month's interest joins the base before the next. For 1000 at APR 12 over 65 days
                ' there are 2 months and 5 days left over: 9.86, then 9.96, then 1.68 on 1019.82,
                ' about 21.50 in all.
                lngMonths = CLng(Int(shoDayDifference(lngTemp) / 30))
                shoTemp5 = CShort(shoDayDifference(lngTemp) - (lngMonths * 30))
                ' Unlike simple mode, the base here includes the unpaid interest carried from the
                ' older neighbour.
                curTemp = curNewPrincipal(lngTemp + 1) + curNewBalance(lngTemp + 1)
                If blnInterest = True Then
                    '****Compound the court cost and interest owed.
                    curTemp = curTemp + curCourtOwed(lngTemp + 1)
                End If
                ' This reset is needed because the months and the remainder add into this element.
                curTotalInterest(lngTemp) = 0
                If lngMonths > 0 Then
                    For shoTemp2 = 1 To lngMonths
                        curInterestPart = ((curTemp * (Val(strAPR(lngTemp + 1)) / 365) * 30) / 100)
                        curTotalInterest(lngTemp) = curTotalInterest(lngTemp) + curInterestPart
                        curTemp = curTemp + curInterestPart
                    Next shoTemp2
                End If
                ' The remainder days accrue on the base as grown by the monthly interest.
                curInterestPart = ((curTemp * (Val(strAPR(lngTemp + 1)) / 365) * shoTemp5) / 100)
                curTotalInterest(lngTemp) = curTotalInterest(lngTemp) + curInterestPart
            End If

            ' The payment and rebate, net of recovery fees, OJC fees and court cost, go to
            ' interest first. The share is capped at the interest owed, which is prior unpaid
            ' interest plus this period's. A net below the cap goes wholly to interest, so a
            ' negative net raises the interest owed.
            curAppInterest(lngTemp) = curPayment(lngTemp) + curRebate(lngTemp) - curRecoveryFees(lngTemp) - curOJCFees(lngTemp) - curCourtCost(lngTemp)
            If curAppInterest(lngTemp) > (curNewBalance(lngTemp + 1) + curTotalInterest(lngTemp)) Then
                curAppInterest(lngTemp) = (curNewBalance(lngTemp + 1) + curTotalInterest(lngTemp))
            End If
            ' Whatever the cap held back goes to principal. A net of 100 against 5 unpaid plus
            ' 8.22 new interest applies 13.22 to interest and 86.78 to principal. That leaves 0
            ' interest owed and a principal of 913.22 from 1000.
            curAppPrincipal(lngTemp) = curPayment(lngTemp) + curRebate(lngTemp) - curRecoveryFees(lngTemp)
            curAppPrincipal(lngTemp) = curAppPrincipal(lngTemp) - curOJCFees(lngTemp) - curCourtCost(lngTemp)
            curAppPrincipal(lngTemp) = curAppPrincipal(lngTemp) - curAppInterest(lngTemp)


            ' Element 0 carries zero amounts, so its step mainly accrues interest from index 1 up
            ' to today.
            curNewBalance(lngTemp) = curNewBalance(lngTemp + 1) + curTotalInterest(lngTemp) - curAppInterest(lngTemp)

            curNewPrincipal(lngTemp) = curNewPrincipal(lngTemp + 1) - curAppPrincipal(lngTemp)
            ' Court cost owed drops only by the court cost paid with each entry. It feeds the
            ' interest base when CourtCostInterest is set.
            curCourtOwed(lngTemp) = curCourtOwed(lngTemp + 1) - curCourtCost(lngTemp)

            ' This is principal plus interest only. The fees, court cost and expenses still owed
            ' are added to element 0 afterwards.
            curTotalBalance(lngTemp) = curNewPrincipal(lngTemp) + curNewBalance(lngTemp)
        Next lngTemp

        '*****************************************
        '****Calculate all of the total revenue
        '****generated from the judgment.
        '*****************************************
        For lngTemp = 1 To shoTemp
            curTotalPayments = curTotalPayments + curPayment(lngTemp)
            curTotalRecoveryFees = curTotalRecoveryFees + curRecoveryFees(lngTemp)
            curTotalOJCFees = curTotalOJCFees + curOJCFees(lngTemp)
            curTotalCourtCosts = curTotalCourtCosts + curCourtCost(lngTemp)
        Next lngTemp

        '****Add the fees and costs still owed to the balance.
        curTemp2 = curLastOJCFee
        curTemp2 = curTemp2 - curTotalOJCFees
        curAdjust = curTemp2
        curTemp2 = curLastCourtCost
        curTemp2 = curTemp2 - curTotalCourtCosts
        curAdjust = curAdjust + curTemp2
        curTemp2 = curExpenses - curTotalRecoveryFees
        curAdjust = curAdjust + curTemp2
        curTotalBalance(0) = curTotalBalance(0) + curAdjust
        ' Formatting as currency and reading the text back through txtTemp rounds to the currency
        ' digits of the regional settings, which is what the -1 argument selects. Str supplies the
        ' number with a period as the decimal point.
        txtTemp.Text = FormatCurrency(Str(curNewBalance(0)), -1)
        curNewBalance(0) = CDec(txtTemp.Text)
        txtTemp.Text = FormatCurrency(Str(curNewPrincipal(0)), -1)
        curNewPrincipal(0) = CDec(txtTemp.Text)

        '*****************************************
        '****Calculate the daily interest.
        '*****************************************
        curPerDiem = (Val(strAPR(1)) / 365) * curNewPrincipal(0) / 100

        '*****************************************
        '****Use enddate for next payment date for
        '****constant monthly interest day.
        '*****************************************
        txtTemp.Text = FormatCurrency(curPerDiem, 8)
        curPerDiem = CDec(txtTemp.Text)
        If curPerDiem > 0 Then
            ' The start date is set back by the whole days the unpaid interest would take to
            ' accrue at the per diem. For example, 5.00 owed at 0.25 a day gives 20 days, so the
            ' date is today minus 20. FromOADate(shoDays).ToOADate returns shoDays itself, which
            ' makes the subtraction a day count.
            shoDays = CShort(Int(curNewBalance(0) / curPerDiem))
            txtTemp.Text = Date.FromOADate(Today.ToOADate - Date.FromOADate(shoDays).ToOADate)
        End If
        ' A per diem of zero or less, from a zero APR or a principal of zero or less, sets the
        ' start date to today.
        If curPerDiem <= 0 Then
            txtTemp.Text = Today
        End If
        ' txtTemp carries the date as text from either branch into datEndDate.
        datEndDate = CDate(txtTemp.Text)

        '****Save Balance Variables to Database.
        strData = "UPDATE payment1 SET"
        ' Blanks all five Last slots first. The loops below refill slots 2 to 5 and leave slot 1
        ' empty.
        strData = strData & " lastdate1 = NULL"
        strData = strData & ", lastpayment1 = 0"
        strData = strData & ", AppInterest1 = 0"
        strData = strData & ", lastrebate1 = 0"
        strData = strData & ", lastrecoveryfees1 = 0"
        strData = strData & ", lastcreditorfees1 = 0"
        strData = strData & ", lastcourtcosts1 = 0"
        strData = strData & ", lastapr1 = ''"
        strData = strData & ", lastchangerate1 = FALSE"
        strData = strData & ", debtorpay1 = ''"
        strData = strData & ", lastaccounttype1 = ''"

        strData = strData & ", lastdate2 = Null"
        strData = strData & ", lastpayment2 = 0"
        strData = strData & ", AppInterest2 = 0"
        strData = strData & ", lastrebate2 = 0"
        strData = strData & ", lastrecoveryfees2 = 0"
        strData = strData & ", lastcreditorfees2 = 0"
        strData = strData & ", lastcourtcosts2 = 0"
        strData = strData & ", lastapr2 = ''"
        strData = strData & ", lastchangerate2 = FALSE"
        strData = strData & ", debtorpay2 = ''"
        strData = strData & ", lastaccounttype2 = ''"

        strData = strData & ", lastdate3 = Null"
        strData = strData & ", lastpayment3 = 0"
        strData = strData & ", AppInterest3 = 0"
        strData = strData & ", lastrebate3 = 0"
        strData = strData & ", lastrecoveryfees3 = 0"
        strData = strData & ", lastcreditorfees3 = 0"
        strData = strData & ", lastcourtcosts3 = 0"
        strData = strData & ", lastapr3 = ''"
        strData = strData & ", lastchangerate3 = FALSE"
        strData = strData & ", debtorpay3 = ''"
        strData = strData & ", lastaccounttype3 = ''"

        strData = strData & ", lastdate4 = Null"
        strData = strData & ", lastpayment4 = 0"
        strData = strData & ", AppInterest4 = 0"
        strData = strData & ", lastrebate4 = 0"
        strData = strData & ", lastrecoveryfees4 = 0"
        strData = strData & ", lastcreditorfees4 = 0"
        strData = strData & ", lastcourtcosts4 = 0"
        strData = strData & ", lastapr4 = ''"
        strData = strData & ", lastchangerate4 = FALSE"
        strData = strData & ", debtorpay4 = ''"
        strData = strData & ", lastaccounttype4 = ''"

        strData = strData & ", lastdate5 = Null"
        strData = strData & ", lastpayment5 = 0"
        strData = strData & ", AppInterest5 = 0"
        strData = strData & ", lastrebate5 = 0"
        strData = strData & ", lastrecoveryfees5 = 0"
        strData = strData & ", lastcreditorfees5 = 0"
        strData = strData & ", lastcourtcosts5 = 0"
        strData = strData & ", lastapr5 = ''"
        strData = strData & ", lastchangerate5 = FALSE"
        strData = strData & ", debtorpay5 = ''"
        strData = strData & ", lastaccounttype5 = ''"

        strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
        If p_shoDataBase > 1 Then
            strData = strData & " AND OnlineID = '" & strOnlineID & "'"
        End If
        m_strWrite = strData & ";"
        DatabaseWrite()
        ' For online accounts or databases above 1, each payment1 change also adds a row with the
        ' account number and OnlineID to RPSyncA.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            strData = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
            strData = strData & ") VALUES ("
            strData = strData & "'" & strAccount & "',"
            strData = strData & " '" & strOnlineID & "'"
            strData = strData & ");"
            m_strWrite = strData
            DatabaseWrite()
        End If

        ' This deletes the account's Payment2 rows that were read above; rows with MMInsert set
        ' stay. Kept entries beyond the four slots are inserted again further down.
        strData = "DELETE FROM Payment2 WHERE AccountNumber = '" & strAccount & "'"
        strData = strData & " AND (Payment2.MMInsert = '' OR Payment2.MMInsert IS NULL)"
        If p_shoDataBase > 1 Then
            strData = strData & " AND OnlineID = '" & strOnlineID & "'"
        End If
        m_strWrite = strData & ";"
        ' This delete runs before the slot writes and reinserts, so each kept entry read from
        ' Payment2 ends up once, either in a slot or as a new row.
        DatabaseWrite()

        ' shoTemp1 runs on from index 1 through the four slot loops and the insert loop, so each
        ' entry is looked at once, in index order. Each loop advances to the next kept entry and
        ' writes it to its slot, or stops when the entries run out.
        shoTemp1 = 0
        shoTemp3 = 0
        Do
            shoTemp1 = shoTemp1 + 1
            If shoTemp1 <= shoTemp Then
                ' An entry with no change-rate flag and a zero payment is dropped and goes to
                ' neither a slot nor Payment2. This includes an entry with only a rebate or fees.
                If blnChangeRate(shoTemp1) = False And curPayment(shoTemp1) = 0 Then
                    shoDelete(shoTemp1) = 1
                End If
                If shoDelete(shoTemp1) = 0 Then
                    shoTemp3 = 1
                End If
            End If
            ' Past the last entry the loop ends without writing, so this slot stays blank and each
            ' later loop ends at once.
            If shoTemp1 >= shoTemp + 1 Then
                shoTemp3 = 1
            End If
            If shoTemp3 = 1 Then
                If shoTemp1 <= shoTemp Then
                    ' Slot 2 gets the first kept entry counting from index 1, together with the
                    ' share of its payment applied to interest.
                    strData = "UPDATE payment1 SET"
                    strData = strData & " lastdate2 = '" & CDate(datPaymentDate(shoTemp1)) & "'"
                    strData = strData & ", lastpayment2 = '" & CDec(curPayment(shoTemp1)) & "'"
                    strData = strData & ", AppInterest2 = '" & CDec(curAppInterest(shoTemp1)) & "'"
                    strData = strData & ", lastrebate2 = '" & CDec(curRebate(shoTemp1)) & "'"
                    strData = strData & ", lastrecoveryfees2 = '" & CDec(curRecoveryFees(shoTemp1)) & "'"
                    strData = strData & ", lastcreditorfees2 = '" & CDec(curOJCFees(shoTemp1)) & "'"
                    strData = strData & ", lastcourtcosts2 = '" & CDec(curCourtCost(shoTemp1)) & "'"
                    strData = strData & ", lastapr2 = '" & Replace(strAPR(shoTemp1), "'", "''") & "'"
                    strData = strData & ", lastchangerate2 = " & CStr(blnChangeRate(shoTemp1))
                    ' The 0 put in for a blank ID number when reading is written back as empty.
                    If strDebtor(shoTemp1) = "0" Then
                        strDebtor(shoTemp1) = ""
                    End If
                    strData = strData & ", DebtorPay2 = '" & Replace(strDebtor(shoTemp1), "'", "''") & "'"
                    strData = strData & ", lastaccounttype2 = '" & Replace(strAccountType(shoTemp1), "'", "''") & "'"
                    strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
                    If p_shoDataBase > 1 Then
                        strData = strData & " AND OnlineID = '" & strOnlineID & "'"
                    End If
                    m_strWrite = strData & ";"
                    DatabaseWrite()
                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        strData = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
                        strData = strData & ") VALUES ("
                        strData = strData & "'" & strAccount & "',"
                        strData = strData & " '" & strOnlineID & "'"
                        strData = strData & ");"
                        m_strWrite = strData
                        DatabaseWrite()
                    End If
                End If
            End If
        Loop Until shoTemp3 = 1


        ' Slot 3 takes the next kept entry after the one in slot 2, by the same steps.
        shoTemp3 = 0
        Do
            shoTemp1 = shoTemp1 + 1
            If shoTemp1 <= shoTemp Then
                If blnChangeRate(shoTemp1) = False And curPayment(shoTemp1) = 0 Then
                    shoDelete(shoTemp1) = 1
                End If
                If shoDelete(shoTemp1) = 0 Then
                    shoTemp3 = 1
                End If
            End If
            If shoTemp1 >= shoTemp + 1 Then
                shoTemp3 = 1
            End If
            If shoTemp3 = 1 Then
                If shoTemp1 <= shoTemp Then
                    strData = "UPDATE payment1 SET"
                    strData = strData & " lastdate3 = '" & CDate(datPaymentDate(shoTemp1)) & "'"
                    strData = strData & ", lastpayment3 = '" & CDec(curPayment(shoTemp1)) & "'"
                    strData = strData & ", AppInterest3 = '" & CDec(curAppInterest(shoTemp1)) & "'"
                    strData = strData & ", lastrebate3 = '" & CDec(curRebate(shoTemp1)) & "'"
                    strData = strData & ", lastrecoveryfees3 = '" & CDec(curRecoveryFees(shoTemp1)) & "'"
                    strData = strData & ", lastcreditorfees3 = '" & CDec(curOJCFees(shoTemp1)) & "'"
                    strData = strData & ", lastcourtcosts3 = '" & CDec(curCourtCost(shoTemp1)) & "'"
                    strData = strData & ", lastapr3 = '" & Replace(strAPR(shoTemp1), "'", "''") & "'"
                    strData = strData & ", lastchangerate3 = " & CStr(blnChangeRate(shoTemp1))
                    If strDebtor(shoTemp1) = "0" Then
                        strDebtor(shoTemp1) = ""
                    End If
                    strData = strData & ", DebtorPay3 = '" & Replace(strDebtor(shoTemp1), "'", "''") & "'"
                    strData = strData & ", lastaccounttype3 = '" & Replace(strAccountType(shoTemp1), "'", "''") & "'"
                    strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
                    If p_shoDataBase > 1 Then
                        strData = strData & " AND OnlineID = '" & strOnlineID & "'"
                    End If
                    m_strWrite = strData & ";"
                    DatabaseWrite()
                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        strData = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
                        strData = strData & ") VALUES ("
                        strData = strData & "'" & strAccount & "',"
                        strData = strData & " '" & strOnlineID & "'"
                        strData = strData & ");"
                        m_strWrite = strData
                        DatabaseWrite()
                    End If
                End If
            End If
        Loop Until shoTemp3 = 1

        shoTemp3 = 0
        Do
            shoTemp1 = shoTemp1 + 1
            If shoTemp1 <= shoTemp Then
                If blnChangeRate(shoTemp1) = False And curPayment(shoTemp1) = 0 Then
                    shoDelete(shoTemp1) = 1
                End If
                If shoDelete(shoTemp1) = 0 Then
                    shoTemp3 = 1
                End If
            End If
            If shoTemp1 >= shoTemp + 1 Then
                shoTemp3 = 1
            End If
            If shoTemp3 = 1 Then
                If shoTemp1 <= shoTemp Then
                    strData = "UPDATE payment1 SET"
                    strData = strData & " lastdate4 = '" & CDate(datPaymentDate(shoTemp1)) & "'"
                    strData = strData & ", lastpayment4 = '" & CDec(curPayment(shoTemp1)) & "'"
                    strData = strData & ", AppInterest4 = '" & CDec(curAppInterest(shoTemp1)) & "'"
                    strData = strData & ", lastrebate4 = '" & CDec(curRebate(shoTemp1)) & "'"
                    strData = strData & ", lastrecoveryfees4 = '" & CDec(curRecoveryFees(shoTemp1)) & "'"
                    strData = strData & ", lastcreditorfees4 = '" & CDec(curOJCFees(shoTemp1)) & "'"
                    strData = strData & ", lastcourtcosts4 = '" & CDec(curCourtCost(shoTemp1)) & "'"
                    strData = strData & ", lastapr4 = '" & Replace(strAPR(shoTemp1), "'", "''") & "'"
                    strData = strData & ", lastchangerate4 = " & CStr(blnChangeRate(shoTemp1))
                    If strDebtor(shoTemp1) = "0" Then
                        strDebtor(shoTemp1) = ""
                    End If
                    strData = strData & ", DebtorPay4 = '" & Replace(strDebtor(shoTemp1), "'", "''") & "'"
                    strData = strData & ", lastaccounttype4 = '" & Replace(strAccountType(shoTemp1), "'", "''") & "'"
                    strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
                    If p_shoDataBase > 1 Then
                        strData = strData & " AND OnlineID = '" & strOnlineID & "'"
                    End If
                    m_strWrite = strData & ";"
                    DatabaseWrite()
                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        strData = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
                        strData = strData & ") VALUES ("
                        strData = strData & "'" & strAccount & "',"
                        strData = strData & " '" & strOnlineID & "'"
                        strData = strData & ");"
                        m_strWrite = strData
                        DatabaseWrite()
                    End If
                End If
            End If
        Loop Until shoTemp3 = 1

        ' Slot 5 takes the fourth kept entry.
        shoTemp3 = 0
        Do
            shoTemp1 = shoTemp1 + 1
            If shoTemp1 <= shoTemp Then
                If blnChangeRate(shoTemp1) = False And curPayment(shoTemp1) = 0 Then
                    shoDelete(shoTemp1) = 1
                End If
                If shoDelete(shoTemp1) = 0 Then
                    shoTemp3 = 1
                End If
            End If
            If shoTemp1 >= shoTemp + 1 Then
                shoTemp3 = 1
            End If
            If shoTemp3 = 1 Then
                If shoTemp1 <= shoTemp Then
                    strData = "UPDATE payment1 SET"
                    strData = strData & " lastdate5 = '" & CDate(datPaymentDate(shoTemp1)) & "'"
                    strData = strData & ", lastpayment5 = '" & CDec(curPayment(shoTemp1)) & "'"
                    strData = strData & ", AppInterest5 = '" & CDec(curAppInterest(shoTemp1)) & "'"
                    strData = strData & ", lastrebate5 = '" & CDec(curRebate(shoTemp1)) & "'"
                    strData = strData & ", lastrecoveryfees5 = '" & CDec(curRecoveryFees(shoTemp1)) & "'"
                    strData = strData & ", lastcreditorfees5 = '" & CDec(curOJCFees(shoTemp1)) & "'"
                    strData = strData & ", lastcourtcosts5 = '" & CDec(curCourtCost(shoTemp1)) & "'"
                    strData = strData & ", lastapr5 = '" & Replace(strAPR(shoTemp1), "'", "''") & "'"
                    strData = strData & ", lastchangerate5 = " & CStr(blnChangeRate(shoTemp1))
                    If strDebtor(shoTemp1) = "0" Then
                        strDebtor(shoTemp1) = ""
                    End If
                    strData = strData & ", DebtorPay5 = '" & Replace(strDebtor(shoTemp1), "'", "''") & "'"
                    strData = strData & ", lastaccounttype5 = '" & Replace(strAccountType(shoTemp1), "'", "''") & "'"
                    ' Slot 5 also stores the principal, interest and court cost owed just after
                    ' its entry. These are written only when a fifth kept entry exists.
                    txtTemp.Text = FormatCurrency(Str(curNewPrincipal(shoTemp1)), -1)
                    ' These owed amounts are rounded through txtTemp like the other currency
                    ' values before they are written.
                    curNewPrincipal(shoTemp1) = CDec(txtTemp.Text)
                    strData = strData & ", lastprincipalowed = '" & CDec(curNewPrincipal(shoTemp1)) & "'"
                    txtTemp.Text = FormatCurrency(Str(curNewBalance(shoTemp1)), -1)
                    curNewBalance(shoTemp1) = CDec(txtTemp.Text)
                    strData = strData & ", lastinterestowed = '" & CDec(curNewBalance(shoTemp1)) & "'"
                    strData = strData & ", lastcourtowed = '" & CDec(curCourtOwed(shoTemp1)) & "'"
                    strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
                    If p_shoDataBase > 1 Then
                        strData = strData & " AND OnlineID = '" & strOnlineID & "'"
                    End If
                    m_strWrite = strData & ";"
                    DatabaseWrite()
                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        strData = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
                        strData = strData & ") VALUES ("
                        strData = strData & "'" & strAccount & "',"
                        strData = strData & " '" & strOnlineID & "'"
                        strData = strData & ");"
                        m_strWrite = strData
                        DatabaseWrite()
                    End If
                End If
            End If
        Loop Until shoTemp3 = 1

        ' These are reset before summing the amounts of the entries that do not fit in the slots.
        curSavedPayments = 0
        curSavedRecoveryFees = 0
        curSavedCreditorFees = 0
        curSavedCourtCosts = 0

        ' Moves past the entry that filled slot 5, or past the end. The entries from here on go
        ' back into Payment2.
        shoTemp1 = shoTemp1 + 1
        If shoTemp1 <= shoTemp Then

            For lngTemp = shoTemp1 To shoTemp
                If blnChangeRate(lngTemp) = False And curPayment(lngTemp) = 0 Then
                    shoDelete(lngTemp) = 1
                End If

                ' Each remaining kept entry becomes a new Payment2 row carrying its computed
                ' interest share and m_strStateName.
                If shoDelete(lngTemp) = 0 Then
                    strData = "INSERT INTO payment2 (AccountNumber, paymentdate,"
                    strData = strData & " payment, AppInterest, rebate, recovery_fees, OJC_fees,"
                    strData = strData & " Court_Costs, Apr, Changerate, IDNumber, StateName"
                    strData = strData & ", AccountType, OnlineID)"
                    strData = strData & " VALUES ('" & strAccount & "',"
                    strData = strData & " '" & CDate(datPaymentDate(lngTemp)) & "',"
                    strData = strData & " '" & CDec(curPayment(lngTemp)) & "',"
                    strData = strData & " '" & CDec(curAppInterest(lngTemp)) & "',"
                    strData = strData & " '" & CDec(curRebate(lngTemp)) & "',"
                    strData = strData & " '" & CDec(curRecoveryFees(lngTemp)) & "',"
                    strData = strData & " '" & CDec(curOJCFees(lngTemp)) & "',"
                    strData = strData & " '" & CDec(curCourtCost(lngTemp)) & "',"
                    strData = strData & " '" & Replace(strAPR(lngTemp), "'", "''") & "',"
                    strData = strData & " " & CStr(blnChangeRate(lngTemp)) & ","
                    If strDebtor(lngTemp) = "0" Then
                        strDebtor(lngTemp) = ""
                    End If
                    strData = strData & " '" & Replace(strDebtor(lngTemp), "'", "''") & "',"
                    strData = strData & " '" & Replace(m_strStateName, "'", "''") & "',"
                    strData = strData & " '" & Replace(strAccountType(lngTemp), "'", "''") & "',"
                    strData = strData & " '" & strOnlineID & "'"
                    strData = strData & ");"
                    m_strWrite = strData
                    DatabaseWrite()
                    ' Payment2 inserts are recorded in RPSyncMultA rather than RPSyncA.
                    If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                        strData = "INSERT INTO RPSyncMultA (AccountNumber, OnlineID"
                        strData = strData & ") VALUES ("
                        strData = strData & "'" & strAccount & "',"
                        strData = strData & " '" & strOnlineID & "'"
                        strData = strData & ");"
                        m_strWrite = strData
                        DatabaseWrite()
                    End If

                    ' Only these reinserted entries feed the saved totals; entries held in slots
                    ' are not counted.
                    curSavedPayments = curSavedPayments + curPayment(lngTemp)
                    curSavedRecoveryFees = curSavedRecoveryFees + curRecoveryFees(lngTemp)
                    curSavedCreditorFees = curSavedCreditorFees + curOJCFees(lngTemp)
                    curSavedCourtCosts = curSavedCourtCosts + curCourtCost(lngTemp)
                End If

            Next lngTemp

        End If

        '****Save Balance Variables to Database.
        txtTemp.Text = FormatCurrency(Str(curSavedPayments), -1)
        curSavedPayments = CDec(txtTemp.Text)
        txtTemp.Text = FormatCurrency(Str(curSavedRecoveryFees), -1)
        curSavedRecoveryFees = CDec(txtTemp.Text)
        txtTemp.Text = FormatCurrency(Str(curSavedCreditorFees), -1)
        curSavedCreditorFees = CDec(txtTemp.Text)
        txtTemp.Text = FormatCurrency(Str(curSavedCourtCosts), -1)
        curSavedCourtCosts = CDec(txtTemp.Text)
        strData = "UPDATE payment1 SET"
        strData = strData & " savedpayments = '" & CDec(curSavedPayments) & "'"
        strData = strData & ", savedrecoveryfees = '" & CDec(curSavedRecoveryFees) & "'"
        strData = strData & ", savedcreditorfees = '" & CDec(curSavedCreditorFees) & "'"
        strData = strData & ", savedcourtcosts = '" & CDec(curSavedCourtCosts) & "'"
        ' PerDiem and InterestStartDate come from the per diem step. CurrentInterest and
        ' CurrentPrincipal come from element 0, the owed amounts as of today.
        strData = strData & ", PerDiem = " & CDec(curPerDiem)
        strData = strData & ", InterestStartDate = '" & CDate(datEndDate) & "'"
        strData = strData & ", CurrentInterest = '" & CDec(curNewBalance(0)) & "'"
        strData = strData & ", CurrentPrincipal = '" & CDec(curNewPrincipal(0)) & "'"
        strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
        If p_shoDataBase > 1 Then
            strData = strData & " AND OnlineID = '" & strOnlineID & "'"
        End If
        m_strWrite = strData & ";"
        DatabaseWrite()
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            strData = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
            strData = strData & ") VALUES ("
            strData = strData & "'" & strAccount & "',"
            strData = strData & " '" & strOnlineID & "'"
            strData = strData & ");"
            m_strWrite = strData
            DatabaseWrite()
        End If

        '****Save Balance Variable to Database.
        txtTemp.Text = FormatCurrency(Str(curTotalBalance(0)), -1)
        curTotalBalance(0) = CDec(txtTemp.Text)
        strData = "UPDATE LetterTable SET BalanceDue = " & CDec(curTotalBalance(0))
        strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
        If p_shoDataBase > 1 Then
            strData = strData & " AND OnlineID = '" & strOnlineID & "'"
        End If
        m_strWrite = strData & ";"
        DatabaseWrite()
        ' LetterTable changes are recorded in RPSyncMA.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            strData = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
            strData = strData & ") VALUES ("
            strData = strData & "'" & strAccount & "',"
            strData = strData & " '" & strOnlineID & "'"
            strData = strData & ");"
            m_strWrite = strData
            DatabaseWrite()
        End If

        ' The same rounded balance is also stored on payment1.
        strData = "UPDATE Payment1 SET CurrentBalance = " & CDec(curTotalBalance(0))
        strData = strData & " WHERE AccountNumber = '" & strAccount & "'"
        If p_shoDataBase > 1 Then
            strData = strData & " AND OnlineID = '" & strOnlineID & "'"
        End If
        m_strWrite = strData & ";"
        DatabaseWrite()
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            strData = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
            strData = strData & ") VALUES ("
            strData = strData & "'" & strAccount & "',"
            strData = strData & " '" & strOnlineID & "'"
            strData = strData & ");"
            m_strWrite = strData
            DatabaseWrite()
        End If

        ' This restores the cursor that was set at the start.
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

End Class
