Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmRPToDoList
    Inherits System.Windows.Forms.Form

#Region "OnLoad"

    Private Sub frmToDoList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        p_shoOpenfrmToDoList = 1

        Dim shoX As Short
        ' The database number is the last character of each entry; Shown and lstDB read it back.
        For shoX = 1 To 5 Step 1
            If p_strOnlineID(shoX) > "" Then
                Select Case shoX
                    Case 1
                        ' The name is followed by 200 spaces before the slot digit, keeping the
                        ' digit well apart from the visible name text. Slot 1 always shows the
                        ' fixed local label rather than a stored name.
                        lstDB.Items.Add("Your Local Database" & Space(200) & "1")
                    Case 2
                        lstDB.Items.Add(p_strOnlineName1 & Space(200) & "2")
                    Case 3
                        lstDB.Items.Add(p_strOnlineName2 & Space(200) & "3")
                    Case 4
                        lstDB.Items.Add(p_strOnlineName3 & Space(200) & "4")
                    Case 5
                        lstDB.Items.Add(p_strOnlineName4 & Space(200) & "5")
                End Select
            End If
            ' The admin controls appear if the user is admin on a listed database, as on the
            ' needed-searches screen.
            If p_strOnlineID(shoX) > "" And p_shoIsAdmin(shoX) = 1 Then
                If p_shoToDoDefault(shoX) = 1 Then
                    chkDefault.Checked = True
                    chkAdmin.Checked = True
                End If
                ' These admin controls are hidden by default and become visible once any listed
                ' database grants admin rights. Nothing in this loop hides them again.
                cmdReset.Visible = True
                lstWhoAssigned.Visible = True
                Label15.Visible = True
                chkAdmin.Visible = True
                chkDefault.Visible = True
            End If
        Next shoX

    End Sub

    Private Sub lstDB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDB.DoubleClick
        If lstDB.SelectedIndex > -1 Then
            ' Val of the last character gives the slot number; an entry ending in "…   3" selects
            ' database 3. Reading one character is enough because slots run only from 1 to 5.
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Text, 1))
            Panel1.Visible = False
            ' DoEvents lets Panel1 vanish and the screen repaint before DoOnShow's queries hold
            ' the UI thread.
            System.Windows.Forms.Application.DoEvents()
            DoOnShow()
        End If
    End Sub

    ''' <summary>
    ''' Loads what the lists read for the chosen database (the user-defined account types, the
    ''' account statuses, the users), the letter slots and counts, builds every list and starts
    ''' the timers.
    ''' </summary>
    Private Sub DoOnShow()

        Dim strSQL As String
        Dim lngCount As Long

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' the user-defined account types (PreferencesOther, as the account screen reads them)
        strSQL = "SELECT UserDefinedType1, UserDefinedType2, UserDefinedType3 FROM PreferencesOther"
        ' The local database (1) gets no OnlineID condition. For databases 2 to 5 the "?" added
        ' here is filled by FillTable with that slot's OnlineID.
        If p_shoDataBase > 1 Then strSQL = strSQL & " WHERE OnlineID = ?"
        FillTable(strSQL & ";", m_recSelect_Other)
        ' With no preferences row, the three type fields keep whatever they held before. With
        ' several rows, only row 0 is read.
        If m_recSelect_Other.Rows.Count > 0 Then
            m_strUserDefinedType1 = Trim(m_recSelect_Other.Rows(0).Item("UserDefinedType1").ToString)
            m_strUserDefinedType2 = Trim(m_recSelect_Other.Rows(0).Item("UserDefinedType2").ToString)
            m_strUserDefinedType3 = Trim(m_recSelect_Other.Rows(0).Item("UserDefinedType3").ToString)
        End If

        ' the account statuses (Status rows of type 1) for the contracts-out filter
        cboAccountStatus.Items.Clear()
        ' StatusType is compared as the text '1'. m_recSelect_Other is reused here, so the account
        ' types above must be copied out of it before this refill clears it.
        strSQL = "SELECT StatusName FROM Status WHERE StatusType = '1'"
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = ?"
        FillTable(strSQL & ";", m_recSelect_Other)
        For lngCount = 0 To m_recSelect_Other.Rows.Count - 1
            cboAccountStatus.Items.Add(Trim(m_recSelect_Other.Rows(lngCount).Item("StatusName").ToString))
        Next

        ' the users, for the admin's user filter
        lstWhoAssigned.Items.Clear()
        strSQL = "SELECT UserName FROM Users"
        If p_shoDataBase > 1 Then strSQL = strSQL & " WHERE OnlineID = ?"
        ' For the local database the user list goes through m_Connection2, opened here when closed
        ' or broken, not through ConnectionFor(1). Online databases use their own connection plus
        ' the OnlineID parameter.
        If p_shoDataBase = 1 Then
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapterU = New OleDbDataAdapter(strSQL & ";", m_Connection2)
        Else
            m_daDataAdapterU = New OleDbDataAdapter(strSQL & ";", ConnectionFor(p_shoDataBase))
            m_daDataAdapterU.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")
        End If
        m_recSelectU.Clear()
        m_daDataAdapterU.Fill(m_recSelectU)
        For lngCount = 0 To m_recSelectU.Rows.Count - 1
            ' Each user name is listed with one leading space.
            lstWhoAssigned.Items.Add(" " & Trim(m_recSelectU.Rows(lngCount).Item("UserName").ToString))
        Next

        ' GetLetterTypes steps ProgressBar1 as PopulateLists does, so it gets the same range first.
        ProgressBar1.Maximum = m_shoBarMax
        ' The bar runs from 0 to m_shoBarMax, and m_shoStatusBar restarts at 0, so the letter load
        ' and the list build share one progress count.
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        m_shoStatusBar = 0
        GetLetterTypes()

        PopulateLists()
        ' A Cancel while the lists load has closed the screen.
        If m_shoCancel = 1 Then Exit Sub

        ' The timers start only after a full load. The cancel exit above leaves both off.
        TimerUser.Enabled = True
        TimerSync.Enabled = True

    End Sub

    ''' <summary>
    ''' Fills recTable from the chosen database; a "?" in strSQL is the database's OnlineID.
    ''' </summary>
    Private Sub FillTable(ByVal strSQL As String, ByVal recTable As DataTable, Optional ByVal strValue As String = Nothing)
        ' A new adapter is made on each call, on the chosen database's connection, which
        ' ConnectionFor opens if needed. OleDb fills "?" by position, so the key (strValue) is
        ' bound before the OnlineID. Statements using both must put the key's "?" first, e.g.
        ' "WHERE IdNumber = ? AND OnlineID = ?".
        m_daDataAdapterX = New OleDbDataAdapter(strSQL, ConnectionFor(p_shoDataBase))
        If strValue IsNot Nothing Then m_daDataAdapterX.SelectCommand.Parameters.AddWithValue("Key", strValue)
        If p_shoDataBase > 1 And InStr(strSQL, "?") > 0 Then m_daDataAdapterX.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")
        ' Clear removes the rows but keeps the columns. A table reused for a different query
        ' therefore keeps its earlier columns next to the ones Fill adds.
        recTable.Clear()
        m_daDataAdapterX.Fill(recTable)
    End Sub

    ''' <summary>
    ''' Widens the drop-down lists of the user and status pickers to their longest entry.
    ''' </summary>
    Private Sub ResizePullDowns()
        Dim intWidth As Integer
        For Each cboPick As ComboBox In {lstWhoAssigned, cboAccountStatus}
            intWidth = cboPick.Width
            For Each objItem As Object In cboPick.Items
                ' Each entry is measured in the picker's own font plus 20 pixels. The start width
                ' is the box width, so the drop-down is never narrower than the box: a 150-pixel
                ' box whose longest entry measures 210 gets a 230-pixel drop-down.
                intWidth = Math.Max(intWidth, TextRenderer.MeasureText(CStr(objItem), cboPick.Font).Width + 20)
            Next
            cboPick.DropDownWidth = intWidth
        Next
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stops the loading: PopulateLists and GetLetterTypes check m_shoCancel after every step.
    ''' </summary>
    Private Sub cmdCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel1.Click
        m_shoCancel = 1
    End Sub

    ''' <summary>
    ''' Builds every list again (the admin's user filter and chkAdmin apply).
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        ' With m_shoPopDone back at 0, lists that keep their contents once built (as
        ' PopGarnishment does) query again.
        m_shoPopDone = 0
        PopulateLists()
    End Sub

    Private Sub lstWhoAssigned_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstWhoAssigned.SelectedIndexChanged
        ' No filtering happens here; only the flag recording that a user was chosen is set.
        m_blnWhoAssigned = True
    End Sub

    ''' <summary>
    ''' The account-status filter: the status shows in lblAccountStatus and the reviews, last
    ''' worked and contracts-out lists are built for it.
    ''' </summary>
    Private Sub cboAccountStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAccountStatus.SelectedIndexChanged
        ' Setting SelectedIndex to -1 in cmdReviewReset_Click raises this event too. This guard
        ' keeps that from building the lists a second time with no status.
        If cboAccountStatus.SelectedIndex < 0 Then Exit Sub
        lblAccountStatus.Text = Trim(cboAccountStatus.Text)
        ' m_shoDoReviewWip 1 lets PopReviewWip add the OtherStatus condition from
        ' lblAccountStatus. p_strLastToDo names the list the rebuild is for.
        m_shoDoReviewWip = 1
        p_strLastToDo = "contractsout"
        PopulateLists()
    End Sub

    ''' <summary>
    ''' Clears the account-status filter.
    ''' </summary>
    Private Sub cmdReviewReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReviewReset.Click
        lblAccountStatus.Text = ""
        cboAccountStatus.SelectedIndex = -1
        m_shoDoReviewWip = 0
        p_strLastToDo = "contractsout"
        PopulateLists()
    End Sub

    Private Sub cmdReset1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset1.Click
        ' Only the review and last-worked lists are rebuilt, then the last-worked list is shown.
        ' Every other list keeps its contents.
        PopReviewWip()
        WIP()
    End Sub

    Private Sub cmdReset2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset2.Click
        PopReviewWip()
        GetReview()
    End Sub

    ''' <summary>
    ''' The account screen opened from a list has closed: the list it came from is built again and
    ''' shown.
    ''' </summary>
    Private Sub txtPopChange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPopChange.TextChanged
        ' m_shoPopDone 0 means the lists have not finished building, so a close arriving then is
        ' ignored. An empty text is not a close signal either.
        If m_shoPopDone = 0 Or txtPopChange.Text = "" Then Exit Sub
        ' The list name is copied before the rebuild because it is reset below, for review and
        ' wip, once the rebuild has used it. The reviews list is then put on show explicitly.
        Dim strLast As String = p_strLastToDo
        PopulateLists()
        If strLast = "review" Then GetReview()
        If strLast = "review" Or strLast = "wip" Then p_strLastToDo = ""
    End Sub

    Private Sub chkVerifyLeave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVerifyLeave.CheckedChanged
        ' frmToDoList_FormClosing reads m_shoChange. A value of 1 makes closing the screen stamp
        ' today's date on every debtor left on the address list.
        m_shoChange = If(chkVerifyLeave.Checked, 1, 0)
    End Sub

#End Region

#Region "Lists"

    ''' <summary>
    ''' Shows one list with its heading and sets the header; every other list and heading is hidden.
    ''' </summary>
    Private Sub ShowList(ByVal lstShow As ListBox, ByVal lblHead As Label, ByVal strHeader As String)
        For Each lstOne As ListBox In {lstReview, lstWIP, lstMarked, lstGarnishment, lstPossGarnishments, lstLatePayments, lstDebtorExams,
                                      lstPossDebtorExams, lstVerifyAddresses, lstExpiringSOL, lstExpiringAgreements, lstContractsOut}
            ' Visibility is decided by reference identity, so exactly the list passed in is shown.
            ' A list outside this array would leave all twelve hidden.
            lstOne.Visible = lstOne Is lstShow
        Next
        For Each lblOne As Label In {lblReviewHead, lblWIPHead, lblMarkedAccountHead, lblMarkedDebtorHead, lblMarkedCreditorHead, lblGarnishmentHead,
                                    lblPossGarnishmentsHead, lblLatePaymentsHead, lblDebtorExamsHead, lblPossDebtorExamsHead, lblVerifyAddressesHead,
                                    lblExpiringSOLHead, lblExpiringAgreementsHead, lblContractsOutHead}
            ' Marked records have three headings (account, debtor, creditor). GetMarked passes the
            ' one that fits, and the other two are hidden here.
            lblOne.Visible = lblOne Is lblHead
        Next
        lblHeader.Text = strHeader
        ' The leave-on-close option can only be changed while the verify-addresses list is on
        ' show.
        chkVerifyLeave.Enabled = lstShow Is lstVerifyAddresses
        ' Marking works on the debtors of the list on show.
        cmdMarkAllDebtors.Visible = lstShow.Items.Count > 0 And lstShow IsNot lstMarked
    End Sub

    Private Sub GetReview()
        ShowList(lstReview, lblReviewHead, "Reviews Due")
    End Sub

    Private Sub WIP()
        ShowList(lstWIP, lblWIPHead, "Last Date Worked")
    End Sub

    Private Sub LatePayments()
        ShowList(lstLatePayments, lblLatePaymentsHead, "Late Payments")
    End Sub

    Private Sub GetGarnishment()
        ShowList(lstGarnishment, lblGarnishmentHead, "Garnishments")
    End Sub

    Private Sub PossGarnishment()
        ShowList(lstPossGarnishments, lblPossGarnishmentsHead, "Possible Garnishments")
    End Sub

    Private Sub DebtorExams()
        ShowList(lstDebtorExams, lblDebtorExamsHead, "Debtor Exams")
    End Sub

    Private Sub PossDebtorExams()
        ShowList(lstPossDebtorExams, lblPossDebtorExamsHead, "Possible Debtor Exams")
    End Sub

    Private Sub ExpiringAgreements()
        ShowList(lstExpiringAgreements, lblExpiringAgreementsHead, "Expiring Agreements")
    End Sub

    Private Sub VerifyAddresses()
        ShowList(lstVerifyAddresses, lblVerifyAddressesHead, "Verify Addresses Due")
    End Sub

    Private Sub CheckContractsOut()
        ShowList(lstContractsOut, lblContractsOutHead, "Contracts Out")
    End Sub

    Private Sub ExpiringSOL()
        ShowList(lstExpiringSOL, lblExpiringSOLHead, "Expiring SOL")
    End Sub

    Private Sub cmdGetReview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetReview.Click
        GetReview()
    End Sub

    Private Sub cmdWIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWIP.Click
        WIP()
    End Sub

    Private Sub cmdLatePayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLatePayments.Click
        LatePayments()
    End Sub

    Private Sub cmdGarnishments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGarnishments.Click
        GetGarnishment()
    End Sub

    Private Sub cmdPossGarnishments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPossGarnishments.Click
        PossGarnishment()
    End Sub

    Private Sub cmdPossDebtorExams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPossDebtorExams.Click
        PossDebtorExams()
    End Sub

    Private Sub cmdExpiringAgreements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpiringAgreements.Click
        ExpiringAgreements()
    End Sub

    Private Sub cmdVerifyAddresses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerifyAddresses.Click
        VerifyAddresses()
    End Sub

    Private Sub cmdExpiringSOL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExpiringSOL.Click
        ExpiringSOL()
    End Sub

    Private Sub cmdGetMarked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetMarked.Click
        GetMarked()
    End Sub

    ''' <summary>
    ''' The account types of GroupBox1 apply to marked accounts only.
    ''' </summary>
    Private Sub rdoAccounts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAccounts.CheckedChanged
        For Each rdoType As Control In GroupBox1.Controls
            ' Only RadioButtons directly inside GroupBox1 are switched. The chosen type keeps its
            ' checked state while disabled, and GetMarked applies it only when rdoAccounts is
            ' checked.
            If TypeOf rdoType Is RadioButton Then rdoType.Enabled = rdoAccounts.Checked
        Next
    End Sub

    ''' <summary>
    ''' Builds lstReview (accounts with a review date, ReviewDate1 to ReviewDate10, of today or
    ''' before; with chkFutureReviews any date) and lstWIP (open accounts by the date last worked,
    ''' oldest first; with chkWithOutReviews only those with no review date). The user filter of
    ''' PopulateLists and, when set, the account-status filter apply.
    ''' </summary>
    Private Sub PopReviewWip()

        Dim strSQL As String
        Dim lngCount As Long
        Dim shoI As Short
        Dim strDate As String
        Dim strLine As String
        Dim strHeader As String
        Dim strAccount As String
        Dim blnAnyReview As Boolean
        Dim blnDue As Boolean
        Dim strDue As String

        lstReview.Items.Clear()
        lstWIP.Items.Clear()

        strSQL = "SELECT AccountNumber, JD_Agreement_Name, WhoAssigned, LastWorked"
        ' The ten pairs are added by number: ReviewDate1, ReviewDescription1 through ReviewDate10,
        ' ReviewDescription10. The loop below reads them back by the same built names.
        For shoI = 1 To 10
            strSQL = strSQL & ", ReviewDate" & shoI & ", ReviewDescription" & shoI
        Next
        ' A NULL flag counts as false, so an account is open unless Satisfied, Closed or Purged is
        ' true.
        strSQL = strSQL & " FROM Judgment WHERE (Satisfied = FALSE OR Satisfied IS NULL)"
        strSQL = strSQL & " AND (Closed = FALSE OR Closed IS NULL)"
        strSQL = strSQL & " AND (Purged = FALSE OR Purged IS NULL)"
        ' Text values are embedded with each single quote doubled, so O'Neil becomes 'O''Neil' and
        ' the quote stays inside the literal.
        If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND WhoAssigned = '" & Replace(m_strWhoAccount, "'", "''") & "'"
        ' The status condition needs both the flag and a non-empty label. cmdReviewReset_Click
        ' clears both.
        If m_shoDoReviewWip = 1 And lblAccountStatus.Text > "" Then strSQL = strSQL & " AND OtherStatus = '" & Replace(lblAccountStatus.Text, "'", "''") & "'"
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
        strSQL = strSQL & " ORDER BY LastWorked, AccountNumber;"
        ' OnlineSQL works on the field m_strSQL, so the finished statement is copied in and read
        ' back out around the call.
        If p_shoDataBase > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If
        m_daDataAdapterR = New OleDbDataAdapter(strSQL, ConnectionFor(p_shoDataBase))
        m_recSelectR.Clear()
        m_daDataAdapterR.Fill(m_recSelectR)

        For lngCount = 0 To m_recSelectR.Rows.Count - 1
            strAccount = Trim(m_recSelectR.Rows(lngCount).Item("AccountNumber").ToString)
            blnAnyReview = False
            For shoI = 1 To 10
                strDate = Trim(m_recSelectR.Rows(lngCount).Item("ReviewDate" & shoI).ToString)
                ' A value that does not parse as a date is skipped and does not count as a review.
                ' A blank cell gives "", which IsDate rejects.
                If IsDate(strDate) Then
                    blnAnyReview = True
                    ' Only the date part is compared, so a review dated today is due at any hour.
                    ' An account with ReviewDate2 yesterday and ReviewDate7 next month gives one
                    ' line, or two with chkFutureReviews checked; each due date is its own line.
                    blnDue = CDate(strDate).Date <= Today Or chkFutureReviews.Checked
                    If blnDue Then
                        strDue = CDate(strDate).ToShortDateString
                        ' Every column is padded or cut to a fixed width, then followed by three
                        ' spaces. A 25-character account number keeps its first 20. The headers
                        ' below use the same widths, so headings and lines share one layout.
                        strLine = Strings.Left(strAccount & Space(20), 20) & Space(3)
                        strLine = strLine & Strings.Left(Trim(m_recSelectR.Rows(lngCount).Item("JD_Agreement_Name").ToString) & Space(40), 40) & Space(3)
                        strLine = strLine & Strings.Left(strDue & Space(12), 12) & Space(3)
                        strLine = strLine & Trim(m_recSelectR.Rows(lngCount).Item("ReviewDescription" & shoI).ToString)
                        ' ListLine appends the hidden key and database number. ListKey recovers
                        ' them when the line is double-clicked or marked.
                        lstReview.Items.Add(ListLine(strLine, strAccount))
                    End If
                End If
            Next
            ' With chkWithOutReviews unchecked, every open account is listed. Checked, only
            ' accounts with no parseable review date are listed. Lines follow the query's
            ' LastWorked, AccountNumber order.
            If blnAnyReview = False Or chkWithOutReviews.Checked = False Then
                strDate = Trim(m_recSelectR.Rows(lngCount).Item("LastWorked").ToString)
                ' A LastWorked value that does not parse as a date is shown as its stored text.
                If IsDate(strDate) Then strDate = CDate(strDate).ToShortDateString
                strLine = Strings.Left(strAccount & Space(20), 20) & Space(3)
                strLine = strLine & Strings.Left(Trim(m_recSelectR.Rows(lngCount).Item("JD_Agreement_Name").ToString) & Space(40), 40) & Space(3)
                strLine = strLine & Strings.Left(Trim(m_recSelectR.Rows(lngCount).Item("WhoAssigned").ToString) & Space(16), 16) & Space(3)
                strLine = strLine & strDate
                lstWIP.Items.Add(ListLine(strLine, strAccount))
            End If
        Next

        strHeader = Strings.Left("Account" & Space(20), 20) & Space(3) & Strings.Left("Debtor Name" & Space(40), 40) & Space(3)
        lblReviewHead.Text = strHeader & Strings.Left("Review Date" & Space(12), 12) & Space(3) & "Description"
        lblWIPHead.Text = strHeader & Strings.Left("User" & Space(16), 16) & Space(3) & "Last Worked"
        ' The counters count lines, not accounts: an account with three due reviews adds three to
        ' the reviews count.
        lblReviewsDue.Text = lstReview.Items.Count
        lblWIPDue.Text = lstWIP.Items.Count

    End Sub

    ''' <summary>
    ''' Builds lstGarnishment: the active garnishments (Garnishments.ActiveGarnishment) of open
    ''' accounts, for the user filter PopulateLists sets in m_strWhoAccount/m_shoMyAccounts.
    ''' </summary>
    Private Sub PopGarnishment()

        ' After the first full build (m_shoPopDone not 0) the list is kept as it is. The exception
        ' is when the account screen was opened from it (p_strLastToDo "garnishment"), since that
        ' account may have changed.
        If Not (m_shoPopDone = 0 Or p_strLastToDo = "garnishment") Then Exit Sub

        Dim strSQL As String
        Dim lngCount As Long
        Dim strLine As String
        Dim strAccount As String

        lstGarnishment.Items.Clear()
        strSQL = "SELECT Garnishments.AccountNumber, Garnishments.DebtorName1, Garnishments.GarnisheeName,"
        strSQL = strSQL & " Garnishments.StartDate, Garnishments.EndDate, Judgment.WhoAssigned"
        ' The join matches both the account number and the OnlineID, so equal account numbers in
        ' two online companies are not paired.
        strSQL = strSQL & " FROM Garnishments INNER JOIN Judgment ON (Garnishments.AccountNumber = Judgment.AccountNumber)"
        strSQL = strSQL & " AND (Garnishments.OnlineID = Judgment.OnlineID)"
        strSQL = strSQL & " WHERE Garnishments.ActiveGarnishment = TRUE"
        strSQL = strSQL & " AND (Judgment.Satisfied = FALSE OR Judgment.Satisfied IS NULL)"
        strSQL = strSQL & " AND (Judgment.Closed = FALSE OR Judgment.Closed IS NULL)"
        strSQL = strSQL & " AND (Judgment.Purged = FALSE OR Judgment.Purged IS NULL)"
        If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND Judgment.WhoAssigned = '" & Replace(m_strWhoAccount, "'", "''") & "'"
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND Judgment.OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
        strSQL = strSQL & " ORDER BY Garnishments.AccountNumber;"
        If p_shoDataBase > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If
        m_daDataAdapterA = New OleDbDataAdapter(strSQL, ConnectionFor(p_shoDataBase))
        m_recSelectA.Clear()
        m_daDataAdapterA.Fill(m_recSelectA)
        For lngCount = 0 To m_recSelectA.Rows.Count - 1
            strAccount = Trim(m_recSelectA.Rows(lngCount).Item("AccountNumber").ToString)
            strLine = Strings.Left(strAccount & Space(20), 20) & Space(3)
            strLine = strLine & Strings.Left(Trim(m_recSelectA.Rows(lngCount).Item("DebtorName1").ToString) & Space(35), 35) & Space(3)
            strLine = strLine & Strings.Left(Trim(m_recSelectA.Rows(lngCount).Item("GarnisheeName").ToString) & Space(35), 35) & Space(3)
            strLine = strLine & Strings.Left(Trim(m_recSelectA.Rows(lngCount).Item("WhoAssigned").ToString) & Space(16), 16) & Space(3)
            ' ShortDate formats the start date when it parses and otherwise shows the trimmed
            ' stored text.
            strLine = strLine & ShortDate(m_recSelectA.Rows(lngCount).Item("StartDate").ToString)
            lstGarnishment.Items.Add(ListLine(strLine, strAccount))
        Next
        lblGarnishmentHead.Text = Strings.Left("Account" & Space(20), 20) & Space(3) & Strings.Left("Debtor Name" & Space(35), 35) & Space(3) &
            Strings.Left("Garnishee" & Space(35), 35) & Space(3) & Strings.Left("User" & Space(16), 16) & Space(3) & "Start Date"

    End Sub

    ''' <summary>
    ''' Lists the records this user marked: accounts (of the type chosen in GroupBox1), debtors or
    ''' creditors, as chosen in GroupBox2.
    ''' </summary>
    Private Sub GetMarked()

        Dim strSQL As String
        Dim strKeyColumn As String
        Dim lngCount As Long
        Dim strLine As String
        Dim strKey As String
        Dim lblHead As Label

        ' Debtors and creditors are keyed by IdNumber and accounts by AccountNumber. strKeyColumn
        ' both orders the rows and names the key each line carries.
        If rdoDebtors.Checked Then
            strSQL = "SELECT IdNumber, D_LAST_NAME, D_FIRST_NAME, D_ADDRESS, D_CITY FROM Debtors"
            strKeyColumn = "IdNumber"
            lblHead = lblMarkedDebtorHead
            lblHead.Text = Strings.Left("Debtor Name" & Space(45), 45) & Space(3) & "Address"
        ElseIf rdoCreditors.Checked Then
            strSQL = "SELECT IdNumber, C_CreditorsIDName, C_PrimaryAddress1, C_PrimaryCity FROM Creditors"
            strKeyColumn = "IdNumber"
            lblHead = lblMarkedCreditorHead
            lblHead.Text = Strings.Left("Creditor Name" & Space(45), 45) & Space(3) & "Address"
        Else
            ' With neither debtors nor creditors chosen, accounts are forced on so the
            ' account-type conditions below apply.
            rdoAccounts.Checked = True
            strSQL = "SELECT AccountNumber, JD_Agreement_Name, JC_Agreement_Name FROM Judgment"
            strKeyColumn = "AccountNumber"
            lblHead = lblMarkedAccountHead
            lblHead.Text = Strings.Left("Account" & Space(20), 20) & Space(3) & Strings.Left("Debtor Name" & Space(40), 40) & Space(3) & "Creditor Name"
        End If
        ' Only records marked by the current user of the chosen database are listed.
        strSQL = strSQL & " WHERE Marked = TRUE AND WhoMarked = '" & Replace(p_strUserID(p_shoDataBase), "'", "''") & "'"
        If rdoAccounts.Checked Then
            ' Each checked type adds its own condition. With none of them checked, no type
            ' condition is added and every marked account of this user is listed.
            If rdoJudgments.Checked Then strSQL = strSQL & " AND Judgment = TRUE"
            If rdoCollections.Checked Then strSQL = strSQL & " AND Collection = TRUE"
            If rdoSolicitations.Checked Then strSQL = strSQL & " AND Solicitation = TRUE"
            If rdoPendingBKs.Checked Then strSQL = strSQL & " AND PendingBK = TRUE"
            If rdoPendingJudgments.Checked Then strSQL = strSQL & " AND PendingJudgment = TRUE"
            If rdoAssigned.Checked Then strSQL = strSQL & " AND Assigned = TRUE"
            If rdoSatisfied.Checked Then strSQL = strSQL & " AND Satisfied = TRUE"
            If rdoPurged.Checked Then strSQL = strSQL & " AND Purged = TRUE"
            If rdoClosed.Checked Then strSQL = strSQL & " AND Closed = TRUE"
            If rdoContractsOut.Checked Then strSQL = strSQL & " AND ContractsOut = TRUE"
        End If
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
        strSQL = strSQL & " ORDER BY " & strKeyColumn & ";"
        If p_shoDataBase > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If
        m_daDataAdapterM = New OleDbDataAdapter(strSQL, ConnectionFor(p_shoDataBase))
        ' A fresh table is made instead of clearing the old one. The three kinds select different
        ' columns, and Fill on a reused table would keep the previous kind's columns.
        m_recSelectM = New DataTable
        m_daDataAdapterM.Fill(m_recSelectM)

        lstMarked.Items.Clear()
        For lngCount = 0 To m_recSelectM.Rows.Count - 1
            With m_recSelectM.Rows(lngCount)
                strKey = Trim(.Item(strKeyColumn).ToString)
                If rdoDebtors.Checked Then
                    strLine = Trim(.Item("D_LAST_NAME").ToString)
                    ' The comma goes in only when both names are present: "Smith" and "Ann" give
                    ' "Smith, Ann", and a blank first name gives "Smith".
                    If strLine > "" And Trim(.Item("D_FIRST_NAME").ToString) > "" Then strLine = strLine & ", "
                    strLine = Strings.Left(strLine & Trim(.Item("D_FIRST_NAME").ToString) & Space(45), 45) & Space(3)
                    strLine = strLine & Trim(.Item("D_ADDRESS").ToString) & " " & Trim(.Item("D_CITY").ToString)
                ElseIf rdoCreditors.Checked Then
                    strLine = Strings.Left(Trim(.Item("C_CreditorsIDName").ToString) & Space(45), 45) & Space(3)
                    strLine = strLine & Trim(.Item("C_PrimaryAddress1").ToString) & " " & Trim(.Item("C_PrimaryCity").ToString)
                Else
                    strLine = Strings.Left(strKey & Space(20), 20) & Space(3)
                    strLine = strLine & Strings.Left(Trim(.Item("JD_Agreement_Name").ToString) & Space(40), 40) & Space(3)
                    strLine = strLine & Trim(.Item("JC_Agreement_Name").ToString)
                End If
            End With
            lstMarked.Items.Add(ListLine(strLine, strKey))
        Next
        ShowList(lstMarked, lblHead, "Marked Records")

    End Sub

    ''' <summary>
    ''' A list line as PopulateLists builds them: the visible text, then "#" and the key, then
    ''' "####" and the OnlineID and "#####" and the database number.
    ''' </summary>
    Private Function ListLine(ByVal strText As String, ByVal strKey As String) As String
        ' With key "A-1001", OnlineID "OID7" and database 2, the text is followed by 200 spaces,
        ' "#A-1001", 50 spaces, then "####OID7#####2". The line keeps the database chosen when it
        ' was built, whatever database is chosen when it is clicked.
        Return strText & Space(200) & "#" & strKey & Space(50) & "####" & p_strOnlineID(p_shoDataBase) & "#####" & Trim(CStr(p_shoDataBase))
    End Function

    Private Function ShortDate(ByVal strDate As String) As String
        ' A value that does not parse as a date, including a blank, comes back trimmed and
        ' otherwise unchanged.
        If IsDate(strDate) Then Return CDate(strDate).ToShortDateString
        Return Trim(strDate)
    End Function

    ''' <summary>
    ''' The key of a list line and its database number, read from the right (an address before the
    ''' key may hold a "#"). Lines without a key (the county headings and blank rows of the
    ''' possible debtor exams) give "".
    ''' </summary>
    Private Function ListKey(ByVal strItem As String, ByRef shoDB As Short) As String
        Dim intPos As Integer
        shoDB = 0
        ' A line carrying this marker string is a heading or spacer row and yields no key.
        If InStr(strItem, "#gomerisagoodboy") > 0 Then Return ""
        ' "#####" is searched first because "####" also matches inside it. Tracing "...#A-1001
        ' ...####OID7#####2": the last "#####" gives database 2; cutting there and at the last
        ' "####" drops the OnlineID; text after the last "#" is " A-1001…", trimmed to "A-1001".
        intPos = InStrRev(strItem, "#####")
        If intPos = 0 Then Return ""
        ' Val reads only leading digits. A missing or non-numeric number gives 0, which the
        ' callers treat as unusable.
        shoDB = Val(Mid(strItem, intPos + 5))
        strItem = Microsoft.VisualBasic.Left(strItem, intPos - 1)
        intPos = InStrRev(strItem, "####")
        If intPos = 0 Then Return ""
        strItem = Microsoft.VisualBasic.Left(strItem, intPos - 1)
        intPos = InStrRev(strItem, "#")
        If intPos = 0 Then Return ""
        Return Trim(Mid(strItem, intPos + 1))
    End Function

    ''' <summary>
    ''' Opens the account of a list line: debtor-keyed lists (possible garnishments, verify
    ''' addresses, marked debtors) open the debtor's first account, marked creditors the first
    ''' account of the creditor. p_strLastToDo names the list, which PopulateLists rebuilds and
    ''' shows again when the account screen closes.
    ''' </summary>
    Private Sub Lists_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstLatePayments.MouseDoubleClick, lstReview.MouseDoubleClick, lstWIP.MouseDoubleClick, lstGarnishment.MouseDoubleClick, lstPossGarnishments.MouseDoubleClick, lstDebtorExams.MouseDoubleClick, lstPossDebtorExams.MouseDoubleClick, lstExpiringAgreements.MouseDoubleClick, lstVerifyAddresses.MouseDoubleClick, lstContractsOut.MouseDoubleClick, lstExpiringSOL.MouseDoubleClick, lstMarked.MouseDoubleClick

        Dim lstList As ListBox = CType(sender, ListBox)
        Dim shoDB As Short
        Dim strKey As String
        Dim strToDo As String = ""

        If lstList.SelectedIndex < 0 Then Exit Sub
        strKey = ListKey(CStr(lstList.SelectedItem), shoDB)
        ' A line without a key, or without a database number of at least 1, does nothing.
        If strKey = "" Or shoDB < 1 Then Exit Sub

        If lstList Is lstLatePayments Then strToDo = "latepayments"
        If lstList Is lstReview Then strToDo = "review"
        If lstList Is lstWIP Then strToDo = "wip"
        If lstList Is lstGarnishment Then strToDo = "garnishment"
        If lstList Is lstPossGarnishments Then strToDo = "possgarnishments"
        If lstList Is lstDebtorExams Then strToDo = "debtorexams"
        If lstList Is lstPossDebtorExams Then strToDo = "possdebtorexams"
        If lstList Is lstExpiringAgreements Then strToDo = "expiringagreements"
        If lstList Is lstVerifyAddresses Then strToDo = "verifyaddresses"
        If lstList Is lstContractsOut Then strToDo = "contractsout"
        If lstList Is lstExpiringSOL Then strToDo = "expiringsol"
        If lstList Is lstMarked Then
            strToDo = "account"
            If rdoDebtors.Checked Then strToDo = "debtor"
            If rdoCreditors.Checked Then strToDo = "creditor"
        End If

        ' These four lists carry a debtor or creditor ID rather than an account number, so the ID
        ' is turned into an account before opening.
        If strToDo = "possgarnishments" Or strToDo = "verifyaddresses" Or strToDo = "debtor" Or strToDo = "creditor" Then
            If strToDo = "creditor" Then
                FillTable("SELECT AccountNumber FROM Judgment WHERE CreditorID = ?" & If(p_shoDataBase > 1, " AND OnlineID = ?", "") & " ORDER BY AccountNumber;", m_recSelect1, strKey)
            Else
                FillTable("SELECT AccountNumber FROM DebtorIndex WHERE IdNumber = ?" & If(p_shoDataBase > 1, " AND OnlineID = ?", "") & " ORDER BY AccountNumber;", m_recSelect1, strKey)
            End If
            ' A debtor or creditor with no account opens nothing. With several accounts, the
            ' lowest AccountNumber is opened.
            If m_recSelect1.Rows.Count = 0 Then Exit Sub
            strKey = Trim(m_recSelect1.Rows(0).Item("AccountNumber").ToString)
        End If

        ' The account screen reads these shared values. p_shoDataBase switches to the line's own
        ' database, and later work on this screen uses that database too.
        p_strAccountNumber = strKey
        p_shoDataBase = shoDB
        p_shoIsNew = 0
        p_strLastToDo = strToDo
        OpenAccount()

    End Sub

    ''' <summary>
    ''' Shows the account screen over the to-do list, which stays open and is built again when the
    ''' account screen closes (txtPopChange). Any exception while showing it is taken for a missing
    ''' report runtime, as on the needed-searches screen.
    ''' </summary>
    Private Sub OpenAccount()
        Try
            ShowAccount()
        Catch ex As Exception
            MsgBox("There is a problem loading Crystal Reports. DraraFen will direct you to a Crystal Report Runtime download. " & "Select ‘Run’ if it is one of the options given. If not, select ‘Save’ and save the " & "CRRuntime_12_2_mlb.exe file on your computer where you can find it (like on your desktop). " & "After the download is complete, run the program from the saved location. If you get this error more than once, " & "please contact: " & " support@softwarevendor.example", MsgBoxStyle.Information)
            ' The download link opens through the shell. After the user confirms the install, the
            ' account screen is tried once more. A second failure ends in the message below, with
            ' the to-do screen still open.
            Try
                System.Diagnostics.Process.Start("https://www.softwarevendor.example/downloads/CRRuntime_12_2_mlb.exe")
                MsgBox("Click 'OK' AFTER the Crystal Reports Runtime download and install is complete!", MsgBoxStyle.Information)
                ShowAccount()
            Catch ex2 As Exception
                MsgBox("There was an error starting the Crystal Report Runtime download. Go to https://www.softwarevendor.example/software.html and attempt to run the Crystal Reports Runtime download from there. DraraFen will not close!", MsgBoxStyle.Critical)
            End Try
        End Try
    End Sub

    Private Sub ShowAccount()
        ' Removing before adding leaves exactly one subscription however often the account screen
        ' is shown, so one close causes one rebuild.
        RemoveHandler frmRPAccount.FormClosed, AddressOf Account_FormClosed
        AddHandler frmRPAccount.FormClosed, AddressOf Account_FormClosed
        frmRPAccount.Show()
    End Sub

    Private Sub Account_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        ' The handler detaches itself, so a later close of the same form instance does not refresh
        ' this screen again.
        RemoveHandler CType(sender, Form).FormClosed, AddressOf Account_FormClosed
        ' Tick counts differ on every close, so the text always changes and
        ' txtPopChange_TextChanged always fires. A disposed screen, or one whose open flag is not
        ' 1, is left alone.
        If p_shoOpenfrmToDoList = 1 And Not Me.IsDisposed Then txtPopChange.Text = CStr(Now.Ticks)
    End Sub

#End Region

#Region "Marking"

    ''' <summary>
    ''' Marks for this user (Marked, WhoMarked) every debtor of the list on show: the debtors of
    ''' each listed account, or the listed debtor itself. cmdMarkCancel stops the run.
    ''' </summary>
    Private Sub cmdMarkAllDebtors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMarkAllDebtors.Click

        Dim lstList As ListBox = Nothing
        Dim shoDB As Short
        Dim strKey As String
        Dim intItem As Integer
        Dim lngCount As Long
        Dim blnDebtorKey As Boolean

        ' lstMarked is not in this set, so marking never runs over marked records. ShowList leaves
        ' at most one of these lists visible.
        For Each lstOne As ListBox In {lstReview, lstWIP, lstGarnishment, lstPossGarnishments, lstLatePayments, lstDebtorExams,
                                      lstPossDebtorExams, lstVerifyAddresses, lstExpiringSOL, lstExpiringAgreements, lstContractsOut}
            If lstOne.Visible Then lstList = lstOne
        Next
        If lstList Is Nothing OrElse lstList.Items.Count = 0 Then Exit Sub
        ' Possible-garnishment and verify-address lines carry a debtor ID. Every other list
        ' carries an account number, whose debtors are looked up in DebtorIndex.
        blnDebtorKey = lstList Is lstPossGarnishments Or lstList Is lstVerifyAddresses

        m_shoCancelMark = 0
        DisableButtons()
        cmdMarkCancel.Visible = True
        ' The controls are disabled for the run, except cmdMarkCancel, which is enabled again here
        ' so the run can be stopped.
        cmdMarkCancel.Enabled = True
        Label12.Visible = True

        For intItem = 0 To lstList.Items.Count - 1
            Label12.Text = "Record " & (intItem + 1) & "  of  " & lstList.Items.Count
            ' DoEvents repaints the counter and lets a click on cmdMarkCancel set m_shoCancelMark
            ' before the next record. Records already marked stay marked.
            System.Windows.Forms.Application.DoEvents()
            If m_shoCancelMark = 1 Then Exit For
            strKey = ListKey(CStr(lstList.Items(intItem)), shoDB)
            If strKey > "" Then
                m_recSelect2.Clear()
                If blnDebtorKey Then
                    ' For a debtor key, the table is rebuilt with one IdNumber column and one row.
                    ' The marking loop then reads both cases the same way.
                    m_recSelect2.Columns.Clear()
                    m_recSelect2.Columns.Add("IdNumber")
                    m_recSelect2.Rows.Add(strKey)
                Else
                    ' An account with two debtors in DebtorIndex marks both. A debtor on three
                    ' listed accounts is marked three times, each time with the same values.
                    FillTable("SELECT IdNumber FROM DebtorIndex WHERE AccountNumber = ?" & If(p_shoDataBase > 1, " AND OnlineID = ?", "") & ";", m_recSelect2, strKey)
                End If
                For lngCount = 0 To m_recSelect2.Rows.Count - 1
                    MarkDebtor(Trim(m_recSelect2.Rows(lngCount).Item("IdNumber").ToString))
                Next
            End If
        Next

        cmdMarkCancel.Visible = False
        Label12.Visible = False
        EnableButtons()

    End Sub

    Private Sub MarkDebtor(ByVal strID As String)
        Dim cmdMark As OleDbCommand
        Select Case p_shoDataBase
            ' Each online database has its own command. ConnectionFor below is called only to open
            ' the matching connection; its return value is not used.
            Case 2 : cmdMark = m_commandDB2
            Case 3 : cmdMark = m_commandDB3
            Case 4 : cmdMark = m_commandDB4
            Case 5 : cmdMark = m_commandDB5
            Case Else : cmdMark = m_command
        End Select
        ConnectionFor(p_shoDataBase)
        ' For online databases OnlineSQL turns "= TRUE" into "= 'TRUE'". The "?" placeholders pass
        ' through untouched.
        cmdMark.CommandText = "UPDATE Debtors SET Marked = TRUE, WhoMarked = ? WHERE IdNumber = ?" & If(p_shoDataBase > 1, " AND OnlineID = ?", "") & ";"
        If p_shoDataBase > 1 Then
            m_strSQL = cmdMark.CommandText
            OnlineSQL()
            cmdMark.CommandText = m_strSQL
        End If
        ' OleDb binds "?" by position, so the values are added as WhoMarked, IdNumber, then
        ' OnlineID to match the statement. They are cleared afterwards so the shared command
        ' carries none into its next use.
        cmdMark.Parameters.Clear()
        cmdMark.Parameters.AddWithValue("WhoMarked", p_strUserID(p_shoDataBase) & "")
        cmdMark.Parameters.AddWithValue("IdNumber", strID)
        If p_shoDataBase > 1 Then cmdMark.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")
        cmdMark.ExecuteNonQuery()
        cmdMark.Parameters.Clear()
        ' With p_shoUseBK 1, a mark on the local database is also written to the backup through
        ' m_command1, with the same values and no OnlineID condition.
        If p_shoDataBase = 1 And p_shoUseBK = 1 Then
            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
            m_command1.CommandText = "UPDATE Debtors SET Marked = TRUE, WhoMarked = ? WHERE IdNumber = ?;"
            m_command1.Parameters.Clear()
            m_command1.Parameters.AddWithValue("WhoMarked", p_strUserID(p_shoDataBase) & "")
            m_command1.Parameters.AddWithValue("IdNumber", strID)
            m_command1.ExecuteNonQuery()
            m_command1.Parameters.Clear()
        End If
    End Sub

    Private Sub cmdMarkCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMarkCancel.Click
        m_shoCancelMark = 1
    End Sub

#End Region

#Region "Verify addresses"

    ''' <summary>
    ''' The debtors of the verify-addresses list, each once (a debtor of several accounts is listed
    ''' for each).
    ''' </summary>
    Private Function VerifyDebtors() As List(Of String)
        Dim lstIDs As New List(Of String)
        Dim shoDB As Short
        Dim strID As String
        For Each objItem As Object In lstVerifyAddresses.Items
            strID = ListKey(CStr(objItem), shoDB)
            ' A debtor listed for accounts A1 and A2 appears once, at its first position. Lines
            ' without a key are skipped.
            If strID > "" And Not lstIDs.Contains(strID) Then lstIDs.Add(strID)
        Next
        Return lstIDs
    End Function

    ''' <summary>
    ''' Stages the mailing name and address of each debtor due for an address check in W's Debtors
    ''' table, where the verify letters' merge reads them.
    ''' </summary>
    Private Sub cmdGetData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetData.Click

        Cursor.Current = Cursors.WaitCursor
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then GetConnectionW()
        m_commandW.Parameters.Clear()
        ' The staging table is emptied first, so after a run it holds only the debtors of the
        ' current list.
        m_commandW.CommandText = "DELETE Debtors.* FROM Debtors;"
        m_commandW.ExecuteNonQuery()

        For Each strID As String In VerifyDebtors()
            ' Each debtor is read from the chosen database. An ID with no Debtors row there is
            ' skipped and not staged.
            FillTable("SELECT D_MAILNAME, D_ADDRESS, D_CITY, D_State, D_Zip FROM Debtors WHERE IdNumber = ?" & If(p_shoDataBase > 1, " AND OnlineID = ?", "") & ";", m_recSelectW, strID)
            If m_recSelectW.Rows.Count > 0 Then
                m_strD_MAILNAME = Trim(m_recSelectW.Rows(0).Item("D_MAILNAME").ToString)
                m_strD_ADDRESS = Trim(m_recSelectW.Rows(0).Item("D_ADDRESS").ToString)
                m_strD_CITY = Trim(m_recSelectW.Rows(0).Item("D_CITY").ToString)
                m_strD_State = Trim(m_recSelectW.Rows(0).Item("D_State").ToString)
                m_strD_Zip = Trim(m_recSelectW.Rows(0).Item("D_Zip").ToString)
                m_commandW.CommandText = "INSERT INTO Debtors (IdNumber, OnlineID, D_MAILNAME, D_ADDRESS, D_CITY, D_State, D_Zip) VALUES (?, ?, ?, ?, ?, ?, ?);"
                m_commandW.Parameters.Clear()
                ' The placeholders are filled in column order: IdNumber, OnlineID, D_MAILNAME,
                ' D_ADDRESS, D_CITY, D_State, D_Zip.
                m_commandW.Parameters.AddWithValue("IdNumber", strID)
                m_commandW.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")
                m_commandW.Parameters.AddWithValue("D_MAILNAME", m_strD_MAILNAME)
                m_commandW.Parameters.AddWithValue("D_ADDRESS", m_strD_ADDRESS)
                m_commandW.Parameters.AddWithValue("D_CITY", m_strD_CITY)
                m_commandW.Parameters.AddWithValue("D_State", m_strD_State)
                m_commandW.Parameters.AddWithValue("D_Zip", m_strD_Zip)
                m_commandW.ExecuteNonQuery()
                m_commandW.Parameters.Clear()
            End If
        Next
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' "Update Address Dates on Close": the debtors still listed for an address check get today as
    ''' their address verified date when the screen closes.
    ''' </summary>
    Private Sub frmToDoList_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Nothing is written unless the leave option is on and the lists were built. The list's
        ' contents at closing decide which debtors get today's date.
        If m_shoChange <> 1 Or m_shoPopDone = 0 Then Exit Sub
        For Each strID As String In VerifyDebtors()
            ' TableUpdate adds the OnlineID condition for online databases and repeats the write
            ' on the backup when the local database uses one.
            TableUpdate("UPDATE Debtors SET Address_Verified_Date = ? WHERE IdNumber = ?", CStr(Today), strID)
        Next
    End Sub

#End Region

#Region "Printing"

    Private Sub cmdPrintRegularPaper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintRegularPaper.Click
        PrintLetters(1)
    End Sub

    Private Sub cmdPrintPerforatedPaper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintPerforatedPaper.Click
        PrintLetters(2)
    End Sub

    Private Sub cmdPrintOtherPaper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintOtherPaper.Click
        PrintLetters(3)
    End Sub

    Private Sub cmdPrintE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintE.Click
        PrintAddresses(p_strDocsPath & "Envelopes.rpt")
    End Sub

    Private Sub cmdPrintL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintL.Click
        PrintAddresses(p_strDocsPath & "Labels.rpt")
    End Sub

    ''' <summary>
    ''' The due letters (PrintDate on or before TodayDate, not yet printed this session, no mail
    ''' merge insert) of one paper type, each kind (Type and LetterNumber) once.
    ''' </summary>
    Private Function DueLetters(ByVal shoPaper As Short) As DataTable
        Dim strSQL As String
        ' DISTINCT leaves one row per Type and LetterNumber, so each kind of letter prints once
        ' however many accounts it covers.
        strSQL = "SELECT DISTINCT Type, LetterNumber FROM LetterTable WHERE PrintDate <= TodayDate"
        ' Paper 0 adds no paper condition; PrintAddresses uses it to cover every paper. PaperType
        ' is compared as text, such as '2'.
        If shoPaper > 0 Then strSQL = strSQL & " AND PaperType = '" & shoPaper & "'"
        strSQL = strSQL & " AND (PrintTag = '' OR PrintTag IS NULL)"
        strSQL = strSQL & " AND (MMInsert = '' OR MMInsert IS NULL)"
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = ?"
        FillTable(strSQL & " ORDER BY Type, LetterNumber;", m_recSelectPrint)
        ' The returned table is the shared m_recSelectPrint, which the next FillTable on it
        ' clears. A caller that must keep the rows copies them.
        Return m_recSelectPrint
    End Function

    ''' <summary>
    ''' Runs one statement (LetterTable, Debtors) on the chosen database and the backup for the local
    ''' one; for an online database the OnlineID condition is added.
    ''' </summary>
    Private Sub TableUpdate(ByVal strSQL As String, ByVal ParamArray aryValues() As Object)
        Dim cmdLetter As OleDbCommand
        Select Case p_shoDataBase
            Case 2 : cmdLetter = m_commandDB2
            Case 3 : cmdLetter = m_commandDB3
            Case 4 : cmdLetter = m_commandDB4
            Case 5 : cmdLetter = m_commandDB5
            Case Else : cmdLetter = m_command
        End Select
        ConnectionFor(p_shoDataBase)
        ' The OnlineID condition is joined with " AND", so each statement passed in must end in a
        ' WHERE clause; every call in this code does.
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = ?"
        ' The backup command joins the run only when the local database is chosen and p_shoUseBK
        ' is 1. Its connection is opened on demand.
        For Each cmdRun As OleDbCommand In If(p_shoDataBase = 1 And p_shoUseBK = 1, {cmdLetter, m_command1}, {cmdLetter})
            If cmdRun Is m_command1 And (m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken) Then GetConnection1()
            cmdRun.CommandText = strSQL & ";"
            cmdRun.Parameters.Clear()
            ' Values bind to "?" in the order given, with the OnlineID last to match the condition
            ' appended above.
            For Each objValue As Object In aryValues
                cmdRun.Parameters.AddWithValue("Value", objValue)
            Next
            If p_shoDataBase > 1 Then cmdRun.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")
            cmdRun.ExecuteNonQuery()
            cmdRun.Parameters.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Prints the due letters of one paper type (1 regular, 2 perforated, 3 other): for each kind
    ''' of letter its rows are tagged, its report (the letter preferences' path and copies, slots
    ''' as GetLetterTypes fills them) goes to the printer chosen in the print dialog, and the rows
    ''' are stamped printed (PrintTag, cleared again by GetLetterTypes when the screen is next
    ''' opened). The old default printer is put back in ExitPrint.
    ''' </summary>
    Private Sub PrintLetters(ByVal shoPaper As Short)

        Dim lngCount As Long
        Dim strType As String
        Dim shoNumber As Short
        Dim shoSlot As Short
        Dim intCopies As Integer
        Dim recDue As DataTable

        m_shoCancel = 0
        ' GetLetterTypes refreshes the report paths and copy counts in m_strPathFile and
        ' m_strCopies before the due letters are read.
        GetLetterTypes()
        ' The copy keeps the loop's rows fixed, because m_recSelectPrint is refilled by the count
        ' query after the loop.
        recDue = DueLetters(shoPaper).Copy
        If recDue.Rows.Count = 0 Then
            MsgBox("There are no letters to print on this paper.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The chosen printer is made the Windows default through WScript.Network before anything
        ' prints. Cancelling the dialog returns before the default changes.
        Dim objNetwork As Object = CreateObject("WScript.Network")
        If PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        objNetwork.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)

        DisableButtons()
        ProgressBar2.Minimum = 0
        ProgressBar2.Maximum = recDue.Rows.Count
        ProgressBar2.Value = 0
        Panel2.Visible = True
        Panel2.BringToFront()
        cmdCancel.Enabled = True
        Timer4.Enabled = True
        Cursor.Current = Cursors.WaitCursor

        For lngCount = 0 To recDue.Rows.Count - 1
            System.Windows.Forms.Application.DoEvents()
            If m_shoCancel = 1 Then Exit For
            strType = UCase(Trim(recDue.Rows(lngCount).Item("Type").ToString))
            shoNumber = Val(recDue.Rows(lngCount).Item("LetterNumber").ToString)
            shoSlot = 0
            ' Slots come from type and number: J1–J12 map to 1–12, C1–C12 to 13–24, S2–S11 to
            ' 26–35 (C3 gives 15, S2 gives 26). Any other kind gets slot 0. Slot 0 and a slot with
            ' no report path are skipped, and their rows stay due.
            If strType = "J" And shoNumber >= 1 And shoNumber <= 12 Then shoSlot = shoNumber
            If strType = "C" And shoNumber >= 1 And shoNumber <= 12 Then shoSlot = shoNumber + 12
            If strType = "S" And shoNumber >= 2 And shoNumber <= 11 Then shoSlot = shoNumber + 24
            If shoSlot > 0 AndAlso m_strPathFile(shoSlot) > "" Then
                ' Tagged 'X' marks only the still-due rows of this kind on this paper.
                TableUpdate("UPDATE LetterTable SET Tagged = 'X' WHERE PrintDate <= TodayDate AND PaperType = ? AND Type = ? AND LetterNumber = ?" &
                                  " AND (PrintTag = '' OR PrintTag IS NULL) AND (MMInsert = '' OR MMInsert IS NULL)", CStr(shoPaper), strType, CStr(shoNumber))
                ' Val of a blank or non-number gives 0, which is printed as one copy.
                intCopies = Val(m_strCopies(shoSlot))
                If intCopies = 0 Then intCopies = 1
                Try
                    reportDocument1.FileName = m_strPathFile(shoSlot)
                    reportDocument1.PrintToPrinter(intCopies, True, 0, 0)
                    ' On success the tagged rows become printed (PrintTag) and are untagged, so
                    ' DueLetters no longer returns them. On failure only the tag is removed, and
                    ' the rows stay due for another run.
                    TableUpdate("UPDATE LetterTable SET PrintTag = 'X', Tagged = '' WHERE Tagged = 'X'")
                Catch ex As Exception
                    TableUpdate("UPDATE LetterTable SET Tagged = '' WHERE Tagged = 'X'")
                    MsgBox("You have an invalid path: " & m_strPathFile(shoSlot), MsgBoxStyle.Critical)
                End Try
            End If
            ' The bar advances one step per kind of letter, printed or skipped.
            ProgressBar2.Value = lngCount + 1
        Next

        ' The paper's count is what is left to print (GetLetterTypes counts once per opening).
        FillTable("SELECT AccountNumber FROM LetterTable WHERE PrintDate <= TodayDate AND PaperType = '" & shoPaper & "'" &
                  " AND (PrintTag = '' OR PrintTag IS NULL) AND (MMInsert = '' OR MMInsert IS NULL)" & If(p_shoDataBase > 1, " AND OnlineID = ?", "") & ";", m_recSelectPrint)
        ' With 30 rows due on perforated paper and one kind of 12 printed, lblPerforatedPaper
        ' shows 18.
        Select Case shoPaper
            Case 1 : lblRegularPaper.Text = m_recSelectPrint.Rows.Count
            Case 2 : lblPerforatedPaper.Text = m_recSelectPrint.Rows.Count
            Case 3 : lblOtherPaper.Text = m_recSelectPrint.Rows.Count
        End Select
        ' Zero makes ExitPrint put back the previous default printer.
        m_shoFromLetterType = 0
        ExitPrint()

    End Sub

    ''' <summary>
    ''' Prints the envelope or label report for the due letters (every paper type): their rows are
    ''' tagged for the report and untagged after it.
    ''' </summary>
    Private Sub PrintAddresses(ByVal strReport As String)

        m_shoCancel = 0
        GetLetterTypes()
        ' A due letter on any paper is enough to start the run.
        If DueLetters(0).Rows.Count = 0 Then
            MsgBox("There are no letters to print on this paper.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim objNetwork As Object = CreateObject("WScript.Network")
        If PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        objNetwork.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)

        DisableButtons()
        Panel2.Visible = True
        Panel2.BringToFront()
        Timer4.Enabled = True
        ' Every due row of every paper is tagged at once, and the report prints a single copy.
        TableUpdate("UPDATE LetterTable SET Tagged = 'X' WHERE PrintDate <= TodayDate AND (PrintTag = '' OR PrintTag IS NULL) AND (MMInsert = '' OR MMInsert IS NULL)")
        Try
            reportDocument1.FileName = strReport
            reportDocument1.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception
            MsgBox("You have an invalid path: " & strReport, MsgBoxStyle.Critical)
        End Try
        ' The tag is removed whether or not the report printed, and no PrintTag is set. These
        ' letters therefore stay due for the letter runs.
        TableUpdate("UPDATE LetterTable SET Tagged = '' WHERE Tagged = 'X'")
        m_shoFromLetterType = 0
        ExitPrint()

    End Sub

    ''' <summary>
    ''' Ends a print run or a cancelled letter load: the progress panels and Timer4 stop, the
    ''' buttons come back and the default printer is set back to the one in use when the screen
    ''' opened.
    ''' </summary>
    Private Sub ExitPrint()
        Panel2.Visible = False
        Panel3.Visible = False
        Timer4.Enabled = False
        EnableButtons()
        m_shoCancel = 0
        Cursor.Current = Cursors.Default
        ' The printer is put back only when the old printer is known and m_shoFromLetterType is 0.
        ' The flag is reset afterwards, so the next run restores by default.
        If m_shoFromLetterType = 0 And m_strOldPrinter > "" Then
            Dim objNetwork As Object = CreateObject("WScript.Network")
            objNetwork.SetDefaultPrinter(m_strOldPrinter)
        End If
        m_shoFromLetterType = 0
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        m_shoCancel = 1
    End Sub

    ''' <summary>
    ''' Keeps the print panel's bar moving while a report prints.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' A full bar starts again from its minimum, so the bar keeps moving for as long as Timer4
        ' runs.
        If ProgressBar2.Value < ProgressBar2.Maximum Then
            ProgressBar2.PerformStep()
        Else
            ProgressBar2.Value = ProgressBar2.Minimum
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' Every button and list is disabled while the lists are built or letters print.
    ''' </summary>
    Private Sub DisableButtons()
        For Each ctlOne As Control In Me.Controls
            ' Only direct children of the form, and of GroupBox2 below, are reached. Controls
            ' nested in other containers keep their state.
            If TypeOf ctlOne Is Button Or TypeOf ctlOne Is ListBox Or TypeOf ctlOne Is ComboBox Then ctlOne.Enabled = False
        Next
        For Each ctlOne As Control In GroupBox2.Controls
            ctlOne.Enabled = False
        Next
    End Sub

    Private Sub EnableButtons()
        For Each ctlOne As Control In Me.Controls
            If TypeOf ctlOne Is Button Or TypeOf ctlOne Is ListBox Or TypeOf ctlOne Is ComboBox Then ctlOne.Enabled = True
        Next
        For Each ctlOne As Control In GroupBox2.Controls
            ctlOne.Enabled = True
        Next
        ' The admin checkboxes are enabled again only for an admin of the current database.
        If p_shoIsAdmin(p_shoDataBase) = 1 Then
            chkAdmin.Enabled = True
            chkDefault.Enabled = True
        End If
        chkFutureReviews.Visible = True
        cmdReset2.Visible = True
        Panel3.Visible = False
    End Sub

    Private Sub CommandButtons_MouseMove(ByVal Sender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdCancel.MouseMove, cmdCancel1.MouseMove, cmdContractsOut.MouseMove, cmdDebtorExams.MouseMove, cmdExit.MouseMove, cmdExpiringAgreements.MouseMove, cmdExpiringSOL.MouseMove, cmdGarnishments.MouseMove, cmdGetData.MouseMove, cmdGetMarked.MouseMove, cmdGetReview.MouseMove, cmdLatePayments.MouseMove, cmdMarkAllDebtors.MouseMove, cmdMarkCancel.MouseMove, cmdPossDebtorExams.MouseMove, cmdPossGarnishments.MouseMove, cmdPrintE.MouseMove, cmdPrintL.MouseMove, cmdPrintOtherPaper.MouseMove, cmdPrintPerforatedPaper.MouseMove, cmdPrintRegularPaper.MouseMove, cmdReset.MouseMove, cmdReset1.MouseMove, cmdReset2.MouseMove, cmdReviewReset.MouseMove, cmdVerifyAddresses.MouseMove, cmdWIP.MouseMove
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Hand
        ' Sender is used late-bound under Option Strict Off, so each control wired to these
        ' handlers must have a BackColor.
        Sender.BackColor = p_clrBackColorMove
    End Sub

    Private Sub CommandButtons_MouseLeave(ByVal Sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.MouseLeave, cmdCancel1.MouseLeave, cmdContractsOut.MouseLeave, cmdDebtorExams.MouseLeave, cmdExit.MouseLeave, cmdExpiringAgreements.MouseLeave, cmdExpiringSOL.MouseLeave, cmdGarnishments.MouseLeave, cmdGetData.MouseLeave, cmdGetMarked.MouseLeave, cmdGetReview.MouseLeave, cmdLatePayments.MouseLeave, cmdMarkAllDebtors.MouseLeave, cmdMarkCancel.MouseLeave, cmdPossDebtorExams.MouseLeave, cmdPossGarnishments.MouseLeave, cmdPrintE.MouseLeave, cmdPrintL.MouseLeave, cmdPrintOtherPaper.MouseLeave, cmdPrintPerforatedPaper.MouseLeave, cmdPrintRegularPaper.MouseLeave, cmdReset.MouseLeave, cmdReset1.MouseLeave, cmdReset2.MouseLeave, cmdReviewReset.MouseLeave, cmdVerifyAddresses.MouseLeave, cmdWIP.MouseLeave
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Sender.BackColor = p_clrBackColorDefault
    End Sub

#End Region

#Region "Timers"

    ''' <summary>
    ''' Writes RecoveryPro's own time to the SyncIDTable, as the menu's TimerSync does.
    ''' </summary>
    Private Sub TimerSync_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSync.Tick
        ' The timer is stopped during the write so that a slow update, or the error box, cannot
        ' let the next tick start a second write. It restarts afterwards, also after a failure.
        TimerSync.Enabled = False
        If (m_ConnectionW.State = ConnectionState.Closed) Or (m_ConnectionW.State = ConnectionState.Broken) Then
            GetConnectionW()
        End If
        ' Now is written as quoted text in the current date format.
        m_commandW.CommandText = "UPDATE SyncIDTable SET RPTime = '" & Now & "';"
        Try
            m_commandW.ExecuteNonQuery()
        Catch excError As Exception
            MsgBox("Unable to update RecoveryPro's Sync Time")
        End Try
        TimerSync.Enabled = True
    End Sub

    ''' <summary>
    ''' Keep-alive, as the menu's UserTimer: stamps CurrentSigned and SignOutTime (UTC) for the signed-in user of
    ''' every listed database, so a session left on this screen is not taken for a lapsed one.
    ''' </summary>
    Private Sub TimerUser_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUser.Tick
        Dim shoDB As Short
        Dim cmdUser As OleDbCommand
        ' One UTC time is taken per tick, so every database and both columns get the same value.
        Dim dteNow As Date = Date.UtcNow
        For shoDB = 1 To 5
            ' Only databases with both a signed-in user and an OnlineID are stamped.
            If p_strUserID(shoDB) > "" And p_strOnlineID(shoDB) > "" Then
                Select Case shoDB
                    Case 1
                        ' The local database is stamped through m_commandUser2 on m_Connection2.
                        ' Online databases use their own commands, after ConnectionFor opens their
                        ' connections.
                        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                        cmdUser = m_commandUser2
                    Case 2 : cmdUser = m_commandUserDB2
                    Case 3 : cmdUser = m_commandUserDB3
                    Case 4 : cmdUser = m_commandUserDB4
                    Case Else : cmdUser = m_commandUserDB5
                End Select
                If shoDB > 1 Then ConnectionFor(shoDB)
                cmdUser.CommandText = "UPDATE Users SET CurrentSigned = ?, SignOutTime = ? WHERE UserName = ?" & If(shoDB > 1, " AND OnlineID = ?", "") & ";"
                cmdUser.Parameters.Clear()
                ' Values follow the statement's order: CurrentSigned, SignOutTime, UserName, then
                ' OnlineID for online databases.
                cmdUser.Parameters.AddWithValue("CurrentSigned", dteNow)
                cmdUser.Parameters.AddWithValue("SignOutTime", dteNow)
                cmdUser.Parameters.AddWithValue("UserName", p_strUserID(shoDB))
                If shoDB > 1 Then cmdUser.Parameters.AddWithValue("OnlineID", p_strOnlineID(shoDB))
                Try
                    cmdUser.ExecuteNonQuery()
                Catch ex As Exception
                    ' A busy database misses one stamp; the next tick writes it again.
                End Try
                cmdUser.Parameters.Clear()
            End If
        Next shoDB
    End Sub

#End Region

#Region "Connections"

    ''' <summary>
    ''' The open connection of database 1 to 5 (1 is the local main database).
    ''' </summary>
    Private Function ConnectionFor(ByVal shoWhich As Short) As OleDbConnection
        ' A closed or broken connection is reopened before it is returned. Any number other than 2
        ' to 5, including 1 and 0, gives the local m_Connection.
        Select Case shoWhich
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                Return m_ConnectionDB2
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                Return m_ConnectionDB3
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                Return m_ConnectionDB4
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                Return m_ConnectionDB5
            Case Else
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                Return m_Connection
        End Select
    End Function

    ''' <summary>
    ''' Rewrites bare TRUE and FALSE literals in m_strSQL as quoted strings for the online server, as
    ''' the menu's OnlineSQL does.
    ''' </summary>
    Private Sub OnlineSQL()
        Dim shoPosition As Short
        Do
            ' The search runs on an upper-cased copy, so "= true" matches as well, and each match
            ' is replaced in the original string. "WHERE A = FALSE OR B = TRUE" becomes "WHERE A =
            ' 'FALSE' OR B = 'TRUE'". A replaced literal no longer matches its pattern, so each
            ' loop ends.
            shoPosition = InStr(UCase(m_strSQL), "= TRUE")
            ' The text before the match is kept and the match is dropped. With "= TRUE" at
            ' position p, Right keeps Len − (p − 1) − 6 = Len − p − 5 characters. The FALSE forms
            ' subtract one more for each extra character: 6 for "= FALSE" and ", FALSE", 7 for "<>
            ' FALSE".
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & "= 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 5)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), ", TRUE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & ", 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 5)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), "= FALSE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & "= 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 6)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), ", FALSE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & ", 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 6)
        Loop Until shoPosition = 0
        Do
            ' "IS NULL" tests and other comparisons pass through unchanged.
            shoPosition = InStr(UCase(m_strSQL), "<> FALSE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & "<> 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 7)
        Loop Until shoPosition = 0
    End Sub

    Private Sub GetConnection()
        GetLocalConnection(m_Connection, "You have failed to connect to your local database. RecoveryPro will now close.")
    End Sub

    Private Sub GetConnection1()
        GetLocalConnection(m_Connection1, "There was a problem finding the RecoveryProBK.mdb (backup) database. See preferences for options or contact support. RecoveryPro will now shut down.")
    End Sub

    Private Sub GetConnection2()
        GetLocalConnection(m_Connection2, "You have failed to connect to your local database. RecoveryPro will now close.")
    End Sub

    Private Sub GetConnectionW()
        GetLocalConnection(m_ConnectionW, "You have failed to connect to your local database. RecoveryPro will now close.")
    End Sub

    ''' <summary>
    ''' Opens a local database, trying ten times before asking the user; giving up closes the screen.
    ''' </summary>
    Private Sub GetLocalConnection(ByVal conLocal As OleDbConnection, ByVal strFailed As String)
        ' The connection arrives ByVal, but as an object reference, so opening it opens the
        ' caller's field.
        On Error GoTo DiaErr1
        Dim intCount As Short
        ' A broken connection is closed first because Open works only on a closed one.
        If conLocal.State = ConnectionState.Broken Then conLocal.Close()
        If conLocal.State = ConnectionState.Closed Then conLocal.Open()
        Exit Sub
DiaErr1:
        ' Resume reruns the failing statement, so the open is retried silently. From the tenth
        ' failure on, the count stays at 10 or more, and each further failure asks the user again.
        intCount = intCount + 1
        If intCount < 10 Then Resume
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox(strFailed, MsgBoxStyle.Critical)
            ' Declining shows the given message, sets m_shoCancel (which DoOnShow checks after
            ' loading) and closes this screen.
            m_shoCancel = 1
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    Private Sub GetConnectionDB2()
        GetOnlineConnection(m_ConnectionDB2)
    End Sub

    Private Sub GetConnectionDB3()
        GetOnlineConnection(m_ConnectionDB3)
    End Sub

    Private Sub GetConnectionDB4()
        GetOnlineConnection(m_ConnectionDB4)
    End Sub

    Private Sub GetConnectionDB5()
        GetOnlineConnection(m_ConnectionDB5)
    End Sub

    ''' <summary>
    ''' Opens one of the online company databases, trying ten times before asking the user.
    ''' </summary>
    Private Sub GetOnlineConnection(ByVal conOnline As OleDbConnection)
        Dim shoTries As Short
        On Error GoTo L0
        If conOnline.State = ConnectionState.Broken Then conOnline.Close()
        ' Retries work as in GetLocalConnection: ten silent tries, then the user decides.
        ' Declining sets m_shoCancel and closes this screen after saying an internet connection is
        ' needed.
        If conOnline.State = ConnectionState.Closed Then conOnline.Open()
        Exit Sub
L0:
        shoTries = shoTries + 1
        If shoTries < 10 Then Resume
        Cursor.Current = Cursors.Default
        If MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoCancel = 1
            Me.Close()
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If
    End Sub

    Private Sub CloseConnections()
        For Each conOne As OleDbConnection In {m_Connection, m_Connection1, m_Connection2, m_ConnectionDB1, m_ConnectionDB2, m_ConnectionDB3,
                                               m_ConnectionDB4, m_ConnectionDB5, m_ConnectionM, m_ConnectionW}
            ' Only open or broken connections are closed, and closed ones are skipped, so this can
            ' run whatever state each connection is in.
            If conOne.State = ConnectionState.Open Or conOne.State = ConnectionState.Broken Then conOne.Close()
        Next
    End Sub

#End Region

End Class
