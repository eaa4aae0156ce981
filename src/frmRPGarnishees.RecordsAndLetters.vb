Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmRPGarnishees
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the text passed to UpLow and read back from it by the Leave handlers.
    ''' </summary>
    Private m_strSender As String

#Region "OnLoad"

    ''' <summary>
    ''' Each of the five database slots whose online ID is non-empty becomes one lstDB entry. Slot 1
    ''' is shown as the local database and slots 2 to 5 use p_strOnlineName1 to p_strOnlineName4.
    ''' The 200 spaces push the slot digit out of view. For example, with slots 1 and 3 filled, the
    ''' list holds two items ending in "1" and "3".
    ''' </summary>
    Private Sub frmGarnishees_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim shoX As Short
        ' The database number is the last character of each entry; Shown and lstDB read it back.
        For shoX = 1 To 5 Step 1
            ' In a Visual Basic string comparison Nothing counts as "", so an unset slot fails
            ' this test in the same way as an empty one.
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
    ''' Shown runs once the form is on screen. The database choice is made here rather than in Load,
    ''' because Load has only just filled lstDB.
    ''' </summary>
    Private Sub frmGarnishees_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' DoEvents lets the form finish painting before DoOnShow starts its blocking database
        ' reads.
        System.Windows.Forms.Application.DoEvents()

        ' From the account screen the account's own database stays chosen. From the menu, with two or
        ' more databases the panel lets the user choose; otherwise the single entry's database is used.
        If p_shoGarnisheesFrom1 = 1 Then
            DoOnShow()
        ElseIf lstDB.Items.Count > 1 Then
            ' With the panel open nothing is loaded. p_shoDataBase stays as it was until
            ' lstDB_DoubleClick sets it and calls DoOnShow.
            Panel1.Visible = True
        ElseIf lstDB.Items.Count = 1 Then
            ' Right takes the slot digit from the end of the only item, and Val turns it into the
            ' number. For example, an item ending in "3" selects database 3. If lstDB is empty,
            ' none of the branches run and the screen stays unloaded.
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Items(0), 1))
            DoOnShow()
        End If

    End Sub

    ''' <summary>
    ''' A double-click on empty space leaves SelectedIndex at -1, so no database is chosen and the
    ''' panel stays open.
    ''' </summary>
    Private Sub lstDB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDB.DoubleClick
        If lstDB.SelectedIndex > -1 Then
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(lstDB.Text, 1))
            ' The panel is hidden and the form repainted before the loads, so it does not stay
            ' drawn while PopulateNameList waits on the database.
            Panel1.Visible = False
            System.Windows.Forms.Application.DoEvents()
            DoOnShow()
        End If
    End Sub

    ''' <summary>
    ''' Both lists must load after p_shoDataBase is final. PopulateNameList reads from the chosen
    ''' database, while PopulateLetterList always reads from the local one. The timers start last
    ''' because TimerUser_Tick picks its connection from p_shoDataBase, and its Case Else would send
    ''' any other value to database 5.
    ''' </summary>
    Private Sub DoOnShow()
        PopulateNameList()
        ' PopulateNameList and PopulateLetterList share m_recSelect and m_daDataAdapter. Running
        ' them one after the other, never nested, keeps each fill intact.
        PopulateLetterList()
        cmdNew.Enabled = True
        TimerUser.Enabled = True
        TimerSync.Enabled = True
    End Sub

    Private Sub frmGarnishees_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The timers stop first, so no tick can reach a connection that CloseConnections is about
        ' to close.
        TimerUser.Enabled = False
        TimerSync.Enabled = False
        TimerDelay.Enabled = False

        ' The garnishee this user has open is released for the others.
        If p_shoDataBase > 0 And m_shoIsLocked = 0 Then
            ' The release matches on WhoOpened rather than on IdNumber. It therefore clears every
            ' garnishee this user holds in the chosen database. It uses the same upper-cased user
            ' ID that PopulateFields wrote. It is skipped when no database was chosen
            ' (p_shoDataBase 0) and when the record shown was locked by someone else.
            DatabaseWrite("UPDATE Garnishees SET WhoOpened = '' WHERE WhoOpened = ?", UCase(p_strUserID(p_shoDataBase) & ""))
        End If

        ' Every connection field that is open or broken is closed here, whether or not this
        ' session used it.
        CloseConnections()
        ' Opened from the menu (not from an account): back to the menu.
        If p_shoGarnisheesFrom1 = 0 Then frmRPMenu.Show()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Close raises FormClosed, which releases the hold, stops the timers and closes the
        ' connections.
        Me.Close()
    End Sub

#End Region

#Region "Records"

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        CreateNew()
    End Sub

    ''' <summary>
    ''' Fills the fields from the garnishee whose IdNumber is in txtIdNumber. A garnishee another user
    ''' has open (WhoOpened) is shown but cannot be saved; otherwise this user takes it.
    ''' </summary>
    Private Sub PopulateFields()

        Dim strSQL As String
        Dim strWhoOpened As String
        ' Appending "" turns a missing user ID into "". The lock test and both WhoOpened writes
        ' then compare against the same upper-case text.
        Dim strUser As String = UCase(p_strUserID(p_shoDataBase) & "")

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        strSQL = "SELECT * FROM Garnishees WHERE IdNumber = ?"
        ' The placeholder order must match the parameter order below: IdNumber first, then
        ' OnlineID on online databases only.
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = ?"
        strSQL = strSQL & ";"

        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select

        m_daDataAdapter.SelectCommand.Parameters.Clear()
        ' The IdNumber comes from the text box, trimmed, so the caller must set txtIdNumber before
        ' calling.
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("IdNumber", Trim(txtIdNumber.Text))
        If p_shoDataBase > 1 Then m_daDataAdapter.SelectCommand.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase) & "")

        ' A new table holds only the Garnishees columns of this select. The list methods later
        ' clear and refill this same field.
        m_recSelect = New DataTable()
        m_daDataAdapter.Fill(m_recSelect)

        ' When no row matches, the boxes keep their previous text and no lock is taken. The change
        ' flags below are still reset.
        If m_recSelect.Rows.Count > 0 Then
            txtListName.Text = Trim(m_recSelect.Rows(0)("ListName").ToString)
            txtFullName.Text = Trim(m_recSelect.Rows(0)("FullName").ToString)
            txtContact.Text = Trim(m_recSelect.Rows(0)("Contact").ToString)
            txtAddress1.Text = Trim(m_recSelect.Rows(0)("Address1").ToString)
            txtAddress2.Text = Trim(m_recSelect.Rows(0)("Address2").ToString)
            txtPhone1.Text = Trim(m_recSelect.Rows(0)("Phone1").ToString)
            txtPhone2.Text = Trim(m_recSelect.Rows(0)("Phone2").ToString)
            txtCell.Text = Trim(m_recSelect.Rows(0)("Cell").ToString)
            txtFax.Text = Trim(m_recSelect.Rows(0)("Fax").ToString)
            txtWebSite.Text = Trim(m_recSelect.Rows(0)("WebSite").ToString)
            txtEmail.Text = Trim(m_recSelect.Rows(0)("Email").ToString)
            txtNotes.Text = Trim(m_recSelect.Rows(0)("Notes").ToString)
            ' A Boolean column gives "True" from ToString, and UCase turns that into "TRUE". A
            ' null column gives "", so the box is left unchecked.
            chkGroup1.Checked = (UCase(m_recSelect.Rows(0)("Group1").ToString) = "TRUE")
            chkGroup2.Checked = (UCase(m_recSelect.Rows(0)("Group2").ToString) = "TRUE")
            chkGroup3.Checked = (UCase(m_recSelect.Rows(0)("Group3").ToString) = "TRUE")
            chkGroup4.Checked = (UCase(m_recSelect.Rows(0)("Group4").ToString) = "TRUE")
            chkGroup5.Checked = (UCase(m_recSelect.Rows(0)("Group5").ToString) = "TRUE")
            chkGroup6.Checked = (UCase(m_recSelect.Rows(0)("Group6").ToString) = "TRUE")
            chkUpLow.Checked = (UCase(m_recSelect.Rows(0)("UpLow").ToString) = "TRUE")
            strWhoOpened = UCase(Trim(m_recSelect.Rows(0)("WhoOpened").ToString))

            m_shoIsLocked = 0
            ' A lock needs a non-empty WhoOpened that differs from this user. A record the user
            ' already holds, or one nobody holds, opens normally.
            If strWhoOpened > "" And strWhoOpened <> strUser Then
                m_shoIsLocked = 1
                ' The wait cursor is reset before the message box, so the pointer is normal while
                ' the warning is up.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox("This Garnishee is locked by: " & strWhoOpened & "   " & "You will not be able to save any changes.", MsgBoxStyle.Critical)
            Else
                ' A user holds one garnishee at a time: the one shown before is released.
                DatabaseWrite("UPDATE Garnishees SET WhoOpened = '' WHERE WhoOpened = ?", strUser)
                ' With p_shoMaster non-zero the user's earlier hold is still released, but no new
                ' hold is written for this record.
                If p_shoMaster = 0 Then
                    DatabaseWrite("UPDATE Garnishees SET WhoOpened = ? WHERE IdNumber = ?", strUser, Trim(txtIdNumber.Text))
                End If
            End If
        End If

        ' These lines only enable the links when the loaded record has a value. txtWebSite_Leave
        ' and txtEmail_Leave set them in both directions.
        If Trim(txtWebSite.Text) > "" Then LinkLabel3.Enabled = True
        If Trim(txtEmail.Text) > "" Then LinkLabel1.Enabled = True

        ' Filling the fields raised the change flags; the record as read is unchanged.
        m_shoAddressChanged = 0
        m_shoIDFieldsChanged = 0
        ' Save stays off until an edit raises Fields_Changed.
        cmdSave.Enabled = False

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Writes the shown garnishee: a new one (m_shoIsNew = 1) gets a new IdNumber and is inserted,
    ''' otherwise its row is updated. Saving releases the garnishee (WhoOpened), since the fields are
    ''' cleared afterwards. A garnishee locked by another user is not written.
    ''' </summary>
    Private Sub SaveRecord()

        Dim strSQL As String
        Dim strID As String

        ' A locked record returns before any write or sync entry is made.
        If m_shoIsLocked = 1 Then Exit Sub

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' CheckGarnishees has doubled the apostrophes in the boxes for SQL text; parameters take the
        ' value as typed, so the doubling is undone here.
        Dim aryValues() As Object = {Replace(Trim(txtListName.Text), "''", "'"), Replace(Trim(txtFullName.Text), "''", "'"),
            Replace(Trim(txtContact.Text), "''", "'"), Replace(Trim(txtAddress1.Text), "''", "'"),
            Replace(Trim(txtAddress2.Text), "''", "'"), Replace(Trim(txtPhone1.Text), "''", "'"),
            Replace(Trim(txtPhone2.Text), "''", "'"), Replace(Trim(txtCell.Text), "''", "'"),
            Replace(Trim(txtFax.Text), "''", "'"), Replace(Trim(txtWebSite.Text), "''", "'"),
            Replace(Trim(txtEmail.Text), "''", "'"), Replace(Trim(txtNotes.Text), "''", "'"),
            chkGroup1.Checked, chkGroup2.Checked, chkGroup3.Checked, chkGroup4.Checked, chkGroup5.Checked,
            chkGroup6.Checked, chkUpLow.Checked}

        ' An empty IdNumber box is treated as a new record even when m_shoIsNew is 0.
        If m_shoIsNew = 1 Or Trim(txtIdNumber.Text) = "" Then
            ' NewIDNumber sleeps for 1.1 seconds, so every insert takes at least that long.
            strID = NewIDNumber()
            strSQL = "INSERT INTO Garnishees (ListName, FullName, Contact, Address1, Address2, Phone1, Phone2, Cell,"
            strSQL = strSQL & " Fax, WebSite, Email, Notes, Group1, Group2, Group3, Group4, Group5, Group6, UpLow,"
            ' Nineteen placeholders take aryValues (twelve texts, then seven check boxes).
            ' WhoOpened is the literal '', and the last two placeholders take IdNumber and
            ' OnlineID, in the order Concat appends them. Adding a column means changing the list,
            ' the placeholders and aryValues together.
            strSQL = strSQL & " WhoOpened, IdNumber, OnlineID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '', ?, ?);"
            ' On the local database OnlineID is still stored, using p_strOnlineID(1).
            DatabaseWrite(strSQL, aryValues.Concat({strID, p_strOnlineID(p_shoDataBase) & ""}).ToArray())
        Else
            strID = Trim(txtIdNumber.Text)
            strSQL = "UPDATE Garnishees SET ListName = ?, FullName = ?, Contact = ?, Address1 = ?, Address2 = ?,"
            strSQL = strSQL & " Phone1 = ?, Phone2 = ?, Cell = ?, Fax = ?, WebSite = ?, Email = ?, Notes = ?,"
            strSQL = strSQL & " Group1 = ?, Group2 = ?, Group3 = ?, Group4 = ?, Group5 = ?, Group6 = ?, UpLow = ?,"
            ' Setting WhoOpened to '' in the same statement releases the user's hold as part of
            ' the save.
            strSQL = strSQL & " WhoOpened = '' WHERE IdNumber = ?"
            If p_shoDataBase > 1 Then
                ' On online databases the OnlineID filter keeps the update to this company's row,
                ' even where IdNumbers repeat across companies.
                strSQL = strSQL & " AND OnlineID = ?;"
                DatabaseWrite(strSQL, aryValues.Concat({strID, p_strOnlineID(p_shoDataBase) & ""}).ToArray())
            Else
                DatabaseWrite(strSQL & ";", aryValues.Concat({strID}).ToArray())
            End If
        End If

        ' The sync program carries the garnishee to the online database.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' Each save adds one RPSyncGarnishees row, so saving the same record twice queues it
            ' twice.
            DatabaseWrite("INSERT INTO RPSyncGarnishees (IdNumber, OnlineID) VALUES (?, ?);", strID, p_strOnlineID(p_shoDataBase) & "")
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Dim strID As String
        Dim strName As String

        ' With nothing selected there is no IdNumber to parse, so the handler returns.
        If lstOtherNames.SelectedIndex < 0 Then Exit Sub

        ' The IdNumber follows the last "#" of the item; the name is the text before it.
        strID = Mid(lstOtherNames.Text, InStrRev(lstOtherNames.Text, "#") + 1)
        ' Worked example: the item "North Branch", 100 spaces, "#42" has its "#" at position 113.
        ' Mid from position 114 gives "42". Left of 112 characters, trimmed, gives "North Branch".
        ' A "#" inside the name stays with the name, because the split uses the last "#".
        strName = Trim(Microsoft.VisualBasic.Left(lstOtherNames.Text, InStrRev(lstOtherNames.Text, "#") - 1))

        ' DefaultButton2 makes No the default answer, so pressing Enter cancels. Any answer other
        ' than Yes also turns the Delete button off.
        If MsgBox("Are you sure you want to delete " & strName & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Delete Garnishee?") <> MsgBoxResult.Yes Then
            cmdDelete.Enabled = False
            Exit Sub
        End If

        If p_shoDataBase > 1 Then
            ' Online databases filter on OnlineID as well, so only this company's row with that
            ' IdNumber is removed.
            DatabaseWrite("DELETE FROM Garnishees WHERE IdNumber = ? AND OnlineID = ?;", strID, p_strOnlineID(p_shoDataBase) & "")
        Else
            DatabaseWrite("DELETE FROM Garnishees WHERE IdNumber = ?;", strID)
        End If
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' The delete queue records only IdNumber, unlike RPSyncGarnishees, which also stores
            ' OnlineID.
            DatabaseWrite("INSERT INTO RPSyncDeleteGarnishees (IdNumber) VALUES (?);", strID)
        End If

        ' The fields are cleared only when the deleted garnishee is the one on screen. Otherwise
        ' the open record stays as it is.
        If Trim(txtIdNumber.Text) = strID Then
            Call ClearFields()
            Call DisableFields()
        End If
        ' The list is rebuilt from the database, so the deleted item disappears and the selection
        ' is lost. That is why Delete is turned off below.
        Call PopulateNameList()
        cmdDelete.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs one statement with its values as parameters on the chosen database; on the local
    ''' database it is repeated on the backup when p_shoUseBK is 1.
    ''' </summary>
    Private Sub DatabaseWrite(ByVal strSQL As String, ByVal ParamArray aryValues() As Object)

        Dim cmdWrite As OleDbCommand
        Dim shoPass As Short

        ' Pass 1 writes to the chosen database. Pass 2 writes to the backup, and only for the
        ' local database when p_shoUseBK is 1. In every other case cmdWrite stays Nothing on pass
        ' 2 and the loop ends. Online databases still check their connection on pass 2, but they
        ' never write twice.
        For shoPass = 1 To 2
            ' Resetting cmdWrite on each pass is what ends the loop when a pass has no target.
            cmdWrite = Nothing
            Select Case p_shoDataBase
                Case 1
                    If shoPass = 1 Then
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        cmdWrite = m_command
                    ElseIf p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                        cmdWrite = m_command1
                    End If
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    If shoPass = 1 Then cmdWrite = m_commandDB2
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    If shoPass = 1 Then cmdWrite = m_commandDB3
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    If shoPass = 1 Then cmdWrite = m_commandDB4
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    If shoPass = 1 Then cmdWrite = m_commandDB5
            End Select
            If cmdWrite Is Nothing Then Exit For

            ' The form's shared command objects are reused. Clearing the parameters stops values
            ' from an earlier statement from shifting the positional placeholders.
            cmdWrite.CommandText = strSQL
            cmdWrite.Parameters.Clear()
            For Each objValue As Object In aryValues
                ' OleDb ignores the name "Value" and binds by position, so aryValues must follow
                ' the order of the "?" marks. The number of values must equal the number of
                ' placeholders.
                cmdWrite.Parameters.AddWithValue("Value", objValue)
            Next
            Try
                cmdWrite.ExecuteNonQuery()
            Catch ex As Exception
                ' Three message texts are treated as passing conditions: network error, record
                ' lock and timeout. These get one retry after waiting p_shoTimer * 7 milliseconds.
                ' Any other error is reported at once.
                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                    Try
                        cmdWrite.ExecuteNonQuery()
                    Catch exc As Exception
                        MsgBox("RecoveryPro - Garnishees Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        ' Leaving here also skips pass 2, so the backup is not written after the
                        ' main write fails. The caller carries on unaware of the failure.
                        Exit Sub
                    End Try
                Else
                    MsgBox("RecoveryPro - Garnishees Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                    ' As with a failed retry, the caller is not told, and a second pass is not
                    ' attempted.
                    Exit Sub
                End If
            End Try
        Next shoPass

    End Sub

    ''' <summary>
    ''' Builds an ID from the current date and time with spaces, colons and slashes removed, followed
    ''' by p_strComputerNumber, as the account screen makes its creditor IDs.
    ''' </summary>
    Private Function NewIDNumber() As String

        Dim strNewString As String = ""
        Dim shoCounter As Short
        ' CStr(Now) follows the machine's date and time format. Only spaces, colons and slashes
        ' are removed, so any other separators or AM/PM letters stay in the ID.
        Dim strTest As String = CStr(Now)
        Dim strLetter As String

        For shoCounter = 1 To Len(strTest)
            strLetter = Mid(strTest, shoCounter, 1)
            If strLetter <> " " And strLetter <> ":" And strLetter <> "/" Then
                strNewString = strNewString & strLetter
            End If
        Next

        ' CStr(Now) changes only once per second, so waiting 1.1 seconds makes the next ID differ.
        System.Threading.Thread.Sleep(1100)

        ' Two computers with different p_strComputerNumber values get different IDs even when they
        ' create records in the same second.
        Return strNewString & p_strComputerNumber

    End Function

#End Region

#Region "Fields"

    ' Any edit marks the record changed and offers Save; ClearFields and PopulateFields reset the flags
    ' after they fill the fields.
    Private Sub Fields_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtListName.TextChanged, txtFullName.TextChanged, txtContact.TextChanged, txtAddress1.TextChanged, txtAddress2.TextChanged, txtPhone1.TextChanged, txtPhone2.TextChanged, txtCell.TextChanged, txtFax.TextChanged, txtWebSite.TextChanged, txtEmail.TextChanged, txtNotes.TextChanged, chkGroup1.CheckedChanged, chkGroup2.CheckedChanged, chkGroup3.CheckedChanged, chkGroup4.CheckedChanged, chkGroup5.CheckedChanged, chkGroup6.CheckedChanged, chkUpLow.CheckedChanged
        ' Filling the fields in code also raises this handler. That is why PopulateFields resets
        ' the flags and turns Save off after filling.
        m_shoAddressChanged = 1
        cmdSave.Enabled = True
    End Sub

    ' The list shows ListName, so a change to it is an ID field change.
    Private Sub txtListName_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtListName.TextChanged
        ' txtListName.TextChanged also raises Fields_Changed, so a list-name edit sets both flags.
        m_shoIDFieldsChanged = 1
    End Sub

    Private Sub NameFields_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtListName.Leave, txtFullName.Leave, txtContact.Leave, txtAddress1.Leave, txtAddress2.Leave
        ' sender is an Object, and .text is resolved at run time under Option Strict Off. Recasing
        ' happens only when UpLow is checked and the box has non-blank text.
        If chkUpLow.Checked = True And Trim(sender.text) > "" Then
            ' The text is lower-cased first because UpLow only raises letters. Without this,
            ' existing capitals in the middle of words would stay.
            m_strSender = Trim(LCase(sender.text))
            UpLow()
            ' When the recased text differs from what was typed, setting Text raises TextChanged.
            ' Save is then enabled through Fields_Changed.
            sender.text = m_strSender
        End If
    End Sub

    Private Sub txtWebSite_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtWebSite.Leave
        LinkLabel3.Enabled = (Trim(txtWebSite.Text) > "")
    End Sub

    Private Sub txtEmail_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtEmail.Leave
        LinkLabel1.Enabled = (Trim(txtEmail.Text) > "")
    End Sub

    ''' <summary>
    ''' Capitalises the first letter of each word of m_strSender, which the caller has lower-cased:
    ''' "north branch bank" gives "North Branch Bank", "p.o. box 12" gives "P.O. Box 12".
    ''' </summary>
    Private Sub UpLow()
        Dim strOut As String = ""
        Dim strLetter As String
        ' Starting strPrevious as a space makes the first character count as the start of a word.
        Dim strPrevious As String = " "
        Dim shoI As Short
        For shoI = 1 To Len(m_strSender)
            strLetter = Mid(m_strSender, shoI, 1)
            ' A word starts after a space, hyphen, period, slash or opening parenthesis. For
            ' example, "smith-jones (east)" becomes "Smith-Jones (East)".
            If strPrevious = " " Or strPrevious = "-" Or strPrevious = "." Or strPrevious = "/" Or strPrevious = "(" Then
                ' UCase leaves digits and symbols unchanged, so "12b" stays "12b". Only the
                ' character right after a separator is raised.
                strLetter = UCase(strLetter)
            End If
            strOut = strOut & strLetter
            strPrevious = strLetter
        Next
        m_strSender = strOut
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If Trim(txtEmail.Text) = "" Then Exit Sub
        Try
            LinkLabel1.LinkVisited = True
            ' Process.Start receives the mailto text with a space after the colon. Any failure to
            ' start the handler is caught and shown as a message.
            System.Diagnostics.Process.Start("mailto: " & Trim(txtEmail.Text))
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        If Trim(txtWebSite.Text) = "" Then Exit Sub
        Try
            LinkLabel3.LinkVisited = True
            ' The web-site text goes to Process.Start unchanged, so what opens depends on what the
            ' user typed. Failures are caught here.
            System.Diagnostics.Process.Start(Trim(txtWebSite.Text))
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

#Region "Letters"

    ''' <summary>
    ''' Lists the letters marked for garnishees. As on the account screen, the letter list always
    ''' comes from the local database, and each item carries its path after the last "#".
    ''' </summary>
    Private Sub PopulateLetterList()

        Dim strSQL As String
        Dim lngCount As Long
        Dim strName As String
        Dim strPath As String

        lstLetters.Items.Clear()
        lblLetterName.Text = ""
        lblPathName.Text = ""
        ' The open button stays off until a letter with a non-empty path is clicked.
        cmdOpenLetter3.Enabled = False

        strSQL = "SELECT LetterName, LetterPath FROM NonScheduledLetters"
        ' Only letters with the Garnishees flag set are listed.
        strSQL = strSQL & " WHERE Garnishees = TRUE;"

        ' m_Connection is used whatever p_shoDataBase is, so online users see the local database's
        ' letters.
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection)

        ' Clear removes the rows but keeps the columns of earlier fills. Fill adds LetterName and
        ' LetterPath alongside them, and the loop reads only by column name.
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)
        For lngCount = 0 To m_recSelect.Rows.Count - 1
            strName = Trim(m_recSelect.Rows(lngCount)("LetterName").ToString)
            strPath = Trim(m_recSelect.Rows(lngCount)("LetterPath").ToString)
            ' Items use the same layout as the name list: the name, 100 spaces, "#" and the path.
            ' lstLetters_MouseClick splits them at the last "#".
            lstLetters.Items.Add(strName & Space(100) & "#" & strPath)
        Next

    End Sub

    Private Sub lstLetters_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstLetters.MouseClick
        If lstLetters.SelectedIndex > -1 Then
            ' The name is everything before the last "#", trimmed of its padding. The path is
            ' everything after it.
            lblLetterName.Text = Trim(Microsoft.VisualBasic.Left(lstLetters.Text, InStrRev(lstLetters.Text, "#") - 1))
            lblPathName.Text = Mid(lstLetters.Text, InStrRev(lstLetters.Text, "#") + 1)
            cmdOpenLetter3.Enabled = (lblPathName.Text > "")
        End If
    End Sub

    Private Sub lstLetters_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstLetters.MouseDoubleClick
        ' The click logic runs first, so a double-click works even when no single click came
        ' before it. The letter opens only if that left the button enabled.
        lstLetters_MouseClick(sender, e)
        If cmdOpenLetter3.Enabled = True Then cmdOpenLetter3.PerformClick()
    End Sub

    Private Sub cmdOpenLetter3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenLetter3.Click
        If Trim(lblPathName.Text) = "" Then Exit Sub
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' Process.Start opens the path with whatever program is associated with it.
            System.Diagnostics.Process.Start(Trim(lblPathName.Text))
        Catch ex As Exception
            MsgBox("Unable to open link that was clicked.", MsgBoxStyle.Critical)
        End Try
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

#Region "Timers"

    ''' <summary>
    ''' Writes RecoveryPro's own time to the SyncIDTable, as the menu's TimerSync does.
    ''' </summary>
    Private Sub TimerSync_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSync.Tick
        ' The timer is off during the write, so no tick can fire while the failure message box is
        ' open. It is switched back on at the end, whether or not the write succeeded.
        TimerSync.Enabled = False
        If (m_ConnectionW.State = ConnectionState.Closed) Or (m_ConnectionW.State = ConnectionState.Broken) Then
            GetConnectionW()
        End If
        ' The statement has no WHERE clause, so every row of SyncIDTable receives the time.
        m_commandW.CommandText = "UPDATE SyncIDTable SET RPTime = '" & Now & "';"
        Try
            m_commandW.ExecuteNonQuery()
        Catch excError As Exception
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
        Dim strSQL As String

        ' The timer is paused for the duration of this tick and switched back on at the end.
        TimerUser.Enabled = False

        strSQL = "UPDATE Users SET CurrentSigned = ?, SignOutTime = ? WHERE UserName = ?"
        ' The OnlineID filter is added for online databases and for a local database that has an
        ' online company. Its parameter below follows the same condition.
        If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then strSQL = strSQL & " AND OnlineID = ?"
        strSQL = strSQL & ";"

        Select Case p_shoDataBase
            Case 1
                ' A local user with an online company and internet access is updated in the online
                ' DB1 users table. Otherwise the separate local users database behind
                ' m_Connection2 is used.
                If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                    GetOnlineConnection(m_ConnectionDB1)
                    cmdUser = m_commandUserDB1
                Else
                    GetConnection2()
                    cmdUser = m_commandUser2
                End If
            Case 2
                ' Unlike the reads, the online cases call the getter without checking state.
                ' GetOnlineConnection checks the state itself, so an already open connection is
                ' left alone.
                GetConnectionDB2()
                cmdUser = m_commandDB2
            Case 3
                GetConnectionDB3()
                cmdUser = m_commandDB3
            Case 4
                GetConnectionDB4()
                cmdUser = m_commandDB4
            ' Case Else covers database 5 and any other value of p_shoDataBase.
            Case Else
                GetConnectionDB5()
                cmdUser = m_commandDB5
        End Select

        Try
            cmdUser.CommandText = strSQL
            cmdUser.Parameters.Clear()
            ' CurrentSigned and SignOutTime each take a separate UtcNow reading, so the two values
            ' can differ by the time between the calls.
            cmdUser.Parameters.AddWithValue("CurrentSigned", Date.UtcNow)
            cmdUser.Parameters.AddWithValue("SignOutTime", Date.UtcNow)
            ' If(…, "") binds "" when no user ID is set, and such a user name matches no row.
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

    Private Sub GetConnection()
        ' On an error, Resume repeats the statement that failed. Nine retries happen without
        ' prompting, and the tenth failure asks the user.
        On Error GoTo DiaErr1
        Dim intCount As Short
        ' A Broken connection must be closed before Open can be called on it.
        If m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection.State = ConnectionState.Closed Then m_Connection.Open()
        ' The cursor is reset here, so a wait cursor set by the caller ends once the connection
        ' opens.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
DiaErr1:
        intCount = intCount + 1
        ' intCount is never reset after the user chooses Yes. From then on, each further failure
        ' asks again instead of retrying silently.
        If intCount < 10 Then Resume
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. The Garnishees screen will now close.", MsgBoxStyle.Critical)
            ' After Close the routine returns normally. The caller continues with the connection
            ' still closed.
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    Private Sub GetConnection1()
        ' This routine follows the same retry scheme as GetConnection, for the backup database
        ' used by DatabaseWrite's second pass.
        On Error GoTo DiaErr2
        Dim intCount As Short
        If m_Connection1.State = ConnectionState.Broken Then m_Connection1.Close()
        If m_Connection1.State = ConnectionState.Closed Then m_Connection1.Open()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub
DiaErr2:
        intCount = intCount + 1
        If intCount < 10 Then Resume
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox("There was a problem finding the RecoveryProBK.mdb (backup) database. See preferences for options or contact support.", MsgBoxStyle.Critical)
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    ''' <summary>
    ''' This routine follows the same retry scheme for the local users database, which
    ''' TimerUser_Tick uses when it is not writing online.
    ''' </summary>
    Private Sub GetConnection2()
        On Error GoTo DiaErr4
        Dim intCount As Short
        If m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        If m_Connection2.State = ConnectionState.Closed Then m_Connection2.Open()
        Exit Sub
DiaErr4:
        intCount = intCount + 1
        If intCount < 10 Then Resume
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. The Garnishees screen will now close.", MsgBoxStyle.Critical)
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    ''' <summary>
    ''' This routine follows the same retry scheme for the connection that TimerSync_Tick writes
    ''' through.
    ''' </summary>
    Private Sub GetConnectionW()
        On Error GoTo DiaErr3
        Dim intCount As Short
        If m_ConnectionW.State = ConnectionState.Broken Then m_ConnectionW.Close()
        If m_ConnectionW.State = ConnectionState.Closed Then m_ConnectionW.Open()
        Exit Sub
DiaErr3:
        intCount = intCount + 1
        If intCount < 10 Then Resume
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. The Garnishees screen will now close.", MsgBoxStyle.Critical)
            Me.Close()
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If
    End Sub

    Private Sub GetConnectionDB2()
        ' The four online slots share GetOnlineConnection and differ only in which connection
        ' field they pass.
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
        ' shoTries is local, so every call starts a fresh count of ten attempts.
        Dim shoTries As Short
        On Error GoTo L0
        ' The connection is passed by reference, so Close and Open act on the form's own
        ' connection field.
        If conOnline.State = ConnectionState.Broken Then conOnline.Close()
        If conOnline.State = ConnectionState.Closed Then conOnline.Open()
        Exit Sub
L0:
        shoTries = shoTries + 1
        If shoTries < 10 Then Resume
        ' The busy prompt for online servers mirrors the one for local databases.
        Cursor.Current = Cursors.Default
        If MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Server Busy - Retry?") = MsgBoxResult.No Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            ' Answering No closes the form, and the caller then continues with the connection
            ' still closed.
            Me.Close()
        Else
            Cursor.Current = Cursors.WaitCursor
            Resume
        End If
    End Sub

    ''' <summary>
    ''' Only connections that are Open or Broken are closed. Closed ones are left alone, so calling
    ''' this twice is harmless.
    ''' </summary>
    Private Sub CloseConnections()
        If m_Connection.State = ConnectionState.Open Or m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection1.State = ConnectionState.Open Or m_Connection1.State = ConnectionState.Broken Then m_Connection1.Close()
        If m_ConnectionDB2.State = ConnectionState.Open Or m_ConnectionDB2.State = ConnectionState.Broken Then m_ConnectionDB2.Close()
        If m_ConnectionDB3.State = ConnectionState.Open Or m_ConnectionDB3.State = ConnectionState.Broken Then m_ConnectionDB3.Close()
        If m_ConnectionDB4.State = ConnectionState.Open Or m_ConnectionDB4.State = ConnectionState.Broken Then m_ConnectionDB4.Close()
        If m_ConnectionDB5.State = ConnectionState.Open Or m_ConnectionDB5.State = ConnectionState.Broken Then m_ConnectionDB5.Close()
        If m_ConnectionW.State = ConnectionState.Open Or m_ConnectionW.State = ConnectionState.Broken Then m_ConnectionW.Close()
        If m_Connection2.State = ConnectionState.Open Or m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        If m_ConnectionDB1.State = ConnectionState.Open Or m_ConnectionDB1.State = ConnectionState.Broken Then m_ConnectionDB1.Close()
    End Sub

#End Region

End Class
