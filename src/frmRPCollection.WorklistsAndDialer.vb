Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmRPCollection
    Inherits System.Windows.Forms.Form

#Region "OnLoad"

    ''' <summary>
    ''' Only slots whose p_strOnlineID entry is non-empty are listed, so lstDB ends with zero to
    ''' five entries. This is true for slot 1 as well, even though it is the local database. Slot 1
    ''' gets fixed text, while slots 2 to 5 take their names from p_strOnlineName1 to
    ''' p_strOnlineName4, one lower than the slot. The Space(200) padding separates the name from
    ''' the digit, and only the final character is read back, so the scheme holds only for
    ''' single-digit slots.
    ''' </summary>
    Private Sub frmCollection_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim shoX As Short
        ' The database number is the last character of each entry; Shown and lstDB read it back.
        For shoX = 1 To 5 Step 1
            If p_strOnlineID(shoX) > "" Then
                Select Case shoX
                    Case 1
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
        Next shoX

    End Sub

    ''' <summary>
    ''' With zero entries neither branch runs: no database is chosen, DoOnShow is never called, the
    ''' worklists stay empty and neither timer starts.
    ''' </summary>
    Private Sub frmCollection_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Lets the form finish painting before any choice or database work begins.
        System.Windows.Forms.Application.DoEvents()

        ' With two or more databases the panel lets the user choose. Otherwise the single entry's
        ' database is used directly.
        If lstDB.Items.Count > 1 Then
            Panel1.Visible = True
        ElseIf lstDB.Items.Count = 1 Then
            ' Example: an entry of "Your Local Database", 200 spaces and "1" gives Right(..., 1) =
            ' "1", and Val turns that into database 1.
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Items(0), 1))
            DoOnShow()
        End If

    End Sub

    Private Sub lstDB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDB.DoubleClick
        ' A double-click with no item selected does nothing, so the chooser stays open until a
        ' real entry is picked.
        If lstDB.SelectedIndex > -1 Then
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Text, 1))
            ' The chooser is hidden and the screen repainted before DoOnShow blocks the UI thread
            ' with the database work.
            Panel1.Visible = False
            System.Windows.Forms.Application.DoEvents()
            DoOnShow()
        End If
    End Sub

    ''' <summary>
    ''' Fills the account-status picker and builds the worklists for the chosen database. Only after
    ''' this do the my/all and status pickers rebuild the lists (m_shoHandler1).
    ''' </summary>
    Private Sub DoOnShow()
        ' The status picker is filled before the first build because the contracts-out filtering
        ' reads the chosen status.
        PopulateAccountStatus()
        RebuildLists()
        m_shoHandler1 = 1
        ' The timers start only once p_shoDataBase is set, because TimerUser_Tick picks its
        ' connection and filters from that value.
        TimerUser.Enabled = True
        TimerSync.Enabled = True
    End Sub

    Private Sub frmCollection_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The timers are stopped before CloseConnections. Otherwise a later tick of TimerSync or
        ' TimerUser would find its connection closed and open it again.
        Me.TimerUser.Enabled = False
        Me.TimerSync.Enabled = False

        CloseConnections()

        ' This is set on both paths, before either next screen is shown.
        p_strFromScreen = "collection"
        ' 3: the manual dialer list is made and the account screen works through it; otherwise back to the menu.
        If m_shoWhereToGo = 3 Then
            ' No account is handed over: the account screen opens on the list's first.
            p_strAccountNumber = ""
            frmRPAccount.Show()
        Else
            ' Any value other than 3 ends here. That includes 1 from cmdExit and 0, which the
            ' connection helpers set when the user gives up reconnecting.
            frmRPMenu.Show()
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Set before Close so FormClosed, which reads it, takes the menu branch.
        m_shoWhereToGo = 1
        Me.Close()
    End Sub

#End Region

#Region "Worklists"

    ''' <summary>
    ''' Builds every worklist again: the chosen list and the worklist choices are reset (PopulateListBoxes
    ''' only enables choices), and Panel4 shows the progress while the lists are built.
    ''' </summary>
    Private Sub RebuildLists()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Clearing the shown list and unchecking every worklist button means no stale list stays
        ' on screen after the rebuild. Unchecking raises CheckedChanged, but
        ' WorkLists_CheckedChanged returns at once for an unchecked sender.
        lstMain.Items.Clear()
        Label1.Text = ""
        For Each rdoList As RadioButton In WorkListButtons()
            rdoList.Checked = False
            rdoList.Enabled = False
        Next

        m_shoStatusBar2 = 0
        ' BringToFront and DoEvents make the progress panel paint before PopulateListBoxes runs.
        ' That call blocks the UI thread until every list is filled.
        Panel4.Visible = True
        Panel4.BringToFront()
        System.Windows.Forms.Application.DoEvents()

        PopulateListBoxes()

        Panel4.Visible = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Function WorkListButtons() As RadioButton()
        ' There are twelve buttons, in the same order that ChosenList tests them. Adding a
        ' worklist means adding it here, in ChosenList and in the Handles clause of
        ' WorkLists_CheckedChanged.
        Return {rdoLatePayments, rdoGarnishments, rdoPossGarnishments, rdoDebtorExams, rdoPossDebtorExams, rdoExpiringAgreements,
                rdoVerifyAddresses, rdoContractsOut, rdoExpiringSOL, rdoReviewLetters, rdoReviews, rdoWIP}
    End Function

    ''' <summary>
    ''' The worklist of the chosen radio button, or Nothing when none is chosen.
    ''' </summary>
    Private Function ChosenList() As ListBox
        ' The first checked button in this order decides the result. Note that rdoReviews maps to
        ' lstReview, not to a list named after the button.
        If rdoLatePayments.Checked Then Return lstLatePayments
        If rdoGarnishments.Checked Then Return lstGarnishments
        If rdoPossGarnishments.Checked Then Return lstPossGarnishments
        If rdoDebtorExams.Checked Then Return lstDebtorExams
        If rdoPossDebtorExams.Checked Then Return lstPossDebtorExams
        If rdoExpiringAgreements.Checked Then Return lstExpiringAgreements
        If rdoVerifyAddresses.Checked Then Return lstVerifyAddresses
        If rdoContractsOut.Checked Then Return lstContractsOut
        If rdoExpiringSOL.Checked Then Return lstExpiringSOL
        If rdoReviewLetters.Checked Then Return lstReviewLetters
        If rdoReviews.Checked Then Return lstReview
        If rdoWIP.Checked Then Return lstWIP
        Return Nothing
    End Function

    Private Sub WorkLists_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLatePayments.CheckedChanged, rdoGarnishments.CheckedChanged, rdoPossGarnishments.CheckedChanged, rdoDebtorExams.CheckedChanged, rdoPossDebtorExams.CheckedChanged, rdoExpiringAgreements.CheckedChanged, rdoVerifyAddresses.CheckedChanged, rdoContractsOut.CheckedChanged, rdoExpiringSOL.CheckedChanged, rdoReviewLetters.CheckedChanged, rdoReviews.CheckedChanged, rdoWIP.CheckedChanged
        ' Both the button being unchecked and the one being checked raise this event. Returning on
        ' the unchecked one means the copy runs once per switch.
        If sender.Checked = False Then Exit Sub
        ' A checked sender means ChosenList has a checked button to find.
        Dim lstChosen As ListBox = ChosenList()
        lstMain.Items.Clear()
        ' Items are copied one by one, so a later Clear of lstMain leaves the worklist itself
        ' untouched.
        For Each objItem As Object In lstChosen.Items
            lstMain.Items.Add(objItem)
        Next
        ' Example: a button reading "Reviews" with 7 items in lstReview sets the label to
        ' "Reviews:  7".
        Label1.Text = sender.Text & ":  " & lstChosen.Items.Count
    End Sub

    Private Sub Accounts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoMyAccounts.CheckedChanged, rdoAllAccounts.CheckedChanged
        ' Only the newly checked button of the pair rebuilds. The one being unchecked fails the
        ' Checked test, so each switch costs one rebuild.
        If m_shoHandler1 = 1 And sender.Checked = True Then RebuildLists()
    End Sub

    Private Sub cboAccountStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAccountStatus.SelectedIndexChanged
        ' The label follows the picker even while it is being filled, before m_shoHandler1 allows
        ' rebuilds.
        lblAccountStatus.Text = Trim(cboAccountStatus.Text)
        If m_shoHandler1 = 1 Then RebuildLists()
    End Sub

    Private Sub cmdResetList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetList.Click
        RebuildLists()
    End Sub

    ''' <summary>
    ''' The account statuses (Status rows of type 1, as the account screen lists them) with a blank
    ''' first entry, which leaves the contracts-out list unfiltered.
    ''' </summary>
    Private Sub PopulateAccountStatus()

        Dim strSQL As String
        Dim shoIndex As Short

        cboAccountStatus.Items.Clear()
        cboAccountStatus.Items.Add("")

        ' StatusType is compared as the text '1'.
        strSQL = "SELECT StatusName FROM Status WHERE StatusType = '1'"
        ' Local database 1 reads every status row. Online databases keep one Status table for all
        ' companies, so their rows are filtered by OnlineID.
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = ?"
        strSQL = strSQL & ";"
        m_daDataAdapter_Other = New OleDbDataAdapter(strSQL, ConnectionFor(p_shoDataBase))
        ' OleDb parameters bind by position, not by name, so this must be added in the same order
        ' as its "?". The & "" turns a Nothing ID into an empty string.
        If p_shoDataBase > 1 Then m_daDataAdapter_Other.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")
        ' The shared table is cleared first so rows from an earlier database choice do not pile
        ' up.
        m_recSelect_Other.Clear()
        m_daDataAdapter_Other.Fill(m_recSelect_Other)
        For shoIndex = 0 To m_recSelect_Other.Rows.Count - 1
            cboAccountStatus.Items.Add(Trim(m_recSelect_Other.Rows(shoIndex)("StatusName").ToString))
        Next

    End Sub

    ''' <summary>
    ''' Fills lstReview (accounts with a review date, ReviewDate1 to ReviewDate10, of today or before)
    ''' and lstWIP (judgment and collection debtors with a search marked as needed), with the same
    ''' item keys as the other worklists.
    ''' </summary>
    Private Sub PopReviewWIP()

        Dim strSQL As String
        Dim lngC As Long
        Dim shoI As Short
        Dim shoDue As Short
        Dim strDate As String
        Dim strKey As String
        ' This holds the database number from 1 to 5, not an OnlineID string. It decides the
        ' connection, the OnlineID filter and the digit written into each key.
        Dim shoOnlineID As Short = p_shoDataBase

        lstReview.Items.Clear()
        lstWIP.Items.Clear()

        'reviews due
        strSQL = "SELECT AccountNumber, DebtPool"
        ' This appends ", ReviewDate1" through ", ReviewDate10" to the column list.
        For shoI = 1 To 10
            strSQL = strSQL & ", ReviewDate" & shoI
        Next
        strSQL += " FROM Judgment WHERE"
        ' A NULL flag counts as false, so accounts whose flags were never set still qualify.
        strSQL += " (Satisfied = FALSE OR Satisfied IS NULL)"
        strSQL += " AND (Closed = FALSE OR Closed IS NULL)"
        strSQL += " AND (Purged = FALSE OR Purged IS NULL)"
        If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
        If shoOnlineID > 1 Then strSQL = strSQL & " AND OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
        strSQL += ";"
        ' Only online databases get their TRUE/FALSE literals quoted by OnlineSQL. The local query
        ' keeps them bare.
        If shoOnlineID > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If
        m_daDataAdapterA = New OleDbDataAdapter(strSQL, ConnectionFor(shoOnlineID))
        m_recSelectA = New DataTable()
        m_daDataAdapterA.Fill(m_recSelectA)
        For lngC = 0 To m_recSelectA.Rows.Count - 1
            shoDue = 0
            ' Any one of the ten dates on or before today marks the account due, and blank or
            ' non-date fields are skipped. Today is midnight, so a stored date carrying a time
            ' later on the current day is not yet due. Example: ReviewDate3 yesterday and the
            ' others blank gives shoDue = 1.
            For shoI = 1 To 10
                strDate = Trim(m_recSelectA.Rows(lngC)("ReviewDate" & shoI).ToString)
                If IsDate(strDate) Then
                    If CDate(strDate) <= Today Then shoDue = 1
                End If
            Next
            If shoDue = 1 Then
                ' The key is account, "#", user, "####", OnlineID, "#####", database digit,
                ' "######", debt pool. For example: 1001#u1####X#####2######P. cmdManualDialer
                ' splits it from the right.
                strKey = Trim(m_recSelectA.Rows(lngC)("AccountNumber").ToString)
                ' The signed-in user's ID is written here, not the WhoAssigned of the row.
                strKey = strKey & "#" & p_strUserID(shoOnlineID)
                strKey = strKey & "####" & p_strOnlineID(shoOnlineID)
                strKey = strKey & "#####" & Trim(CStr(shoOnlineID))
                strKey = strKey & "######" & Trim(m_recSelectA.Rows(lngC)("DebtPool").ToString)
                lstReview.Items.Add(strKey)
            End If
        Next

        'needed searches
        strSQL = "SELECT DISTINCT Debtors.IDNumber, Judgment.DebtPool"
        strSQL += " FROM (Debtors INNER JOIN DebtorIndex ON"
        strSQL += " (Debtors.IDNumber = DebtorIndex.IDNumber)"
        strSQL += " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
        strSQL += " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
        strSQL += " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
        strSQL += " Judgment.OnlineID)"
        strSQL += " WHERE (Debtors.Collection = TRUE OR Debtors.Judgment = TRUE)"
        strSQL += " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
        ' A needed skiptrace counts only while the address is not verified. Each of the flags
        ' Search02_Needed to Search15_Needed qualifies on its own.
        strSQL += " AND ((Debtors.Skiptrace_Needed = TRUE AND (Debtors.VerifiedAddress = FALSE OR Debtors.VerifiedAddress IS NULL))"
        For shoI = 2 To 15
            ' Format(shoI, "00") pads the number to two digits, giving Search02 through Search15.
            strSQL = strSQL & " OR Debtors.Search" & Format(shoI, "00") & "_Needed = TRUE"
        Next
        ' This closes the OR group, so the user and OnlineID filters below apply to every search
        ' condition.
        strSQL += ")"
        If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
        If shoOnlineID > 1 Then strSQL = strSQL & " AND Debtors.OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
        strSQL += " ORDER BY Debtors.IDNumber;"
        ' Here OnlineSQL also rewrites "= TRUE" in the Collection, Judgment and search conditions.
        If shoOnlineID > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If
        m_daDataAdapterA = New OleDbDataAdapter(strSQL, ConnectionFor(shoOnlineID))
        m_recSelectA = New DataTable()
        m_daDataAdapterA.Fill(m_recSelectA)
        For lngC = 0 To m_recSelectA.Rows.Count - 1
            strKey = Trim(m_recSelectA.Rows(lngC)("IDNumber").ToString)
            strKey = strKey & "#" & p_strUserID(shoOnlineID)
            strKey = strKey & "####" & p_strOnlineID(shoOnlineID)
            strKey = strKey & "#####" & Trim(CStr(shoOnlineID))
            strKey = strKey & "######" & Trim(m_recSelectA.Rows(lngC)("DebtPool").ToString)
            lstWIP.Items.Add(strKey)
        Next

    End Sub

#End Region

#Region "Manual Dialer"

    ''' <summary>
    ''' Writes the chosen worklist into Contact1 (the second dialer exchange file, p_strOnlinePath7A) as
    ''' the phone dialer writes a manual campaign: the table is emptied, then one row per account, each
    ''' account once (lstAccounts). The account screen then takes over (m_shoWhereToGo = 3).
    ''' Lists keyed by debtor (possible garnishments, verify addresses, needed searches) write the
    ''' debtor's accounts from DebtorIndex.
    ''' </summary>
    Private Sub cmdManualDialer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdManualDialer.Click

        Dim lstChosen As ListBox = ChosenList()
        Dim strItem As String
        Dim strKey As String
        Dim strOnlineID As String
        Dim strDatabase As String
        Dim strId1 As String
        ' strColumn only serves as a switch between the DebtorIndex lookup and the direct account
        ' key. The INSERT below always fills ACCOUNTNO.
        Dim strColumn As String = "ACCOUNTNO"
        Dim strSQL As String
        Dim intPos As Integer

        ' ChosenList returns Nothing when no worklist button is checked, so the same message
        ' covers that case and an empty list.
        If lstChosen Is Nothing OrElse lstChosen.Items.Count = 0 Then
            MsgBox("You do not have any accounts to call for the criteria you selected! You may want to " _
          & "'reset' your accounts in the event that they all have been called!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If lstChosen Is lstPossGarnishments Or lstChosen Is lstVerifyAddresses Or lstChosen Is lstWIP Then strColumn = "IdNumber"

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The buttons are disabled because the DoEvents inside the loop handles clicks. Otherwise
        ' a second run or a close could start while Contact1 is being written.
        cmdManualDialer.Enabled = False
        cmdExit.Enabled = False
        cmdResetList.Enabled = False
        ProgressBar1.Minimum = 0
        ' The bar advances once per list item, not once per account written.
        ProgressBar1.Maximum = lstChosen.Items.Count
        ProgressBar1.Value = 0
        Panel3.Visible = True
        Panel3.BringToFront()
        System.Windows.Forms.Application.DoEvents()

        ' DELETE NEXT DUE ACCOUNTS
        If m_Connection7A.State = ConnectionState.Closed Or m_Connection7A.State = ConnectionState.Broken Then GetConnection7A()
        m_command7A.Parameters.Clear()
        ' The table is emptied first, so it holds only this run's accounts.
        m_command7A.CommandText = "DELETE Contact1.* FROM Contact1;"
        m_command7A.ExecuteNonQuery()

        lstAccounts.Items.Clear()
        For Each objItem As Object In lstChosen.Items
            ' key # user #### OnlineID ##### database ###### debt pool, read from the right.
            strItem = CStr(objItem)
            ' The separators are removed right to left, longest first, so that a shorter run of
            ' "#" is never found inside a longer one. Example: 1001#u1####X#####2######P gives
            ' database "2", then OnlineID "X", then the part before the first "#", which is 1001.
            ' Appending "#" lets a key with no "#" pass through whole.
            intPos = InStrRev(strItem, "######")
            strItem = Microsoft.VisualBasic.Left(strItem, intPos - 1)
            intPos = InStrRev(strItem, "#####")
            strDatabase = Mid(strItem, intPos + 5)
            strItem = Microsoft.VisualBasic.Left(strItem, intPos - 1)
            intPos = InStrRev(strItem, "####")
            strOnlineID = Mid(strItem, intPos + 4)
            strItem = Microsoft.VisualBasic.Left(strItem, intPos - 1)
            strKey = Microsoft.VisualBasic.Left(strItem, InStr(strItem & "#", "#") - 1)

            ' A debtor's key stands for the debtor's accounts (DebtorIndex): the account screen walks accounts.
            m_recSelectAccounts = New DataTable()
            If strColumn = "IdNumber" Then
                strSQL = "SELECT AccountNumber FROM DebtorIndex WHERE IdNumber = ?"
                ' The two parameters below are added in the same order as their "?" placeholders.
                If Val(strDatabase) > 1 Then strSQL = strSQL & " AND OnlineID = ?"
                ' Val returns a Double, which Option Strict Off narrows to the Short that
                ' ConnectionFor takes.
                m_daDataAdapterAccounts = New OleDbDataAdapter(strSQL & " ORDER BY AccountNumber;", ConnectionFor(Val(strDatabase)))
                m_daDataAdapterAccounts.SelectCommand.Parameters.AddWithValue("IdNumber", strKey)
                If Val(strDatabase) > 1 Then m_daDataAdapterAccounts.SelectCommand.Parameters.AddWithValue("OnlineID", strOnlineID)
                m_daDataAdapterAccounts.Fill(m_recSelectAccounts)
            Else
                ' An account key becomes a one-row table, so both kinds of list share the loop
                ' below.
                m_recSelectAccounts.Columns.Add("AccountNumber")
                m_recSelectAccounts.Rows.Add(strKey)
            End If
            For Each rowAccount As DataRow In m_recSelectAccounts.Rows
                strKey = Trim(rowAccount("AccountNumber").ToString)
                ' The repeat test includes the OnlineID and the database. The same account number
                ' from two databases is therefore written twice, while a repeat within one
                ' database is written only once.
                strId1 = strKey & "#" & strOnlineID & "#" & strDatabase
                If strKey > "" And Not lstAccounts.Items.Contains(strId1) Then
                    lstAccounts.Items.Add(strId1)
                    ' The values bind by position to ACCOUNTNO, strDatabase and OnlineID, whatever
                    ' names are passed.
                    m_command7A.CommandText = "INSERT INTO Contact1 (ACCOUNTNO, strDatabase, OnlineID) VALUES (?, ?, ?);"
                    m_command7A.Parameters.Clear()
                    m_command7A.Parameters.AddWithValue("Key", strKey)
                    m_command7A.Parameters.AddWithValue("strDatabase", strDatabase)
                    m_command7A.Parameters.AddWithValue("OnlineID", strOnlineID)
                    m_command7A.ExecuteNonQuery()
                End If
            Next
            ProgressBar1.Value += 1
            System.Windows.Forms.Application.DoEvents()
        Next

        Panel3.Visible = False
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Closing with 3 makes FormClosed open the account screen instead of the menu.
        m_shoWhereToGo = 3
        Me.Close()

    End Sub

#End Region

#Region "Timers"

    ''' <summary>
    ''' Writes RecoveryPro's own time to the SyncIDTable, as the menu's TimerSync does.
    ''' </summary>
    Private Sub TimerSync_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSync.Tick
        ' The timer stays off during the write and any message box, so further ticks cannot stack
        ' up. It is turned back on at the end, whether the write worked or not.
        TimerSync.Enabled = False
        If (m_ConnectionW.State = ConnectionState.Closed) Or (m_ConnectionW.State = ConnectionState.Broken) Then
            GetConnectionW()
        End If
        ' Now is written as text in the current culture's date format, inside quotes.
        m_commandW.CommandText = "UPDATE SyncIDTable SET RPTime = '" & Now & "';"
        Try
            m_commandW.ExecuteNonQuery()
        Catch excError As Exception
            ' Only a failed UPDATE is reported. The timer restarts after the user dismisses the
            ' message.
            MsgBox("Unable to update RecoveryPro's Sync Time")
        End Try
        TimerSync.Enabled = True
    End Sub

    ''' <summary>
    ''' Keeps the signed-in user's CurrentSigned and SignOutTime (UTC) fresh in the chosen database, as the
    ''' menu's UserTimer does, so the lapse test of the other sign-ins does not take the user as gone.
    ''' </summary>
    Private Sub TimerUser_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUser.Tick
        Dim cmdUser As OleDbCommand

        TimerUser.Enabled = False

        m_strSQL = "UPDATE Users SET CurrentSigned = ?, SignOutTime = ? WHERE UserName = ?"
        ' The local database is also filtered by OnlineID when p_shoHasOnline is 1, even if the
        ' write falls back to the local connection below.
        If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then m_strSQL = m_strSQL & " AND OnlineID = ?"
        m_strSQL = m_strSQL & ";"

        Select Case p_shoDataBase
            Case 1
                ' Database 1 writes to the online copy only when both the online and internet
                ' flags are 1. Otherwise it writes through m_Connection2.
                If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                    GetOnlineConnection(m_ConnectionDB1)
                    cmdUser = m_commandUserDB1
                Else
                    GetLocalConnection(m_Connection2, "You have failed to connect to your local database. RecoveryPro will now close.")
                    cmdUser = m_commandUser2
                End If
            Case 2
                GetConnectionDB2()
                cmdUser = m_commandUserDB2
            Case 3
                GetConnectionDB3()
                cmdUser = m_commandUserDB3
            Case 4
                GetConnectionDB4()
                cmdUser = m_commandUserDB4
            ' This branch takes 5 and any other value.
            Case Else
                GetConnectionDB5()
                cmdUser = m_commandUserDB5
        End Select

        Try
            cmdUser.CommandText = m_strSQL
            cmdUser.Parameters.Clear()
            cmdUser.Parameters.AddWithValue("CurrentSigned", Date.UtcNow)
            cmdUser.Parameters.AddWithValue("SignOutTime", Date.UtcNow)
            ' If(x, "") passes an empty user name when the ID is Nothing.
            cmdUser.Parameters.AddWithValue("UserName", If(p_strUserID(p_shoDataBase), ""))
            If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then cmdUser.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))
            cmdUser.ExecuteNonQuery()
        Catch ex As Exception
            ' A busy database misses one tick; the next one writes the time again.
        End Try

        TimerUser.Enabled = True
    End Sub

#End Region

#Region "Connections"

    ''' <summary>
    ''' The open connection of database 1 to 5 (1 is the local main database).
    ''' </summary>
    Private Function ConnectionFor(ByVal shoWhich As Short) As OleDbConnection
        ' Database 1, and any number outside 2 to 5, gets the local m_Connection. That holds even
        ' when TimerUser writes database 1 through its online copy.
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
            ' UCase finds the text in any letter case, while the cut is made on the original
            ' string. Example: "a = TRUE;" (length 9) finds position 3 and keeps Left 2 plus "=
            ' 'TRUE'" plus Right 9 - 3 - 5 = 1, giving "a = 'TRUE';". The quoted result no longer
            ' matches, so the loop ends.
            shoPosition = InStr(UCase(m_strSQL), "= TRUE")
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
        ' Only these five exact spellings, each with one space, are rewritten. Forms such as
        ' "=TRUE" or "<> TRUE" pass unchanged.
        Do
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

    Private Sub GetConnection7A()
        GetLocalConnection(m_Connection7A, "You have failed to connect to your local database. RecoveryPro will now close.")
    End Sub

    Private Sub GetConnectionW()
        GetLocalConnection(m_ConnectionW, "You have failed to connect to your local database. RecoveryPro will now close.")
    End Sub

    ''' <summary>
    ''' Opens a local database, trying ten times before asking the user; giving up closes the screen.
    ''' </summary>
    Private Sub GetLocalConnection(ByVal conLocal As OleDbConnection, ByVal strFailed As String)
        ' Resume runs the failing Open line again. The object passed ByVal is still the caller's
        ' connection, so that connection is the one opened.
        On Error GoTo DiaErr1
        Dim intCount As Short
        If conLocal.State = ConnectionState.Broken Then conLocal.Close()
        If conLocal.State = ConnectionState.Closed Then conLocal.Open()
        Exit Sub
DiaErr1:
        intCount = intCount + 1
        ' After ten failures every further failure asks the user, because intCount is never reset
        ' after a "Yes".
        If intCount < 10 Then Resume
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox(strFailed, MsgBoxStyle.Critical)
            ' The value 0 makes FormClosed fall back to the menu.
            m_shoWhereToGo = 0
            m_shoSkipShutDown = 1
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
        ' The retry works as in GetLocalConnection, but giving up reports a missing internet
        ' connection instead of a caller-supplied message.
        On Error GoTo L0
        If conOnline.State = ConnectionState.Broken Then conOnline.Close()
        If conOnline.State = ConnectionState.Closed Then conOnline.Open()
        Exit Sub
L0:
        shoTries = shoTries + 1
        If shoTries < 10 Then Resume
        Cursor.Current = Cursors.Default
        If MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            m_shoSkipShutDown = 1
            Me.Close()
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If
    End Sub

    Private Sub CloseConnections()
        ' Each connection is closed only when Open or Broken, so calling this with closed
        ' connections does nothing.
        If m_Connection.State = ConnectionState.Open Or m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection1.State = ConnectionState.Open Or m_Connection1.State = ConnectionState.Broken Then m_Connection1.Close()
        If m_Connection2.State = ConnectionState.Open Or m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        If m_Connection7A.State = ConnectionState.Open Or m_Connection7A.State = ConnectionState.Broken Then m_Connection7A.Close()
        If m_ConnectionDB1.State = ConnectionState.Open Or m_ConnectionDB1.State = ConnectionState.Broken Then m_ConnectionDB1.Close()
        If m_ConnectionDB2.State = ConnectionState.Open Or m_ConnectionDB2.State = ConnectionState.Broken Then m_ConnectionDB2.Close()
        If m_ConnectionDB3.State = ConnectionState.Open Or m_ConnectionDB3.State = ConnectionState.Broken Then m_ConnectionDB3.Close()
        If m_ConnectionDB4.State = ConnectionState.Open Or m_ConnectionDB4.State = ConnectionState.Broken Then m_ConnectionDB4.Close()
        If m_ConnectionDB5.State = ConnectionState.Open Or m_ConnectionDB5.State = ConnectionState.Broken Then m_ConnectionDB5.Close()
        If m_ConnectionW.State = ConnectionState.Open Or m_ConnectionW.State = ConnectionState.Broken Then m_ConnectionW.Close()
    End Sub

#End Region

End Class
