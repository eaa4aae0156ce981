Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmRPWIP
    Inherits System.Windows.Forms.Form

#Region "OnLoad"

    ''' <summary>
    ''' Scales the controls by the screen factors the splash worked out, as the other screens do.
    ''' </summary>
    Private Sub SetResolution()

        ' The shared factors are copied into locals so a zero can be replaced here without
        ' changing the shared values.
        Dim l_X As Double = p_dblWidthPer
        Dim l_Y As Double = p_dblHeightPer
        ' A zero percentage is treated as 1, which means no scaling.
        If l_X = 0 Then l_X = 1
        If l_Y = 0 Then l_Y = 1
        ' With both factors at 1 the layout is already at its designed size, so the walk is
        ' skipped entirely.
        If l_X = 1 And l_Y = 1 Then Exit Sub

        ' Only the direct children of these four containers are visited. A control nested one
        ' level further inside one of them is neither moved nor resized.
        For Each ctlParent As Control In {Me, Panel1, Panel2, pnlWhichOne}
            For Each Ctrl As Control In ctlParent.Controls
                ' Panels keep their font, but they are still moved and resized below like any
                ' other control.
                If Not TypeOf Ctrl Is Panel Then
                    Dim NewSize As Short
                    ' NewSize is a Short, so the scaled size is rounded to whole points: an 8.25
                    ' pt font at l_Y 1.2 gives 9.9 and becomes 10. A result of 0 keeps the old
                    ' font, since a font of size zero cannot be created.
                    NewSize = Ctrl.Font.Size * l_Y
                    If NewSize > 0 Then Ctrl.Font = New Font(Ctrl.Font.FontFamily, NewSize, Ctrl.Font.Style)
                End If
                ' Each axis scales on its own: a control at (100, 40) with l_X 1.25 and l_Y 1.5
                ' moves to (125, 60).
                Ctrl.Location = New Point(Ctrl.Location.X * l_X, Ctrl.Location.Y * l_Y)
                If TypeOf Ctrl Is ListBox Then
                    ' Ctrl.Font already holds the scaled font here. A list box 100 high with a new
                    ' 12 pt font, at l_Y 1.5 and l_X 1.25, becomes 150 + 15 = 165 high.
                    Ctrl.Height = Ctrl.Size.Height * l_Y + (Ctrl.Font.Size) * l_X
                Else
                    Ctrl.Height = Ctrl.Size.Height * l_Y
                End If
                Ctrl.Width = Ctrl.Size.Width * l_X
            Next
        Next

    End Sub

    Private Sub lstDB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDB.DoubleClick
        ' Only the last character of the chosen line is read as the database number, so lines must
        ' end in a single digit. A line ending in a non-digit gives 0, which ConnectionFor treats
        ' as the main database and DoOnShow queries without an OnlineID filter.
        If lstDB.SelectedIndex > -1 Then
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Text, 1))
            Panel1.Visible = False
            ' DoEvents lets the hidden panel repaint away before the queries in DoOnShow hold up
            ' the screen.
            System.Windows.Forms.Application.DoEvents()
            DoOnShow()
        End If
    End Sub

    ''' <summary>
    ''' Reads the database's search settings (PreferencesSearches) into the search names, the day
    ''' labels and the per-search arrays PopulateLists tests (search 1 is the skip trace), fills the
    ''' user picker, builds the lists and starts the timers.
    ''' </summary>
    Private Sub DoOnShow()

        Dim strSQL As String
        Dim shoI As Short
        Dim strNN As String
        Dim strDays As String
        Dim lngCount As Long

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        strSQL = "SELECT PreferencesSearches.* FROM PreferencesSearches"
        ' Database 1 reads every settings row, while databases 2 to 5 read only the row of their
        ' OnlineID. In both cases only the first row returned is used below.
        If p_shoDataBase > 1 Then strSQL = strSQL & " WHERE OnlineID = ?"
        m_daDataAdapter1 = New OleDbDataAdapter(strSQL & ";", ConnectionFor(p_shoDataBase))
        ' OLE DB binds parameters by position, not by the name given, so they must be added in the
        ' order of the ? marks. Appending "" turns a Nothing entry into an empty string.
        If p_shoDataBase > 1 Then m_daDataAdapter1.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")
        m_recSelect1.Clear()
        m_daDataAdapter1.Fill(m_recSelect1)

        ' With no settings row, the arrays and labels keep what they held before, and
        ' PopulateLists works from those values.
        If m_recSelect1.Rows.Count > 0 Then
            With m_recSelect1.Rows(0)
                For shoI = 1 To 15
                    ' Two-digit numbering ties each slot to its columns and controls: slot 7 reads
                    ' Search07_Days, Judgment07 and the rest, and writes lblDays07 and
                    ' lblSearch07.
                    strNN = Format(shoI, "00")
                    If shoI = 1 Then
                        ' Slot 1 takes its days from SkipTrace_Days and keeps its label's own
                        ' text. Only slots 2 to 15 can be renamed from the table.
                        strDays = Trim(.Item("SkipTrace_Days").ToString)
                    Else
                        strDays = Trim(.Item("Search" & strNN & "_Days").ToString)
                        ' A blank name leaves the label text as it was.
                        If Trim(.Item("Search" & strNN).ToString) > "" Then
                            Me.Controls("lblSearch" & strNN).Text = Trim(.Item("Search" & strNN).ToString) & ":"
                        End If
                    End If
                    ' Val returns 0 for blank or non-numeric text, so a missing setting shows as
                    ' "0 Days". Text such as "30 days" gives 30.
                    m_shoDays(shoI) = Val(strDays)
                    Me.Controls("lblDays" & strNN).Text = Trim(Str(m_shoDays(shoI))) & " Days"
                    m_shoSearchJudgment(shoI) = YesNo(.Item("Judgment" & strNN))
                    m_shoSearchCollection(shoI) = YesNo(.Item("Collection" & strNN))
                    m_shoAddressKnown(shoI) = YesNo(.Item("AddressKnown" & strNN))
                    m_shoPaymentsMade(shoI) = YesNo(.Item("PaymentsMade" & strNN))
                    m_shoActiveExecution(shoI) = YesNo(.Item("ActiveExecution" & strNN))
                    m_shoOnWelfare(shoI) = YesNo(.Item("OnWelfare" & strNN))
                    m_shoIsDeadEnd(shoI) = YesNo(.Item("IsDeadEnd" & strNN))
                Next
            End With
        End If

        ' the users, for the admin's user filter
        lstWhoAssigned.Items.Clear()
        strSQL = "SELECT UserName FROM Users"
        If p_shoDataBase > 1 Then strSQL = strSQL & " WHERE OnlineID = ?"
        If p_shoDataBase = 1 Then
            ' Database 1 reads its users over m_Connection2, not over the connection
            ' ConnectionFor(1) returns. That connection is therefore reopened here when it is
            ' closed or broken.
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_daDataAdapterU = New OleDbDataAdapter(strSQL & ";", m_Connection2)
        Else
            m_daDataAdapterU = New OleDbDataAdapter(strSQL & ";", ConnectionFor(p_shoDataBase))
            m_daDataAdapterU.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")
        End If
        m_recSelectU.Clear()
        m_daDataAdapterU.Fill(m_recSelectU)
        For lngCount = 0 To m_recSelectU.Rows.Count - 1
            lstWhoAssigned.Items.Add(" " & Trim(m_recSelectU.Rows(lngCount).Item("UserName").ToString))
        Next

        ' PopulateLists runs only after every per-search array above has been filled, since it
        ' tests those arrays.
        PopulateLists()

        TimerUser.Enabled = True
        TimerSync.Enabled = True

    End Sub

    ''' <summary>
    ''' 1 for a ticked Yes/No setting, else 0.
    ''' </summary>
    Private Function YesNo(ByVal objValue As Object) As Short
        ' A null field reads as "" through ToString and so counts as 0. A Boolean True, or the
        ' text "true" in any case, counts as 1.
        If UCase(Trim(objValue.ToString)) = "TRUE" Then Return 1
        Return 0
    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Each way of closing sets m_shoWhereToGo first: 1 here, 3 from OpenAccount, and 0 when a
        ' database cannot be reached.
        m_shoWhereToGo = 1
        Me.Close()
    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        ' The enlarged copy is hidden because it would no longer match the rebuilt lists.
        lstEnlarge.Visible = False
        cmdNotEnlarged.Visible = False
        PopulateLists()
    End Sub

#End Region

#Region "Lists"

    ''' <summary>
    ''' The search list shown enlarged: Enlarge n copies lstSearch_n, as cmdEnlarge15 does.
    ''' </summary>
    Private Sub cmdEnlarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnlarge1.Click, cmdEnlarge2.Click, cmdEnlarge3.Click, cmdEnlarge4.Click, cmdEnlarge5.Click, cmdEnlarge6.Click, cmdEnlarge7.Click, cmdEnlarge8.Click, cmdEnlarge9.Click, cmdEnlarge10.Click, cmdEnlarge11.Click, cmdEnlarge12.Click, cmdEnlarge13.Click, cmdEnlarge14.Click
        ' sender is read late-bound. "cmdEnlarge" is ten characters, so Mid from position 11
        ' yields the number: cmdEnlarge7 gives "7", formatted as "07", which selects lstSearch_07.
        Dim lstSearch As ListBox = Me.Controls("lstSearch_" & Format(Val(Mid(sender.Name, 11)), "00"))
        lstEnlarge.Items.Clear()
        ' An empty search list leaves the enlarged view hidden, though its old items have already
        ' been cleared.
        If lstSearch.Items.Count > 0 Then
            For Each objItem As Object In lstSearch.Items
                lstEnlarge.Items.Add(objItem)
            Next
            cmdNotEnlarged.Visible = True
            lstEnlarge.Visible = True
            ' Both are brought to the front so they cover the search lists rather than sit under
            ' them.
            lstEnlarge.BringToFront()
            cmdNotEnlarged.BringToFront()
        End If
    End Sub

    Private Sub cmdNotEnlarged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNotEnlarged.Click
        lstEnlarge.Visible = False
        cmdNotEnlarged.Visible = False
    End Sub

    ''' <summary>
    ''' A debtor of a search list: its only account opens, or its accounts are offered in the
    ''' "Where do you want to go?" panel.
    ''' </summary>
    Private Sub lstSearch_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSearch_01.MouseDoubleClick, lstSearch_02.MouseDoubleClick, lstSearch_03.MouseDoubleClick, lstSearch_04.MouseDoubleClick, lstSearch_05.MouseDoubleClick, lstSearch_06.MouseDoubleClick, lstSearch_07.MouseDoubleClick, lstSearch_08.MouseDoubleClick, lstSearch_09.MouseDoubleClick, lstSearch_10.MouseDoubleClick, lstSearch_11.MouseDoubleClick, lstSearch_12.MouseDoubleClick, lstSearch_13.MouseDoubleClick, lstSearch_14.MouseDoubleClick, lstSearch_15.MouseDoubleClick, lstEnlarge.MouseDoubleClick

        ' lstEnlarge holds copies of the same lines as the search lists, so ListKey reads them all
        ' the same way.
        Dim lstList As ListBox = CType(sender, ListBox)
        Dim shoDB As Short
        Dim strID As String
        Dim lngCount As Long
        Dim strAccount As String

        If lstList.SelectedIndex < 0 Then Exit Sub
        ' ListKey returns the debtor's id and sets shoDB by reference. A line without the markers
        ' yields "" and 0, and the click then does nothing.
        strID = ListKey(CStr(lstList.SelectedItem), shoDB)
        If strID = "" Or shoDB < 1 Then Exit Sub

        m_strSQL = "SELECT AccountNumber FROM DebtorIndex WHERE IdNumber = ?"
        If shoDB > 1 Then m_strSQL = m_strSQL & " AND OnlineID = ?"
        ' The lookup runs on the debtor's own database, taken from the line, which can differ from
        ' p_shoDataBase.
        m_daDataAdapter2 = New OleDbDataAdapter(m_strSQL & " ORDER BY AccountNumber;", ConnectionFor(shoDB))
        m_daDataAdapter2.SelectCommand.Parameters.AddWithValue("IdNumber", strID)
        If shoDB > 1 Then m_daDataAdapter2.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(shoDB) & "")
        m_recSelect2.Clear()
        m_daDataAdapter2.Fill(m_recSelect2)

        ' A debtor with no accounts does nothing. With exactly one account, it opens straight away
        ' without the picker.
        If m_recSelect2.Rows.Count = 0 Then Exit Sub
        If m_recSelect2.Rows.Count = 1 Then
            OpenAccount(Trim(m_recSelect2.Rows(0).Item("AccountNumber").ToString), shoDB)
            Exit Sub
        End If
        lstDebtorMainList.Items.Clear()
        For lngCount = 0 To m_recSelect2.Rows.Count - 1
            strAccount = Trim(m_recSelect2.Rows(lngCount).Item("AccountNumber").ToString)
            ' The 100 spaces push the key out of sight. Account A12 of database 1 with an empty
            ' OnlineID ends in "#A12#########1", which ListKey reads back as A12 and 1.
            lstDebtorMainList.Items.Add(strAccount & Space(100) & "#" & strAccount & "####" & p_strOnlineID(shoDB) & "#####" & Trim(CStr(shoDB)))
        Next
        pnlWhichOne.Visible = True
        pnlWhichOne.BringToFront()

    End Sub

    Private Sub lstDebtorMainList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDebtorMainList.DoubleClick
        Dim shoDB As Short
        Dim strAccount As String
        If lstDebtorMainList.SelectedIndex < 0 Then Exit Sub
        strAccount = ListKey(CStr(lstDebtorMainList.SelectedItem), shoDB)
        ' An unreadable line leaves the panel open.
        If strAccount = "" Or shoDB < 1 Then Exit Sub
        pnlWhichOne.Visible = False
        OpenAccount(strAccount, shoDB)
    End Sub

    ''' <summary>
    ''' Hands the account over and closes: FormClosed opens the account screen (m_shoWhereToGo = 3).
    ''' </summary>
    Private Sub OpenAccount(ByVal strAccount As String, ByVal shoDB As Short)
        ' p_shoDataBase is overwritten with the debtor's database, so the account screen works on
        ' that database rather than the one picked in lstDB.
        p_strAccountNumber = strAccount
        p_shoDataBase = shoDB
        p_shoIsNew = 0
        m_shoWhereToGo = 3
        Me.Close()
    End Sub

    ''' <summary>
    ''' The key of a list line ("#" key "####" OnlineID "#####" database) and its database, read
    ''' from the right.
    ''' </summary>
    Private Function ListKey(ByVal strItem As String, ByRef shoDB As Short) As String
        Dim intPos As Integer
        shoDB = 0
        ' Markers are searched from the right, so a # in the visible text is passed over. For
        ' "#A12#########1", the last "#####" starts at 9, giving database 1. The rest, "#A12####",
        ' has "####" at 5, leaving "#A12", whose "#" at 1 gives A12.
        intPos = InStrRev(strItem, "#####")
        If intPos = 0 Then Return ""
        ' Val reads the digits after the marker. Non-numeric text gives 0, which every caller
        ' rejects.
        shoDB = Val(Mid(strItem, intPos + 5))
        strItem = Microsoft.VisualBasic.Left(strItem, intPos - 1)
        intPos = InStrRev(strItem, "####")
        If intPos = 0 Then Return ""
        strItem = Microsoft.VisualBasic.Left(strItem, intPos - 1)
        intPos = InStrRev(strItem, "#")
        If intPos = 0 Then Return ""
        Return Trim(Mid(strItem, intPos + 1))
    End Function

    Private Sub CommandButtons_MouseMove(ByVal Sender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdClose.MouseMove, cmdEnlarge1.MouseMove, cmdEnlarge2.MouseMove, cmdEnlarge3.MouseMove, cmdEnlarge4.MouseMove, cmdEnlarge5.MouseMove, cmdEnlarge6.MouseMove, cmdEnlarge7.MouseMove, cmdEnlarge8.MouseMove, cmdEnlarge9.MouseMove, cmdEnlarge10.MouseMove, cmdEnlarge11.MouseMove, cmdEnlarge12.MouseMove, cmdEnlarge13.MouseMove, cmdEnlarge14.MouseMove, cmdEnlarge15.MouseMove, cmdNotEnlarged.MouseMove, cmdReset.MouseMove
        ' Sender is read late-bound, so every control in the Handles list needs a BackColor. The
        ' leave handler restores the default colour.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Hand
        Sender.BackColor = p_clrBackColorMove
    End Sub

    Private Sub CommandButtons_MouseLeave(ByVal Sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.MouseLeave, cmdEnlarge1.MouseLeave, cmdEnlarge2.MouseLeave, cmdEnlarge3.MouseLeave, cmdEnlarge4.MouseLeave, cmdEnlarge5.MouseLeave, cmdEnlarge6.MouseLeave, cmdEnlarge7.MouseLeave, cmdEnlarge8.MouseLeave, cmdEnlarge9.MouseLeave, cmdEnlarge10.MouseLeave, cmdEnlarge11.MouseLeave, cmdEnlarge12.MouseLeave, cmdEnlarge13.MouseLeave, cmdEnlarge14.MouseLeave, cmdEnlarge15.MouseLeave, cmdNotEnlarged.MouseLeave, cmdReset.MouseLeave
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Sender.BackColor = p_clrBackColorDefault
    End Sub

#End Region

#Region "Timers"

    ''' <summary>
    ''' Writes RecoveryPro's own time to the SyncIDTable, as the menu's TimerSync does.
    ''' </summary>
    Private Sub TimerSync_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSync.Tick
        ' The timer stays off while the update and any message box run, so further ticks cannot
        ' queue up or re-enter. It is switched back on whether or not the update worked.
        TimerSync.Enabled = False
        If (m_ConnectionW.State = ConnectionState.Closed) Or (m_ConnectionW.State = ConnectionState.Broken) Then
            GetConnectionW()
        End If
        ' The time goes in as text in the machine's date format, inside a quoted literal, not as a
        ' parameter.
        Dim cmdSync As New OleDbCommand("UPDATE SyncIDTable SET RPTime = '" & Now & "';", m_ConnectionW)
        Try
            cmdSync.ExecuteNonQuery()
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
        ' One UTC time is taken for the whole tick, so both columns and every database get the
        ' same stamp.
        Dim dteNow As Date = Date.UtcNow
        For shoDB = 1 To 5
            ' A database is stamped only when it has both a user and an OnlineID. This holds for
            ' database 1 too, though its statement does not filter on OnlineID.
            If p_strUserID(shoDB) > "" And p_strOnlineID(shoDB) > "" Then
                Select Case shoDB
                    Case 1
                        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                        cmdUser = m_commandUser2
                    Case 2 : cmdUser = m_commandUserDB2
                    Case 3 : cmdUser = m_commandUserDB3
                    Case 4 : cmdUser = m_commandUserDB4
                    Case Else : cmdUser = m_commandUserDB5
                End Select
                ' For databases 2 to 5, ConnectionFor is called only to reopen the connection when
                ' it is closed or broken. The connection it returns is not used.
                If shoDB > 1 Then ConnectionFor(shoDB)
                ' The OnlineID condition and its parameter apply only to databases 2 to 5.
                ' Parameters are added in the order of the ? marks.
                cmdUser.CommandText = "UPDATE Users SET CurrentSigned = ?, SignOutTime = ? WHERE UserName = ?" & If(shoDB > 1, " AND OnlineID = ?", "") & ";"
                ' Clearing before and after leaves the reused command with no values carried over
                ' to the next database or tick.
                cmdUser.Parameters.Clear()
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
        ' Any number other than 2 to 5, including 0 and 1, gives m_Connection. Each branch reopens
        ' its connection first when it is closed or broken.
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
        ' Each pass replaces the first match and repeats until none is left. The search ignores
        ' case through UCase, and the quoted form no longer matches, so the loop ends. For "A =
        ' true", "= TRUE" is found at 3; "A " is kept, "= 'TRUE'" is added, and Len - 3 - 5 = 0
        ' characters follow.
        Do
            shoPosition = InStr(UCase(m_strSQL), "= TRUE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & "= 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 5)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), ", TRUE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & ", 'TRUE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 5)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), "= FALSE")
            ' Each skip count is one less than its pattern's length: "= FALSE" has 7 characters,
            ' so the text kept after the match is Len - position - 6.
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & "= 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 6)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), ", FALSE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & ", 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 6)
        Loop Until shoPosition = 0
        Do
            shoPosition = InStr(UCase(m_strSQL), "<> FALSE")
            If shoPosition > 0 Then m_strSQL = Strings.Left(m_strSQL, shoPosition - 1) & "<> 'FALSE'" & Strings.Right(m_strSQL, Len(m_strSQL) - shoPosition - 7)
        Loop Until shoPosition = 0
    End Sub

    Private Sub GetConnection()
        GetLocalConnection(m_Connection)
    End Sub

    Private Sub GetConnection2()
        GetLocalConnection(m_Connection2)
    End Sub

    Private Sub GetConnectionW()
        GetLocalConnection(m_ConnectionW)
    End Sub

    ''' <summary>
    ''' Opens a local database, trying ten times before asking the user; giving up closes the screen.
    ''' </summary>
    Private Sub GetLocalConnection(ByVal conLocal As OleDbConnection)
        ' Resume repeats the statement that failed. intCount counts failures: failures 1 to 9
        ' retry silently, and the tenth asks the user. After that, every further failure asks
        ' again. The connection is passed by reference value, so opening conLocal opens the
        ' field's own connection.
        On Error GoTo DiaErr1
        Dim intCount As Short
        ' A broken connection is closed first so that the Open below can run on it.
        If conLocal.State = ConnectionState.Broken Then conLocal.Close()
        If conLocal.State = ConnectionState.Closed Then conLocal.Open()
        Exit Sub
DiaErr1:
        intCount = intCount + 1
        If intCount < 10 Then Resume
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        ' Answering No closes the screen with m_shoWhereToGo 0. Answering Yes restores the wait
        ' cursor and retries.
        If MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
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
        ' This uses the same retry scheme as GetLocalConnection: nine silent retries, then a
        ' question on each further failure. No closes the screen with m_shoWhereToGo 0.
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
            Me.Close()
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If
    End Sub

    Private Sub CloseConnections()
        ' Open and broken connections are closed, and already-closed ones are skipped, so this can
        ' run more than once.
        For Each conOne As OleDbConnection In {m_Connection, m_Connection2, m_ConnectionDB1, m_ConnectionDB2, m_ConnectionDB3,
                                               m_ConnectionDB4, m_ConnectionDB5, m_ConnectionW}
            If conOne.State = ConnectionState.Open Or conOne.State = ConnectionState.Broken Then conOne.Close()
        Next
    End Sub

#End Region

End Class
