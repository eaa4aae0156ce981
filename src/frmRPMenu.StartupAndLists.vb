Imports System.Data.OleDb

Partial Public Class frmRPMenu
    Inherits System.Windows.Forms.Form

    '****************************************************************************************************************
    'Start-up: runs once the menu is on screen (Load has already set the resolution)
    '****************************************************************************************************************
    Private Sub frmMenu_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim shoX As Short
        Dim shoLogs As Short
        Dim strName As String = ""

        ' Restoring the window and letting DoEvents run before the slow database work lets the
        ' menu paint first, so it does not sit blank while the lists load.
        Me.WindowState = FormWindowState.Normal
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        CheckUsersLogged()

        ' The databases the user signed in to, as "name #slot": NewClick reads the slot from the last
        ' character and the name from what stands before the "#".
        lstNewAccount.Items.Clear()
        lstFindAccount.Items.Clear()
        shoLogs = 0
        For shoX = 1 To 5
            ' Only slots with a non-empty online ID count as signed in. Slot 1 is always labelled
            ' as the local database, and slots 2 to 5 take the stored company names in order.
            If p_strOnlineID(shoX) > "" Then
                Select Case shoX
                    Case 1
                        strName = "Your Local Database"
                    Case 2
                        strName = p_strOnlineName1
                    Case 3
                        strName = p_strOnlineName2
                    Case 4
                        strName = p_strOnlineName3
                    Case 5
                        strName = p_strOnlineName4
                End Select
                ' A slot can go into both pickers, one, or neither, depending on its add and find
                ' rights. For example, slot 1 with both rights shows "Your Local Database #1" in
                ' each list.
                If p_shoAddAcc(shoX) = 1 Then lstNewAccount.Items.Add(strName & " #" & shoX)
                If p_shoSeeFind(shoX) = 1 Then lstFindAccount.Items.Add(strName & " #" & shoX)
                ' shoLogs counts every signed-in slot whatever its rights, so p_shoMultipleLogs
                ' reflects sign-ins and not list membership.
                shoLogs = shoLogs + 1
            End If
        Next shoX
        p_shoMultipleLogs = 0
        ' This flag, together with p_shoHasOnline, decides at the end of Shown whether the sync
        ' labels and TimerSync start.
        If shoLogs > 1 Then p_shoMultipleLogs = 1

        ' Numbering, user-defined lists, colours and the default list of the database in use.
        If p_shoDataBase < 1 Then p_shoDataBase = 1
        ' The local database keeps one unfiltered preferences table. An online slot shares a table
        ' and needs the OnlineID filter. MenuFill binds the ID only when the ? is present.
        m_strSQL = "SELECT PreferencesOther.* FROM PreferencesOther"
        If p_shoDataBase > 1 Then m_strSQL = m_strSQL & " WHERE OnlineID = ?"
        m_strSQL = m_strSQL & ";"
        ' For the local database the statement has no ?, so the online ID passed here is ignored
        ' by MenuFill's placeholder count.
        MenuFill(m_strSQL, p_shoDataBase, m_recSelect_Other, p_strOnlineID(p_shoDataBase))
        ' With no preferences row, every m_str field keeps whatever it held before, and the colour
        ' defaults below apply when those are empty.
        If m_recSelect_Other.Rows.Count > 0 Then
            With m_recSelect_Other.Rows(0)
                m_strColPrefix = Trim(.Item("ColCaseNumberPrefix").ToString)
                m_strNextColCase = Trim(.Item("NextColCaseNumber").ToString)
                m_strUserDefinedName1 = Trim(.Item("UserDefinedName1").ToString)
                m_strUserDefinedName2 = Trim(.Item("UserDefinedName2").ToString)
                m_strUserDefinedName3 = Trim(.Item("UserDefinedName3").ToString)
                m_strDefaultColor = Trim(.Item("DefaultColor").ToString)
                m_strColor = Trim(.Item("MoveColor").ToString)
                m_strFontColor = Trim(.Item("FontColor").ToString)
                ' DefaultList only applies when no list has been chosen yet, so a list the user
                ' picked earlier survives a return to the menu.
                If p_strLastList = "" Then p_strLastList = Trim(.Item("DefaultList").ToString)
            End With
        End If
        ' In a single-line If, every statement after Then, colon-separated, is conditional. A
        ' button whose name is empty keeps its designer text and enabled state.
        If m_strUserDefinedName1 > "" Then cmdUserDefined1.Text = m_strUserDefinedName1 : cmdUserDefined1.Enabled = True
        If m_strUserDefinedName2 > "" Then cmdUserDefined2.Text = m_strUserDefinedName2 : cmdUserDefined2.Enabled = True
        If m_strUserDefinedName3 > "" Then cmdUserDefined3.Text = m_strUserDefinedName3 : cmdUserDefined3.Enabled = True

        ' Colour numbers as Preferences saves them (missing: 4, 4 and 5): the back colour of the
        ' default swatch, the back colour of the move swatch and the fore colour of the default swatch.
        If m_strDefaultColor = "" Then m_strDefaultColor = "4"
        ' The fallback numbers match the swatch names searched next. An empty move colour becomes
        ' "4" and looks up cmdColor4.
        If m_strColor = "" Then m_strColor = "4"
        If m_strFontColor = "" Then m_strFontColor = "5"
        ' Controls.Find with True searches nested containers. Val("4") gives 4, so the name
        ' becomes "cmdDefault4". If no control has that name, p_clrBackColorDefault keeps its
        ' earlier value.
        Dim cmdSwatch As Control = Me.Controls.Find("cmdDefault" & Val(m_strDefaultColor), True).FirstOrDefault
        If cmdSwatch IsNot Nothing Then p_clrBackColorDefault = cmdSwatch.BackColor
        cmdSwatch = Me.Controls.Find("cmdColor" & Val(m_strColor), True).FirstOrDefault
        If cmdSwatch IsNot Nothing Then p_clrBackColorMove = cmdSwatch.BackColor
        ' The font colour is taken from a cmdDefault swatch's ForeColor, not from a cmdColor
        ' swatch.
        cmdSwatch = Me.Controls.Find("cmdDefault" & Val(m_strFontColor), True).FirstOrDefault
        If cmdSwatch IsNot Nothing Then p_clrFontColorDefault = cmdSwatch.ForeColor
        ' Every hover button gets the default colours here, because Button_MouseLeave later
        ' restores p_clrBackColorDefault, and both must agree for the menu to look the same before
        ' and after a hover.
        For Each cmdButton As Button In HoverButtons()
            cmdButton.BackColor = p_clrBackColorDefault
            cmdButton.ForeColor = p_clrFontColorDefault
        Next

        ' Accounts per database (billing reads them) on the first showing and after an account was added.
        If p_strFromScreen = "splash" Or p_shoNeedAccountCount = 1 Then
            ' The total is rebuilt from zero, so a repeat run replaces the earlier count instead
            ' of adding to it.
            p_lngAccountCount = 0
            For shoX = 1 To 5
                m_lngAccountCount(shoX) = 0
                ' The local slot is always counted. An online slot is counted only with internet,
                ' so without internet its m_lngAccountCount stays 0.
                If p_strOnlineID(shoX) > "" And (shoX = 1 Or p_shoHasInternet = 1) Then
                    m_strSQL = "SELECT AccountNumber FROM Judgment"
                    ' Judgment is filtered by OnlineID only for online slots. In slot 1 every row
                    ' counts.
                    If shoX > 1 Then m_strSQL = m_strSQL & " WHERE OnlineID = ?"
                    m_strSQL = m_strSQL & ";"
                    MenuFill(m_strSQL, shoX, m_recSelect1, p_strOnlineID(shoX))
                    m_lngAccountCount(shoX) = m_recSelect1.Rows.Count
                    p_lngAccountCount = p_lngAccountCount + m_recSelect1.Rows.Count
                End If
            Next shoX
            ' GetAmountDue runs only after p_lngAccountCount and m_lngAccountCount hold the new
            ' counts.
            GetAmountDue()
            ' Clearing the flag means a later Shown that did not come from the splash screen skips
            ' the counting queries.
            p_shoNeedAccountCount = 0
        End If

        ' An empty key or "arbitration" falls back to "main". "main" is in the first Case, but
        ' Populate_Main hands it straight to Populate_Other.
        If p_strLastList = "" Or p_strLastList = "arbitration" Then p_strLastList = "main"
        Select Case p_strLastList
            Case "main", "creditors", "debtors", "orphaned", "leads"
                Populate_Main()
            Case Else
                Populate_Other()
        End Select

        ' EnableButtons runs after the lists are filled, so the buttons come back only once
        ' Shown's database work is done.
        EnableButtons()
        TimerUser.Enabled = True
        TimerFlashDelay.Enabled = True
        ' The sync labels and TimerSync start only with online data or more than one sign-in.
        ' Otherwise they keep their designer visibility and state.
        If p_shoHasOnline = 1 Or p_shoMultipleLogs = 1 Then
            lblSync.Visible = True
            lblRecord.Visible = True
            TimerSync.Enabled = True
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills a table from one database (1 = local main, 2 to 5 = the company slots). Each value is
    ''' bound to the next ? of the statement; a statement without ? ignores the values.
    ''' </summary>
    Private Sub MenuFill(ByVal strSQL As String, ByVal shoDB As Short, ByVal recTable As DataTable, ByVal ParamArray aryValues() As Object)
        Dim conDB As OleDbConnection
        ' Any slot other than 1 to 4, including 0 or 6, falls to slot 5's connection.
        Select Case shoDB
            Case 1
                ' A connection is reopened only when Closed or Broken. An open one is reused as
                ' is.
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                conDB = m_Connection
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                conDB = m_ConnectionDB2
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                conDB = m_ConnectionDB3
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                conDB = m_ConnectionDB4
            Case Else
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                conDB = m_ConnectionDB5
        End Select
        ' A new adapter is built on each call and stored in m_daDataAdapterA, so the field always
        ' holds the last query run.
        m_daDataAdapterA = New OleDbDataAdapter(strSQL, conDB)
        Dim shoParam As Short = 0
        For Each objValue In aryValues
            ' Splitting on ? gives one piece more than there are placeholders. "a = ? AND b = ?"
            ' splits into 3 pieces, so 2 values bind and any further values are skipped. OleDb
            ' binds by position, so the @p names carry no meaning.
            If shoParam < strSQL.Split("?"c).Length - 1 Then
                ' A Nothing value is sent as an empty string instead of a null parameter.
                m_daDataAdapterA.SelectCommand.Parameters.AddWithValue("@p" & shoParam, If(objValue, ""))
            End If
            shoParam = shoParam + 1
        Next
        ' Clearing first makes the table hold only this query's rows, because the shared tables
        ' are reused by every list and lookup.
        recTable.Clear()
        m_daDataAdapterA.Fill(recTable)
    End Sub

    ''' <summary>
    ''' A list line: the visible columns, then (far to the right, out of view) "#" key, "####" online
    ''' ID and "#####" database, as frmRPWIP builds its lines. ListKey reads them back.
    ''' </summary>
    Private Function ListLine(ByVal strVisible As String, ByVal strKey As String, ByVal shoDB As Short) As String
        ' For example, visible "ABC", key "123", ID "K7" and slot 2 give "ABC", then 60 spaces,
        ' then "#123####K7#####2". The 60 spaces push the key part past the visible width of the
        ' list.
        Return strVisible & Space(60) & "#" & strKey & "####" & p_strOnlineID(shoDB) & "#####" & Trim(CStr(shoDB))
    End Function

    Private Function ListKey(ByVal strLine As String, ByRef shoDB As Short) As String
        ' InStrRev finds the last "#####", so a "#" inside the visible text does not disturb the
        ' parse.
        Dim intPos As Integer = InStrRev(strLine, "#####")
        ' A line without the suffix returns "" and leaves shoDB unchanged. Callers check for an
        ' empty key before using it.
        If intPos = 0 Then Return ""
        ' Tracing "…#123####K7#####2", Mid takes "2" and Val gives slot 2.
        shoDB = Val(Mid(strLine, intPos + 5))
        strLine = Microsoft.VisualBasic.Left(strLine, intPos - 1)
        ' Cutting before "####" leaves "…#123". Mid after the last "#" then returns "123". A key
        ' that itself held "#" would be cut at that "#".
        strLine = Microsoft.VisualBasic.Left(strLine, InStrRev(strLine, "####") - 1)
        Return Mid(strLine, InStrRev(strLine, "#") + 1)
    End Function

    Private Function Column(ByVal strText As String, ByVal shoWidth As Short) As String
        ' Pads, or truncates, to the width and then adds a two-space gap. Column("Phone", 20) is
        ' "Phone" plus 15 spaces, then 2 more, 22 characters in all. A 25-character text keeps
        ' only its first 20.
        Return Microsoft.VisualBasic.Left(strText & Space(shoWidth), shoWidth) & Space(2)
    End Function

    ''' <summary>The signed-in databases a list covers: every slot with an ID, online ones only with internet.</summary>
    Private Function ListDatabase(ByVal shoDB As Short) As Boolean
        If p_strOnlineID(shoDB) = "" Then Return False
        ' Slots 2 to 5 need internet. Slot 1 only needs an ID.
        If shoDB > 1 And p_shoHasInternet = 0 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' The people lists (p_strLastList): main (open accounts with debtor and creditor), creditors,
    ''' debtors (with an account), orphaned (debtors without one) and leads (creditors marked as leads,
    ''' with their total estimated value), over every signed-in database.
    ''' </summary>
    Private Sub Populate_Main()
        Dim shoDB As Short
        Dim lngRow As Long
        Dim strLast As String
        Dim strName As String
        Dim curLeads As Decimal = 0
        ' Leads go to lstMain1, which also carries the estimated value column, and every other
        ' people list goes to lstMain.
        Dim lstTarget As ListBox = lstMain

        ' "main" is an account list built by Populate_Other, so it is passed there before any
        ' control here is cleared.
        If p_strLastList = "main" Then
            Populate_Other()
            Exit Sub
        End If
        lstSearch.Visible = False
        lstMain.Items.Clear()
        lstMain1.Items.Clear()
        lblLeadHead.Visible = False
        lblLeadTotal.Visible = False
        If p_strLastList = "leads" Then lstTarget = lstMain1
        ' Exactly one of lstMain and lstMain1 is shown, matching lstTarget.
        lstMain.Visible = (p_strLastList <> "leads")
        lstMain1.Visible = (p_strLastList = "leads")

        For shoDB = 1 To 5
            If ListDatabase(shoDB) Then
                Select Case p_strLastList
                    Case "creditors", "leads"
                        m_strSQL = "SELECT IdNumber, C_CreditorsIDName, C_PrimaryPhone1, EstValue FROM Creditors"
                        If p_strLastList = "leads" Then
                            ' The WHERE is always opened here, so the OnlineID test that follows
                            ' can start with AND.
                            m_strSQL = m_strSQL & " WHERE IsLead = TRUE"
                        Else
                            m_strSQL = m_strSQL & " WHERE IsLead = FALSE"
                        End If
                        If shoDB > 1 Then m_strSQL = m_strSQL & " AND OnlineID = ?"
                        m_strSQL = m_strSQL & " ORDER BY C_CreditorsIDName;"
                    Case "debtors"
                        ' The INNER JOIN keeps only debtors with at least one DebtorIndex row.
                        ' DISTINCT collapses a debtor who stands on several accounts to one row.
                        m_strSQL = "SELECT DISTINCT Debtors.IdNumber, Debtors.D_LAST_NAME, Debtors.D_FIRST_NAME, Debtors.D_CITY"
                        m_strSQL = m_strSQL & " FROM Debtors INNER JOIN DebtorIndex ON Debtors.IdNumber = DebtorIndex.IdNumber"
                        ' Online, the join is also tied on OnlineID, so index rows from another
                        ' company slot do not match.
                        If shoDB > 1 Then m_strSQL = m_strSQL & " WHERE Debtors.OnlineID = ? AND DebtorIndex.OnlineID = Debtors.OnlineID"
                        m_strSQL = m_strSQL & " ORDER BY Debtors.D_LAST_NAME, Debtors.D_FIRST_NAME;"
                    Case Else ' orphaned
                        m_strSQL = "SELECT Debtors.IdNumber, Debtors.D_LAST_NAME, Debtors.D_FIRST_NAME, Debtors.D_CITY"
                        m_strSQL = m_strSQL & " FROM Debtors LEFT JOIN DebtorIndex ON Debtors.IdNumber = DebtorIndex.IdNumber"
                        ' The LEFT JOIN yields a null DebtorIndex.IdNumber exactly when a debtor
                        ' has no index row. That is what makes the list "orphaned".
                        m_strSQL = m_strSQL & " WHERE DebtorIndex.IdNumber IS NULL"
                        If shoDB > 1 Then m_strSQL = m_strSQL & " AND Debtors.OnlineID = ?"
                        m_strSQL = m_strSQL & " ORDER BY Debtors.D_LAST_NAME, Debtors.D_FIRST_NAME;"
                End Select
                If shoDB > 1 Then OnlineSQL()
                MenuFill(m_strSQL, shoDB, m_recSelect, p_strOnlineID(shoDB))
                ' The duplicate check restarts for each database, so the same IdNumber in two
                ' slots is listed for each.
                strLast = ""
                For lngRow = 0 To m_recSelect.Rows.Count - 1
                    With m_recSelect.Rows(lngRow)
                        ' Only a row whose IdNumber equals the row just before is skipped. The
                        ' rows are sorted by name, so a repeat further down the table would still
                        ' be listed.
                        If Trim(.Item("IdNumber").ToString) = strLast Then Continue For
                        strLast = Trim(.Item("IdNumber").ToString)
                        If p_strLastList = "creditors" Or p_strLastList = "leads" Then
                            strName = Column(Trim(.Item("C_CreditorsIDName").ToString), 40) & Column(Trim(.Item("C_PrimaryPhone1").ToString), 20)
                            If p_strLastList = "leads" Then
                                strName = strName & Trim(.Item("EstValue").ToString)
                                ' Stripping "$" and "," lets Val read the amount. "$1,250.00"
                                ' becomes "1250.00", which gives 1250. Val stops at the first
                                ' non-numeric character and reads an empty value as 0.
                                curLeads = curLeads + Val(Replace(Replace(.Item("EstValue").ToString, "$", ""), ",", ""))
                            End If
                        Else
                            strName = Trim(.Item("D_LAST_NAME").ToString)
                            If Trim(.Item("D_FIRST_NAME").ToString) > "" Then strName = strName & ", " & Trim(.Item("D_FIRST_NAME").ToString)
                            strName = Column(strName, 40) & Column(Trim(.Item("D_CITY").ToString), 20)
                        End If
                        ' Each line carries the IdNumber and slot, which lstMain_MouseDoubleClick
                        ' reads back with ListKey to find the person's accounts.
                        lstTarget.Items.Add(ListLine(strName, strLast, shoDB))
                    End With
                Next lngRow
            End If
        Next shoDB

        Select Case p_strLastList
            Case "creditors"
                LabelHeader.Text = "Creditors"
                lblHeader.Text = Column("Creditor", 40) & Column("Phone", 20)
            Case "leads"
                LabelHeader.Text = "Client Leads"
                lblHeader.Text = Column("Client Lead", 40) & Column("Phone", 20) & "Est. Value"
                ' FormatCurrency shows the sum in the current culture's currency format.
                lblLeadTotal.Text = FormatCurrency(curLeads)
                lblLeadHead.Visible = True
                lblLeadTotal.Visible = True
            Case "debtors"
                LabelHeader.Text = "Debtors"
                lblHeader.Text = Column("Debtor", 40) & Column("City", 20)
            Case Else
                LabelHeader.Text = "Orphaned Debtors"
                lblHeader.Text = Column("Debtor", 40) & Column("City", 20)
        End Select
        ' The count comes from whichever list was filled, lstMain1 for leads and lstMain
        ' otherwise.
        lblListCount.Text = CStr(lstTarget.Items.Count)
    End Sub

    ''' <summary>
    ''' The account lists: main (every open account) and the status lists, keyed as Preferences saves
    ''' them (the user-defined ones also under the menu's older keys user1-3), over every signed-in database.
    ''' </summary>
    Private Sub Populate_Other()
        Dim shoDB As Short
        Dim lngRow As Long
        Dim strFilter As String
        Dim strTitle As String
        Dim strLast As String
        Dim strDebtor As String
        ' "Open" means none of Closed, Satisfied or Purged is set. Only the main list and the
        ' judgment, collection and solicitation lists require it.
        Const strOpen As String = "Judgment.Closed = FALSE AND Judgment.Satisfied = FALSE AND Judgment.Purged = FALSE"

        Select Case p_strLastList
            Case "judgment" : strFilter = "Judgment.Judgment = TRUE AND " & strOpen : strTitle = "Judgments"
            Case "collection" : strFilter = "Judgment.Collection = TRUE AND " & strOpen : strTitle = "Collections"
            Case "solicitation" : strFilter = "Judgment.Solicitation = TRUE AND " & strOpen : strTitle = "Solicitations"
            Case "satisfied" : strFilter = "Judgment.Satisfied = TRUE" : strTitle = "Satisfied"
            Case "closed" : strFilter = "Judgment.Closed = TRUE" : strTitle = "Closed"
            Case "purged" : strFilter = "Judgment.Purged = TRUE" : strTitle = "Purged"
            Case "assigned" : strFilter = "Judgment.Assigned = TRUE" : strTitle = "Assigned"
            Case "contractsout" : strFilter = "Judgment.ContractsOut = TRUE" : strTitle = "Contracts Out"
            Case "pendingjudgment" : strFilter = "Judgment.PendingJudgment = TRUE" : strTitle = "Pending Judgments"
            Case "pendingbk" : strFilter = "Judgment.PendingBK = TRUE" : strTitle = "Pending BKs"
            ' The title is the button text that Shown set from the user-defined names, so it
            ' matches what the user clicked.
            Case "userdefined1", "user1" : strFilter = "Judgment.UserDefined1 = TRUE" : strTitle = cmdUserDefined1.Text
            Case "userdefined2", "user2" : strFilter = "Judgment.UserDefined2 = TRUE" : strTitle = cmdUserDefined2.Text
            Case "userdefined3", "user3" : strFilter = "Judgment.UserDefined3 = TRUE" : strTitle = cmdUserDefined3.Text
            ' "main" and any key not listed land here, showing every open account.
            Case Else : strFilter = strOpen : strTitle = "Active Debtors / Creditors"
        End Select

        lstSearch.Visible = False
        lstMain1.Visible = False
        lblLeadHead.Visible = False
        lblLeadTotal.Visible = False
        lstMain.Visible = True
        lstMain.Items.Clear()
        For shoDB = 1 To 5
            If ListDatabase(shoDB) Then
                m_strSQL = "SELECT Judgment.AccountNumber, Judgment.CreditorsIDName, Debtors.D_LAST_NAME, Debtors.D_FIRST_NAME"
                If shoDB > 1 Then
                    ' Online, both joins also match OnlineID, so debtors from another company slot
                    ' with the same numbers are not picked up.
                    m_strSQL = m_strSQL & " FROM (Judgment LEFT JOIN DebtorIndex ON (Judgment.AccountNumber = DebtorIndex.AccountNumber AND Judgment.OnlineID = DebtorIndex.OnlineID))"
                    m_strSQL = m_strSQL & " LEFT JOIN Debtors ON (DebtorIndex.IdNumber = Debtors.IdNumber AND DebtorIndex.OnlineID = Debtors.OnlineID)"
                Else
                    m_strSQL = m_strSQL & " FROM (Judgment LEFT JOIN DebtorIndex ON Judgment.AccountNumber = DebtorIndex.AccountNumber)"
                    m_strSQL = m_strSQL & " LEFT JOIN Debtors ON DebtorIndex.IdNumber = Debtors.IdNumber"
                End If
                ' The filter follows WHERE directly, so every extra condition below starts with
                ' AND.
                m_strSQL = m_strSQL & " WHERE " & strFilter
                If shoDB > 1 Then m_strSQL = m_strSQL & " AND Judgment.OnlineID = ?"
                ' A user without the main-list right sees only the accounts assigned to them.
                If p_shoSeeMain(shoDB) = 0 Then m_strSQL = m_strSQL & " AND Judgment.WhoAssigned = ?"
                m_strSQL = m_strSQL & " ORDER BY Judgment.AccountNumber;"
                If shoDB > 1 Then OnlineSQL()
                ' Values must follow the order of the ? marks: OnlineID before WhoAssigned. With
                ' the main-list right there is one ? or none, and MenuFill drops the unused user
                ' ID. On slot 1 with that right, the user ID is ignored.
                If shoDB > 1 Then
                    MenuFill(m_strSQL, shoDB, m_recSelect, p_strOnlineID(shoDB), p_strUserID(shoDB))
                Else
                    MenuFill(m_strSQL, shoDB, m_recSelect, p_strUserID(shoDB))
                End If
                ' Starting with Nothing lets the first row be listed even when its AccountNumber
                ' is blank.
                strLast = Nothing
                For lngRow = 0 To m_recSelect.Rows.Count - 1
                    With m_recSelect.Rows(lngRow)
                        ' An account with two debtors is listed once, under its first debtor.
                        If strLast IsNot Nothing AndAlso Trim(.Item("AccountNumber").ToString) = strLast Then Continue For
                        strLast = Trim(.Item("AccountNumber").ToString)
                        ' LEFT JOINs keep accounts without a debtor. Their name columns come back
                        ' null, ToString turns them into empty text, and the debtor column is left
                        ' blank.
                        strDebtor = Trim(.Item("D_LAST_NAME").ToString)
                        If Trim(.Item("D_FIRST_NAME").ToString) > "" Then strDebtor = strDebtor & ", " & Trim(.Item("D_FIRST_NAME").ToString)
                        ' The line shows account, debtor and creditor, and carries the account
                        ' number as its key, so a double-click opens it directly.
                        lstMain.Items.Add(ListLine(Column(strLast, 20) & Column(strDebtor, 30) & Column(Trim(.Item("CreditorsIDName").ToString), 30), strLast, shoDB))
                    End With
                Next lngRow
            End If
        Next shoDB
        LabelHeader.Text = strTitle
        lblHeader.Text = Column("Account Number", 20) & Column("Debtor", 30) & Column("Creditor", 30)
        lblListCount.Text = CStr(lstMain.Items.Count)
    End Sub

    ''' <summary>
    ''' Looks up txtNewCaseNumber in the chosen database. Find mode (m_shoAddNew = 0) opens the account
    ''' or says it does not exist; add mode (m_shoAddNew = 1) refuses a number in use by setting
    ''' m_shoAddNew = 0, which makes NewCaseNumber stop.
    ''' </summary>
    Private Sub FindCaseNumber()
        ' The number is trimmed and upper-cased the same way Number_Leave formats the box.
        Dim strNumber As String = Trim(UCase(txtNewCaseNumber.Text))
        m_strSQL = "SELECT AccountNumber FROM Judgment WHERE AccountNumber = ?"
        If p_shoDataBase > 1 Then m_strSQL = m_strSQL & " AND OnlineID = ?"
        m_strSQL = m_strSQL & ";"
        ' On slot 1 the statement has one ?, so only the number is bound and the online ID is
        ' dropped. Online, both bind in order.
        MenuFill(m_strSQL, p_shoDataBase, m_recSelect2, strNumber, p_strOnlineID(p_shoDataBase))
        ' In add mode, a number not found leaves m_shoAddNew at 1 and returns quietly, letting the
        ' caller go on and create the account.
        If m_shoAddNew = 1 Then
            If m_recSelect2.Rows.Count > 0 Then
                Cursor.Current = Cursors.Default
                MsgBox("Account Number " & strNumber & " Already Exists")
                m_shoAddNew = 0
                EnableButtons()
            End If
            Exit Sub
        End If
        If m_recSelect2.Rows.Count = 0 Then
            Cursor.Current = Cursors.Default
            MsgBox("Account Number " & strNumber & " Does Not Exist")
            EnableButtons()
            Exit Sub
        End If
        ' The number stored in the table is used, trimmed, rather than the typed text.
        p_strAccountNumber = Trim(m_recSelect2.Rows(0)("AccountNumber").ToString)
        p_shoIsNew = 0
        OpenAccount()
    End Sub

    ''' <summary>Opens the account screen on p_strAccountNumber / p_shoDataBase and hands over to it.</summary>
    Private Sub OpenAccount()
        ' Connections are closed before the account screen takes over. A failure while showing
        ' that screen leads to the runtime download prompt.
        Try
            CloseConnections()
            frmRPAccount.Show()
        Catch
            MsgBox("There is a problem loading Crystal Reports. RecoveryPro will direct you to a Crystal Report Runtime download. Select ‘Run’ if it is one of the options given. If not, select ‘Save’ and save the CRRuntime_12_2_mlb.exe file on your computer where you can find it (like on your desktop). After the download is complete, run the program from the saved location. If you get this error more than once, please contact:  support@vendor.example", MsgBoxStyle.Information)
            Try
                ' Process.Start hands the address to the system's default handler. The next
                ' message box then blocks until the user confirms the install, and the screen is
                ' shown again.
                System.Diagnostics.Process.Start("http://www.vendor.example/downloads/CRRuntime_12_2_mlb.exe")
                MsgBox("Click 'OK' AFTER the Crystal Reports Runtime download and install is complete!", MsgBoxStyle.Information)
                CloseConnections()
                frmRPAccount.Show()
            Catch
                ' On a second failure the timers stop, so neither fires against closed
                ' connections, and the sub exits before the menu's own close below.
                MsgBox("There was an error starting the Crystal Report Runtime download. Go to http://www.vendor.example/software.html and attempt to run the Crystal Reports Runtime download from there. RecoveryPro will now close!", MsgBoxStyle.Critical)
                TimerUser.Enabled = False
                TimerSync.Enabled = False
                CloseConnections()
                frmRPShutDown.Close()
                Exit Sub
            End Try
        End Try
        ' Setting m_shoWhereToGo to 1 before Close matches the other screen openers in this class.
        m_shoWhereToGo = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refreshes the collection-number prefix and the next number from PreferencesOther (NewCaseNumber
    ''' writes the next one back there on the local database).
    ''' </summary>
    Private Sub NextColCaseNumber()
        ' This always reads the local database with no values, so the statement needs no ?. If no
        ' row comes back, the prefix and next number keep their previous values.
        MenuFill("SELECT ColCaseNumberPrefix, NextColCaseNumber FROM PreferencesOther;", 1, m_recSelect2)
        If m_recSelect2.Rows.Count > 0 Then
            m_strColPrefix = Trim(m_recSelect2.Rows(0)("ColCaseNumberPrefix").ToString)
            m_strNextColCase = Trim(m_recSelect2.Rows(0)("NextColCaseNumber").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Keep-alive: stamps CurrentSigned and SignOutTime (UTC) for the signed-in user of every database,
    ''' so CheckUsersLogged on other computers does not take the session for a lapsed one.
    ''' </summary>
    Private Sub UserTimer()
        Dim shoDB As Short
        Dim cmdUser As OleDbCommand
        Dim strSQL As String
        ' One UTC instant stamps both columns in every database, so all slots record the same time
        ' on each run.
        Dim dteNow As Date = Date.UtcNow
        For shoDB = 1 To 5
            ' A slot is stamped only when the user is signed in there and ListDatabase accepts it.
            ' Online slots without internet are therefore skipped.
            If p_strUserID(shoDB) > "" And ListDatabase(shoDB) Then
                strSQL = "UPDATE Users SET CurrentSigned = ?, SignOutTime = ? WHERE UserName = ?"
                ' The local row is also filtered by OnlineID when online data is in use. The
                ' parameter added below follows the same condition, so the ? count always matches.
                If shoDB > 1 Or p_shoHasOnline = 1 Then strSQL = strSQL & " AND OnlineID = ?"
                strSQL = strSQL & ";"
                Select Case shoDB
                    Case 1
                        ' The local slot's user row is written through the DB1 connection when
                        ' online data and internet are both present, and through m_Connection2
                        ' otherwise.
                        If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                            If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                            cmdUser = m_commandUserDB1
                        Else
                            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                            cmdUser = m_commandUser2
                        End If
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        cmdUser = m_commandUserDB2
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        cmdUser = m_commandUserDB3
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        cmdUser = m_commandUserDB4
                    Case Else
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        cmdUser = m_commandUserDB5
                End Select
                cmdUser.CommandText = strSQL
                ' Each slot's command object is reused, so clearing first stops parameters from
                ' earlier runs piling up in front of the new ones.
                cmdUser.Parameters.Clear()
                ' The parameters are added in the order of the ? marks: both times, the user name,
                ' then the online ID when present.
                cmdUser.Parameters.AddWithValue("@CurrentSigned", dteNow)
                cmdUser.Parameters.AddWithValue("@SignOutTime", dteNow)
                cmdUser.Parameters.AddWithValue("@UserName", p_strUserID(shoDB))
                If shoDB > 1 Or p_shoHasOnline = 1 Then cmdUser.Parameters.AddWithValue("@OnlineID", p_strOnlineID(shoDB))
                Try
                    cmdUser.ExecuteNonQuery()
                Catch ex As Exception
                    ' A busy database misses one stamp; the next tick writes it again.
                End Try
            End If
        Next shoDB
    End Sub

    ''' <summary>The mirror of EnableButtons, while a new, find or change runs.</summary>
    Private Sub DisableButtons()
        ' Every listed button is turned off, along with lstSearch, lstMain and chkUseNextCol. The
        ' user-defined buttons and lstMain1 are not in this list.
        cmdPreferences.Enabled = False
        cmdWIP.Enabled = False
        cmdMain.Enabled = False
        cmdOrphaned.Enabled = False
        cmdSolicitations.Enabled = False
        cmdJudgments.Enabled = False
        cmdCollections.Enabled = False
        cmdPendingJudgment.Enabled = False
        cmdPendingBK.Enabled = False
        cmdAssigned.Enabled = False
        cmdSatisfied.Enabled = False
        cmdClosed.Enabled = False
        cmdContractsOut.Enabled = False
        cmdSubPrime.Enabled = False
        cmdExit.Enabled = False
        cmdReLog.Enabled = False
        cmdResetResolution.Enabled = False
        cmdMarylandData.Enabled = False
        cmdNewCaseNumber.Enabled = False
        cmdFindCaseNumber.Enabled = False
        cmdChangeNumber.Enabled = False
        cmdPurged.Enabled = False
        cmdToDoList.Enabled = False
        cmdLicensing.Enabled = False
        cmdStats.Enabled = False
        cmdAdmin.Enabled = False
        cmdImport.Enabled = False
        cmdUpdates.Enabled = False
        cmdSearch.Enabled = False
        cmdFind.Enabled = False
        cmdCourtSheriff.Enabled = False
        cmdOtherAddresses.Enabled = False
        cmdGarnishees.Enabled = False
        cmdCreditors.Enabled = False
        cmdDebtors.Enabled = False
        cmdLeads.Enabled = False
        cmdNewLead.Enabled = False
        cmdMaintenance.Enabled = False
        cmdOwedCreditors.Enabled = False
        cmdPhoneDialer.Enabled = False
        cmdQuickCollection.Enabled = False
        cmdProcessServing.Enabled = False
        cmdPICases.Enabled = False
        cmdLoanMod.Enabled = False
        lstSearch.Enabled = False
        lstMain.Enabled = False
        chkUseNextCol.Enabled = False
    End Sub

    '****************************************************************************************************************
    'Status lists without a handler of their own
    '****************************************************************************************************************
    Private Sub cmdSolicitations_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSolicitations.Click
        Cursor.Current = Cursors.WaitCursor
        ' The key must be one of the Cases in Populate_Other. An unknown key would fall to the
        ' main open-account list.
        p_strLastList = "solicitation"
        Populate_Other()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdPendingJudgment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPendingJudgment.Click
        Cursor.Current = Cursors.WaitCursor
        p_strLastList = "pendingjudgment"
        Populate_Other()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdPendingBK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPendingBK.Click
        Cursor.Current = Cursors.WaitCursor
        p_strLastList = "pendingbk"
        Populate_Other()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdPurged_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPurged.Click
        Cursor.Current = Cursors.WaitCursor
        p_strLastList = "purged"
        Populate_Other()
        Cursor.Current = Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Debtor search by name (Panel1: first or last name; Panel2: active, inactive or both)
    '****************************************************************************************************************
    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSearch.Click
        Dim shoDB As Short
        Dim lngRow As Long
        Dim strName As String
        ' A blank search does nothing and leaves the current list as it is.
        If Trim(txtSearch.Text) = "" Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        lstSearch.Items.Clear()
        For shoDB = 1 To 5
            If ListDatabase(shoDB) Then
                m_strSQL = "SELECT IdNumber, D_LAST_NAME, D_FIRST_NAME, D_CITY FROM Debtors WHERE "
                If optFirstName.Checked Then
                    m_strSQL = m_strSQL & "D_FIRST_NAME LIKE ?"
                Else
                    m_strSQL = m_strSQL & "D_LAST_NAME LIKE ?"
                End If
                ' When neither the active nor the inactive option is checked, no Active_Debtor
                ' condition is added and both kinds are found.
                If optActive.Checked Then m_strSQL = m_strSQL & " AND Active_Debtor = TRUE"
                If optInactive.Checked Then m_strSQL = m_strSQL & " AND Active_Debtor = FALSE"
                If shoDB > 1 Then m_strSQL = m_strSQL & " AND OnlineID = ?"
                m_strSQL = m_strSQL & " ORDER BY D_LAST_NAME, D_FIRST_NAME;"
                If shoDB > 1 Then OnlineSQL()
                ' The trailing % makes this a prefix match: "Smi" becomes "Smi%", which matches
                ' "Smith". On slot 1 only this first value is bound.
                MenuFill(m_strSQL, shoDB, m_recSelect, Trim(txtSearch.Text) & "%", p_strOnlineID(shoDB))
                For lngRow = 0 To m_recSelect.Rows.Count - 1
                    With m_recSelect.Rows(lngRow)
                        strName = Trim(.Item("D_LAST_NAME").ToString)
                        If Trim(.Item("D_FIRST_NAME").ToString) > "" Then strName = strName & ", " & Trim(.Item("D_FIRST_NAME").ToString)
                        lstSearch.Items.Add(ListLine(Column(strName, 40) & Column(Trim(.Item("D_CITY").ToString), 20), Trim(.Item("IdNumber").ToString), shoDB))
                    End With
                Next lngRow
            End If
        Next shoDB
        ' Search results replace the list on view, but p_strLastList is not changed, so the next
        ' double-click still knows the last list's kind.
        lstMain.Visible = False
        lstMain1.Visible = False
        lstSearch.Visible = True
        LabelHeader.Text = "Search Results"
        lblHeader.Text = Column("Debtor", 40) & Column("City", 20)
        lblListCount.Text = CStr(lstSearch.Items.Count)
        Cursor.Current = Cursors.Default
    End Sub

    '****************************************************************************************************************
    'Opening an account from a list
    '****************************************************************************************************************
    Private Sub lstMain_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lstMain.MouseDoubleClick, lstMain1.MouseDoubleClick, lstSearch.MouseDoubleClick
        Dim lstList As ListBox = CType(sender, ListBox)
        Dim shoDB As Short
        Dim strKey As String
        Dim lngRow As Long
        If lstList.SelectedIndex < 0 Then Exit Sub
        ' ListKey fills shoDB by reference along with the key taken from the selected line.
        strKey = ListKey(lstList.Text, shoDB)
        ' A line without the key suffix, or with a slot below 1, is ignored.
        If strKey = "" Or shoDB < 1 Then Exit Sub
        Cursor.Current = Cursors.WaitCursor

        ' Lines from the search list and the debtor lists carry a debtor IdNumber, so the accounts
        ' come from DebtorIndex rather than the key being an account number.
        If lstList Is lstSearch Or p_strLastList = "debtors" Or p_strLastList = "orphaned" Then
            ' A debtor: the accounts it stands on.
            m_strSQL = "SELECT AccountNumber FROM DebtorIndex WHERE IdNumber = ?"
            If shoDB > 1 Then m_strSQL = m_strSQL & " AND OnlineID = ?"
            MenuFill(m_strSQL & " ORDER BY AccountNumber;", shoDB, m_recSelect2, strKey, p_strOnlineID(shoDB))
            OpenOneOrChoose(lstDebtorMainList, lstCreditorMainList, shoDB)
        ElseIf p_strLastList = "creditors" Or p_strLastList = "leads" Then
            ' A creditor: the accounts it is first or second creditor of.
            m_strSQL = "SELECT AccountNumber FROM Judgment WHERE (CreditorID = ? OR CreditorID2 = ?)"
            If shoDB > 1 Then m_strSQL = m_strSQL & " AND OnlineID = ?"
            ' The key is passed twice, once for each creditor ?, and the online ID third. On slot
            ' 1 the third value is dropped.
            MenuFill(m_strSQL & " ORDER BY AccountNumber;", shoDB, m_recSelect2, strKey, strKey, p_strOnlineID(shoDB))
            OpenOneOrChoose(lstCreditorMainList, lstDebtorMainList, shoDB)
        Else
            ' On the account lists the key is already the account number.
            p_shoDataBase = shoDB
            p_strAccountNumber = strKey
            p_shoIsNew = 0
            OpenAccount()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>One account opens at once; several are offered on the "Where do you want to go?" panel.</summary>
    Private Sub OpenOneOrChoose(ByVal lstShow As ListBox, ByVal lstHide As ListBox, ByVal shoDB As Short)
        Dim lngRow As Long
        Dim strAccount As String
        ' With no accounts nothing opens, and the caller resets the cursor.
        If m_recSelect2.Rows.Count = 0 Then Exit Sub
        If m_recSelect2.Rows.Count = 1 Then
            p_shoDataBase = shoDB
            p_strAccountNumber = Trim(m_recSelect2.Rows(0)("AccountNumber").ToString)
            p_shoIsNew = 0
            OpenAccount()
            Exit Sub
        End If
        ' Each choice uses the account number as both its visible text and its key, so the
        ' double-click handler can read it back with ListKey.
        lstShow.Items.Clear()
        For lngRow = 0 To m_recSelect2.Rows.Count - 1
            strAccount = Trim(m_recSelect2.Rows(lngRow)("AccountNumber").ToString)
            lstShow.Items.Add(ListLine(strAccount, strAccount, shoDB))
        Next lngRow
        ' Only the list matching the kind of person is shown, on the pnlWhichOne panel brought to
        ' the front.
        lstHide.Visible = False
        lstShow.Visible = True
        pnlWhichOne.Visible = True
        pnlWhichOne.BringToFront()
    End Sub

    Private Sub lstDebtorMainList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstDebtorMainList.DoubleClick, lstCreditorMainList.DoubleClick
        Dim lstList As ListBox = CType(sender, ListBox)
        Dim shoDB As Short
        If lstList.SelectedIndex < 0 Then Exit Sub
        ' ListKey sets shoDB by reference, so the slot is stored right after.
        p_strAccountNumber = ListKey(lstList.Text, shoDB)
        p_shoDataBase = shoDB
        p_shoIsNew = 0
        pnlWhichOne.Visible = False
        OpenAccount()
    End Sub

    '****************************************************************************************************************
    'Number boxes: the rules NewCaseNumber and ChangeNumber apply, told as soon as the box is left
    '****************************************************************************************************************
    Private Sub Number_Leave(ByVal Sender As Object, ByVal e As EventArgs) Handles txtNewCaseNumber.Leave, txtOldNumber.Leave, txtNewNumber.Leave
        ' Sender is typed Object, so Text and Focus are resolved at run time, late-bound.
        Sender.Text = Trim(UCase(Sender.Text))
        ' "#" separates the key fields that ListLine writes and ListKey reads, so it is kept out
        ' of account numbers typed in these boxes.
        If InStr(Sender.Text, "'") > 0 Or InStr(Sender.Text, "#") > 0 Then
            MsgBox("You can not use an Apostrophe ( ' ) or a '#' sign in an account number.", MsgBoxStyle.Critical)
            ' The box is emptied and keeps focus, so the user must retype before going on.
            Sender.Text = ""
            Sender.Focus()
        End If
    End Sub

    '****************************************************************************************************************
    'Screens opened from the menu
    '****************************************************************************************************************
    Private Sub cmdOwedCreditors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOwedCreditors.Click
        Cursor.Current = Cursors.WaitCursor
        CloseConnections()
        ' The flag is reset before Show, so a value left by an earlier screen cannot keep the menu
        ' open.
        p_shoDontCloseMain = 0
        frmRPOwedCreditors.Show()
        ' A wrong password sets p_shoDontCloseMain while the screen is shown: the menu stays.
        If p_shoDontCloseMain = 0 Then
            m_shoWhereToGo = 1
            Me.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdPhoneDialer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPhoneDialer.Click
        Cursor.Current = Cursors.WaitCursor
        CloseConnections()
        p_shoDontCloseMain = 0
        frmRPPhoneDialer.Show()
        ' A wrong password sets p_shoDontCloseMain while the screen is shown: the menu stays.
        If p_shoDontCloseMain = 0 Then
            m_shoWhereToGo = 1
            Me.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>Updates: the host downloads the update (p_shoDoUpdate) as the program closes.</summary>
    Private Sub cmdUpdates_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUpdates.Click
        ' m_shoWhereToGo is 0 here, unlike the screen openers, which set 1 before closing.
        p_shoDoUpdate = 1
        m_shoWhereToGo = 0
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            LinkLabel1.LinkVisited = True
            ' The manual opens with the system's default handler. Any failure only shows a
            ' message.
            System.Diagnostics.Process.Start("http://www.vendor-site.example/usermanual.html")
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", MsgBoxStyle.Critical)
        End Try
    End Sub

    '****************************************************************************************************************
    'Banner: after the delay the system line flashes while it holds a message
    '****************************************************************************************************************
    Private Sub TimerFlashDelay_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerFlashDelay.Tick
        ' The delay timer is one-shot: it turns itself off on its first tick.
        TimerFlashDelay.Enabled = False
        ' Flashing starts only when the system line holds text.
        If lblSystem.Text > "" Then TimerFlash.Enabled = True
    End Sub

    Private Sub TimerFlash_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerFlash.Tick
        ' Each tick toggles the flag, so the label is shown on one tick and hidden on the next.
        m_shoFlash = If(m_shoFlash = 1, 0, 1)
        lblSystem.Visible = (m_shoFlash = 1)
    End Sub

    '****************************************************************************************************************
    'Hover colours (the colours Preferences chose, read in Shown)
    '****************************************************************************************************************
    Private Function HoverButtons() As Button()
        ' The array must list the same buttons as the MouseMove and MouseLeave handlers, because
        ' Shown paints these with the default colours that MouseLeave restores.
        Return {cmdAdmin, cmdAssigned, cmdChangeNumber, cmdClosed, cmdCollections, cmdContractsOut, cmdCourtSheriff,
            cmdCreditors, cmdDebtors, cmdExit, cmdFind, cmdFindCaseNumber, cmdGarnishees, cmdImport, cmdJudgments,
            cmdLeads, cmdLicensing, cmdLoanMod, cmdMain, cmdMaintenance, cmdMarylandData, cmdNewCaseNumber, cmdNewLead,
            cmdOrphaned, cmdOtherAddresses, cmdOwedCreditors, cmdPICases, cmdPendingBK, cmdPendingJudgment,
            cmdPhoneDialer, cmdPreferences, cmdProcessServing, cmdPurged, cmdQuickCollection, cmdReLog,
            cmdResetResolution, cmdSatisfied, cmdSearch, cmdSolicitations, cmdStats, cmdSubPrime, cmdToDoList,
            cmdUpdates, cmdUserDefined1, cmdUserDefined2, cmdUserDefined3, cmdWIP}
    End Function

    Private Sub Button_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cmdAdmin.MouseMove, cmdAssigned.MouseMove,
            cmdChangeNumber.MouseMove, cmdClosed.MouseMove, cmdCollections.MouseMove, cmdContractsOut.MouseMove, cmdCourtSheriff.MouseMove,
            cmdCreditors.MouseMove, cmdDebtors.MouseMove, cmdExit.MouseMove, cmdFind.MouseMove, cmdFindCaseNumber.MouseMove,
            cmdGarnishees.MouseMove, cmdImport.MouseMove, cmdJudgments.MouseMove, cmdLeads.MouseMove, cmdLicensing.MouseMove,
            cmdLoanMod.MouseMove, cmdMain.MouseMove, cmdMaintenance.MouseMove, cmdMarylandData.MouseMove, cmdNewCaseNumber.MouseMove,
            cmdNewLead.MouseMove, cmdOrphaned.MouseMove, cmdOtherAddresses.MouseMove, cmdOwedCreditors.MouseMove, cmdPICases.MouseMove,
            cmdPendingBK.MouseMove, cmdPendingJudgment.MouseMove, cmdPhoneDialer.MouseMove, cmdPreferences.MouseMove,
            cmdProcessServing.MouseMove, cmdPurged.MouseMove, cmdQuickCollection.MouseMove, cmdReLog.MouseMove,
            cmdResetResolution.MouseMove, cmdSatisfied.MouseMove, cmdSearch.MouseMove, cmdSolicitations.MouseMove, cmdStats.MouseMove,
            cmdSubPrime.MouseMove, cmdToDoList.MouseMove, cmdUpdates.MouseMove, cmdUserDefined1.MouseMove, cmdUserDefined2.MouseMove,
            cmdUserDefined3.MouseMove, cmdWIP.MouseMove
        ' sender is Object, so Cursor and BackColor are set late-bound on whichever button raised
        ' the event.
        sender.Cursor = Cursors.Hand
        sender.BackColor = p_clrBackColorMove
    End Sub

    Private Sub Button_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdmin.MouseLeave, cmdAssigned.MouseLeave,
            cmdChangeNumber.MouseLeave, cmdClosed.MouseLeave, cmdCollections.MouseLeave, cmdContractsOut.MouseLeave, cmdCourtSheriff.MouseLeave,
            cmdCreditors.MouseLeave, cmdDebtors.MouseLeave, cmdExit.MouseLeave, cmdFind.MouseLeave, cmdFindCaseNumber.MouseLeave,
            cmdGarnishees.MouseLeave, cmdImport.MouseLeave, cmdJudgments.MouseLeave, cmdLeads.MouseLeave, cmdLicensing.MouseLeave,
            cmdLoanMod.MouseLeave, cmdMain.MouseLeave, cmdMaintenance.MouseLeave, cmdMarylandData.MouseLeave, cmdNewCaseNumber.MouseLeave,
            cmdNewLead.MouseLeave, cmdOrphaned.MouseLeave, cmdOtherAddresses.MouseLeave, cmdOwedCreditors.MouseLeave, cmdPICases.MouseLeave,
            cmdPendingBK.MouseLeave, cmdPendingJudgment.MouseLeave, cmdPhoneDialer.MouseLeave, cmdPreferences.MouseLeave,
            cmdProcessServing.MouseLeave, cmdPurged.MouseLeave, cmdQuickCollection.MouseLeave, cmdReLog.MouseLeave,
            cmdResetResolution.MouseLeave, cmdSatisfied.MouseLeave, cmdSearch.MouseLeave, cmdSolicitations.MouseLeave, cmdStats.MouseLeave,
            cmdSubPrime.MouseLeave, cmdToDoList.MouseLeave, cmdUpdates.MouseLeave, cmdUserDefined1.MouseLeave, cmdUserDefined2.MouseLeave,
            cmdUserDefined3.MouseLeave, cmdWIP.MouseLeave
        sender.Cursor = Cursors.Default
        ' Restoring p_clrBackColorDefault returns the button to the colour Shown gave it.
        sender.BackColor = p_clrBackColorDefault
    End Sub

End Class
