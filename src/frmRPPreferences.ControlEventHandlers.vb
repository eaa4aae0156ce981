Imports System.Data.OleDb

''' <summary>
''' The handlers the designer's controls wait for: save and cancel, colours, paths, users, non-scheduled
''' letters, letter headers, debt pools, statuses, rates, statement pickers, the Leave checks, add-ons,
''' the online-database options and the two timers. None acts while the loader fills the controls
''' (m_shoFirstThrough = 0).
''' </summary>
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    Private m_shoAldenia As Short

    '******************************
    ' G2. SAVE AND CANCEL
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Both buttons stay off while the prompts and SaveAll run, so a second click cannot start
        ' another save; they come back on only when SaveAll leaves m_shoWhereToGo at 0.
        cmdSave.Enabled = False
        cmdCancel.Enabled = False
        ' Pending edits on the users and letters tabs are offered first, as SaveAccess asks for the
        ' ClientWatch edits.
        If m_shoUserChanged = 1 And cmdSaveUser.Enabled = True Then
            If MsgBox("You have changed a user without saving it. Do you want to save the user?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save User?") = MsgBoxResult.Yes Then
                SaveUsers()
            End If
        End If
        If m_shoAccessChanged = 1 Then
            If MsgBox("You have changed the ClientWatch access without saving it. Do you want to save it?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save Access?") = MsgBoxResult.Yes Then
                SaveAccess()
            End If
        End If
        ' SaveAll reads and may reset this flag: 1 on return means the save went through, 0 means
        ' it refused and the form must stay open.
        m_shoWhereToGo = 1
        SaveAll()
        ' The database paths are joined into the connection strings when the program starts, so a new
        ' path takes effect only after a restart.
        If m_shoWhereToGo = 1 And m_shoPathChanged = 1 Then m_shoWhereToGo = 2
        ' A refused save keeps the form open and gives both buttons back, so the user can correct
        ' the field SaveAll complained about.
        If m_shoWhereToGo = 0 Then
            cmdSave.Enabled = True
            cmdCancel.Enabled = True
            Exit Sub
        End If
        ' The form closes with m_shoWhereToGo at 1, or at 2 when a database path changed.
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Zero marks the close as one without a save; nothing written earlier by the per-tab Save
        ' buttons is undone.
        m_shoWhereToGo = 0
        Me.Close()
    End Sub

    '******************************
    ' G3. COLOURS: the chosen button of each group reads "Selected"; SaveAll stores its number.
    Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault1.Click, cmdDefault2.Click, cmdDefault3.Click, cmdDefault4.Click, cmdDefault5.Click, cmdDefault6.Click, cmdDefault7.Click
        ' Clearing all seven captions first means exactly one button of the group reads "Selected"
        ' afterwards, which is how SaveAll tells which one was picked.
        For Each cmdButton As Button In New Button() {cmdDefault1, cmdDefault2, cmdDefault3, cmdDefault4, cmdDefault5, cmdDefault6, cmdDefault7}
            cmdButton.Text = ""
        Next
        ' The sender is late bound, so whichever of the seven buttons was clicked takes the
        ' caption.
        sender.Text = "Selected"
    End Sub

    Private Sub cmdColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColor1.Click, cmdColor2.Click, cmdColor3.Click, cmdColor4.Click, cmdColor5.Click, cmdColor6.Click, cmdColor7.Click
        For Each cmdButton As Button In New Button() {cmdColor1, cmdColor2, cmdColor3, cmdColor4, cmdColor5, cmdColor6, cmdColor7}
            cmdButton.Text = ""
        Next
        sender.Text = "Selected"
    End Sub

    Private Sub cmdFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFont1.Click, cmdFont2.Click, cmdFont3.Click, cmdFont4.Click, cmdFont5.Click, cmdFont6.Click, cmdFont7.Click
        ' The font buttons go back to "Color" rather than to blank, so unselected buttons keep a
        ' visible caption.
        For Each cmdButton As Button In New Button() {cmdFont1, cmdFont2, cmdFont3, cmdFont4, cmdFont5, cmdFont6, cmdFont7}
            cmdButton.Text = "Color"
        Next
        sender.Text = "Selected"
    End Sub

    '******************************
    ' G4. DATABASE PATHS
    Private Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathMain.Click, cmdPathBK.Click, cmdPathUser.Click
        ' The main database is the default choice; the two checks below switch the box, the
        ' expected file name and the starting folder when a different button was clicked. For
        ' example, cmdPathBK gives txtDBPathBackUp, "DraraFenBK.mdb" and p_strInitialDirectoryBK.
        Dim txtPath As TextBox = txtDBPathMain
        Dim strFile As String = "DraraFenData.mdb"
        Dim strDirectory As String = p_strInitialDirectoryMain
        ' Buttons are compared by reference, so the sender must be one of the three designer
        ' buttons.
        If sender Is cmdPathBK Then
            txtPath = txtDBPathBackUp
            strFile = "DraraFenBK.mdb"
            strDirectory = p_strInitialDirectoryBK
        ElseIf sender Is cmdPathUser Then
            txtPath = txtDBPathUsers
            strFile = "Users.mdb"
            strDirectory = p_strInitialDirectoryUsers
        End If
        ' The title names the file the chosen box expects, though the filter accepts any .mdb
        ' file.
        OpenFileDialog1.Title = "Select " & strFile
        OpenFileDialog1.Filter = "Access Database (*.mdb)|*.mdb"
        OpenFileDialog1.FileName = ""
        ' A string compared with "" is greater only when it is non-empty, so an empty starting
        ' folder leaves the dialog's own folder in place.
        If strDirectory > "" Then OpenFileDialog1.InitialDirectory = strDirectory
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Only a real change raises m_shoPathChanged, so picking the file already shown does
            ' not make cmdSave_Click mark the close for a restart.
            If txtPath.Text <> OpenFileDialog1.FileName Then
                txtPath.Text = OpenFileDialog1.FileName
                m_shoPathChanged = 1
            End If
        End If
    End Sub

    '******************************
    ' G5. USERS
    Private Sub lstUsers_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstUsers.MouseClick
        ' A click on empty space below the items leaves SelectedIndex at -1 and does nothing.
        If lstUsers.SelectedIndex < 0 Then Exit Sub
        Dim strUser As String = lstUsers.Text
        ' The list row carries fields separated by '#'; each pass drops everything up to the next
        ' '#', so the loop keeps what follows the last one. For example "Smith # Admin # 12"
        ' becomes " Admin # 12" and then " 12". A row without '#' runs once, and since InStr gives
        ' 0, Right keeps the whole text.
        Do
            strUser = Microsoft.VisualBasic.Right(strUser, Len(strUser) - InStr(strUser, "#"))
        Loop While InStr(strUser, "#")
        ' The user now counts as stored, so a later save is an update rather than an insert.
        m_shoUserIsNew = 0
        txtUserIdNumber.Text = strUser
        ' All thirteen rights boxes are unlocked for the selected user; the same thirteen are
        ' unlocked in cmdNewUser_Click.
        For Each chkRight As CheckBox In New CheckBox() {chkAdmin, chkSeeMain, chkAddAcc, chkViewCreditor, chkAssignAcc, chkSeeRates, chkDeleteRecord, chkSeeFind, chkPrintScheduled, chkRestrictedDoc, chkProcessServing, chkPICases, chkLoanModification}
            chkRight.Enabled = True
        Next
        txtUserPassword.Enabled = True
        cmdDeleteUser.Enabled = True
        cmdLogOut.Enabled = True
        ' The id box is filled before this call, so the fields are loaded for the row just
        ' clicked.
        PopulateUserFields()
    End Sub

    Private Sub lstUsers_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstUsers.MouseDoubleClick
        If lstUsers.SelectedIndex < 0 Then Exit Sub
        ' The name box is unlocked only when m_shoIsOwn is 0; otherwise only the password can be
        ' changed.
        If m_shoIsOwn = 0 Then txtUserName.Enabled = True
        txtUserPassword.Enabled = True
    End Sub

    Private Sub cmdNewUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewUser.Click
        ' The fields are cleared first and then flagged as new, so nothing of the previous user is
        ' carried into the insert.
        ClearUserFields()
        m_shoUserIsNew = 1
        m_shoIsOwn = 0
        ' An empty starting name leaves no earlier name for the save to compare with.
        m_strStartName = ""
        For Each chkRight As CheckBox In New CheckBox() {chkAdmin, chkSeeMain, chkAddAcc, chkViewCreditor, chkAssignAcc, chkSeeRates, chkDeleteRecord, chkSeeFind, chkPrintScheduled, chkRestrictedDoc, chkProcessServing, chkPICases, chkLoanModification}
            chkRight.Enabled = True
        Next
        txtUserName.Enabled = True
        txtUserPassword.Enabled = True
        ' A user not yet stored cannot be deleted or logged out, so both buttons stay off until it
        ' is saved and chosen from the list.
        cmdDeleteUser.Enabled = False
        cmdLogOut.Enabled = False
        txtUserName.Focus()
    End Sub

    Private Sub cmdSaveUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveUser.Click
        SaveUsers()
        ' The list is rebuilt after each save, so a new or renamed user appears in it straight
        ' away.
        PopulateUsersList()
    End Sub

    ''' <summary>Clears the signed-in mark of a user whose session was left open.</summary>
    Private Sub cmdLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogOut.Click
        ' The name comes from the name box rather than the list row, so it is the name as loaded
        ' or as edited.
        Dim strUser As String = Trim(txtUserName.Text)
        If lstUsers.SelectedIndex < 0 Or strUser = "" Then Exit Sub
        ' Apostrophes in the name are doubled so it can sit between the quotes of the SQL literal.
        Dim strSQL As String = "UPDATE Users SET LoggedIn = 'No' WHERE UserName = '" & Replace(strUser, "'", "''") & "'"
        ' The OnlineID condition limits the update to this install's rows; it is added for any
        ' database number above 1 and whenever the install has the online option.
        If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then strSQL = strSQL & " AND OnlineID = '" & OnlineValue() & "'"
        strSQL = strSQL & ";"
        ' Database 1 writes locally through m_Connection2, with GetConnection2 passed in to reopen
        ' the connection. With the online option and internet access, the same statement is also
        ' passed through OnlineSQL in m_strSQL and written again through DB1.
        If p_shoDataBase = 1 Then
            WriteThreeTimes(m_Connection2, m_command2, strSQL, AddressOf GetConnection2)
            If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                m_strSQL = strSQL
                OnlineSQL()
                WriteThreeTimes(m_ConnectionDB1, m_commandDB1, m_strSQL, AddressOf GetConnectionDB1)
            End If
        Else
            ' Every other database number goes through DatabaseWrite, which takes its statement
            ' from m_strWrite.
            m_strWrite = strSQL
            DatabaseWrite()
        End If
        MsgBox(strUser & " has been logged out.", MsgBoxStyle.Information)
        ' The list is rebuilt so it shows the cleared sign-in mark.
        PopulateUsersList()
    End Sub

    Private Sub lstAssignDeleted_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAssignDeleted.MouseDoubleClick
        If lstAssignDeleted.SelectedIndex > -1 Then lblAssignDeleted.Text = lstAssignDeleted.Text
    End Sub

    Private Sub lstAssignDefault_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAssignDefault.MouseDoubleClick
        If lstAssignDefault.SelectedIndex > -1 Then lblAssignDefault.Text = lstAssignDefault.Text
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Try
            ' The link text is handed to the shell; a failure to start a browser is caught and
            ' reported instead of ending the program.
            Process.Start(LinkLabel3.Text)
        Catch ex As Exception
            MsgBox("Unable to open the website " & LinkLabel3.Text, MsgBoxStyle.Critical)
        End Try
    End Sub

    '******************************
    ' G6. NON-SCHEDULED LETTERS (local database, as PopulateNameList and PopulateFields read them)
    Private Sub lstNameList_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstNameList.MouseClick
        ' A click on empty space below the items leaves SelectedIndex at -1 and does nothing.
        If lstNameList.SelectedIndex < 0 Then Exit Sub
        Dim strPath As String = lstNameList.Text
        ' The row reads name, '#', path; only the text after the first '#' is kept and trimmed.
        ' For example "Demand # C:\L\Demand.rpt" gives "C:\L\Demand.rpt". Letter names may not
        ' hold '#' (see cmdLetterSave_Click), so the split falls in the right place.
        txtLetterPath.Text = Trim(Microsoft.VisualBasic.Right(strPath, Len(strPath) - InStr(strPath, "#")))
        ' The path in txtLetterPath becomes the key that later updates and deletes use.
        m_shoLetterIsNew = 0
        PopulateFields()
        ' The fields are shown locked; a double-click on the row unlocks them for editing.
        DisableFields()
        cmdDelete.Enabled = True
        ' Add is for new entries from lstMrpt only, so it is turned off while an existing letter
        ' is shown.
        cmdAdd.Enabled = False
    End Sub

    Private Sub lstNameList_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstNameList.MouseDoubleClick
        If lstNameList.SelectedIndex < 0 Then Exit Sub
        EnableFields()
    End Sub

    Private Sub lstMrpt_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstMrpt.MouseClick
        ' Add becomes available only once a file in lstMrpt is picked; cmdAdd_Click turns it off
        ' again after use.
        If lstMrpt.SelectedIndex > -1 Then cmdAdd.Enabled = True
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClearFields()
        EnableFields()
        ' A new letter makes cmdLetterSave_Click insert rather than update, and lets
        ' cmdNamePath_Click change the key path too.
        m_shoLetterIsNew = 1
        cmdDelete.Enabled = False
        ' Save starts off for a blank new letter.
        cmdLetterSave.Enabled = False
        txtLetterName.Focus()
    End Sub

    ''' <summary>Adds the letter picked in the list of available letters as a new entry.</summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Without a picked file there is nothing to add.
        If lstMrpt.SelectedIndex < 0 Then Exit Sub
        Dim strFile As String = lstMrpt.Text
        ' The list text is read into strFile before ClearFields runs.
        ClearFields()
        EnableFields()
        m_shoLetterIsNew = 1
        ' Both path fields take the full path: the label is what is saved and the text box is the
        ' key.
        txtLetterPath.Text = strFile
        lblLetterPath.Text = strFile
        ' Only the part after the last backslash is kept. For example "C:\Letters\Demand.rpt"
        ' gives "Demand.rpt".
        strFile = Microsoft.VisualBasic.Right(strFile, Len(strFile) - InStrRev(strFile, "\"))
        ' The last four characters are dropped for the name, so "Demand.rpt" becomes "Demand".
        txtLetterName.Text = Microsoft.VisualBasic.Left(strFile, Len(strFile) - 4)
        ' Files other than .rpt reports get the address and garnishee options, plus the loan
        ' modification, PI and process serving ones when slot 1 of each add-on flag is 1 (set in
        ' ProgramSetting_CheckedChanged).
        If UCase(Microsoft.VisualBasic.Right(strFile, 4)) <> ".RPT" Then
            chkCourtSheriff.Visible = True
            chkOtherAddress.Visible = True
            chkGarnishees.Visible = True
            If p_shoHasLoanMod(1) = 1 Then chkLoanMod.Visible = True
            If p_shoHasPICases(1) = 1 Then chkPI.Visible = True
            If p_shoHasProcessServe(1) = 1 Then chkProcessServe.Visible = True
        End If
        ' Add is turned off so the same file is not added twice without another pick in lstMrpt.
        cmdAdd.Enabled = False
    End Sub

    Private Sub cmdNamePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNamePath.Click
        OpenFileDialog1.Title = "Select the letter or document"
        OpenFileDialog1.Filter = "All Files (*.*)|*.*"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The label always takes the new file, and it is what cmdLetterSave_Click saves. The
            ' text box changes only for a new letter, so an existing letter keeps its old path as
            ' the key for the update.
            lblLetterPath.Text = OpenFileDialog1.FileName
            If m_shoLetterIsNew = 1 Then txtLetterPath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub cmdLetterSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLetterSave.Click
        Dim strName As String = Trim(txtLetterName.Text)
        ' The label's path wins; the text box is the fallback when the label is empty.
        Dim strPath As String = Trim(lblLetterPath.Text)
        If strPath = "" Then strPath = Trim(txtLetterPath.Text)
        If strName = "" Or strPath = "" Then
            MsgBox("You need a letter name and a letter path!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' '#' separates the name from the path in the list rows (see lstNameList_MouseClick), so
        ' it cannot appear in the name.
        If InStr(strName, "#") > 0 Then
            MsgBox("You can not use ( # ) in the letter name.", MsgBoxStyle.Critical)
            txtLetterName.Focus()
            Exit Sub
        End If
        ' The shared connection is reopened only when it is closed or broken; an open connection
        ' is reused.
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
        ' m_command is shared, so parameters left by an earlier call are cleared before these are
        ' added.
        m_command.Parameters.Clear()
        If m_shoLetterIsNew = 1 Then
            ' OleDb fills '?' placeholders by position and ignores parameter names, so the
            ' AddWithValue calls below must follow the column order exactly.
            m_command.CommandText = "INSERT INTO NonScheduledLetters (LetterName, LetterPath, CourtSheriff, OtherAddress, Garnishees, LoanMod, PI, ProcessServe, Account, None) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?);"
        Else
            m_command.CommandText = "UPDATE NonScheduledLetters SET LetterName = ?, LetterPath = ?, CourtSheriff = ?, OtherAddress = ?, Garnishees = ?, LoanMod = ?, PI = ?, ProcessServe = ?, Account = ?, None = ? WHERE LetterPath = ?;"
        End If
        m_command.Parameters.AddWithValue("@LetterName", strName)
        m_command.Parameters.AddWithValue("@LetterPath", strPath)
        m_command.Parameters.AddWithValue("@CourtSheriff", chkCourtSheriff.Checked)
        m_command.Parameters.AddWithValue("@OtherAddress", chkOtherAddress.Checked)
        m_command.Parameters.AddWithValue("@Garnishees", chkGarnishees.Checked)
        m_command.Parameters.AddWithValue("@LoanMod", chkLoanMod.Checked)
        m_command.Parameters.AddWithValue("@PI", chkPI.Checked)
        m_command.Parameters.AddWithValue("@ProcessServe", chkProcessServe.Checked)
        m_command.Parameters.AddWithValue("@Account", chkAccount.Checked)
        m_command.Parameters.AddWithValue("@None", chkNone.Checked)
        ' For an update, an eleventh value fills the WHERE placeholder. It is the path as the
        ' letter was loaded, so changing the path through the label still finds the old row.
        If m_shoLetterIsNew = 0 Then m_command.Parameters.AddWithValue("@OldPath", txtLetterPath.Text)
        ' The statement runs straight on m_command, not through DatabaseWrite.
        m_command.ExecuteNonQuery()
        m_command.Parameters.Clear()
        m_shoLetterIsNew = 0
        m_shoLetterChanged = 0
        ' The saved path becomes the new key, so a second save of the same letter finds its row.
        txtLetterPath.Text = strPath
        cmdLetterSave.Enabled = False
        DisableFields()
        ' The list is rebuilt so it shows the new or changed name and path.
        PopulateNameList()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' The delete needs both a list selection and a key path.
        If lstNameList.SelectedIndex < 0 Or txtLetterPath.Text = "" Then Exit Sub
        If MsgBox("Do you want to remove " & Trim(txtLetterName.Text) & " from the list?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Remove Letter?") <> MsgBoxResult.Yes Then Exit Sub
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
        m_command.Parameters.Clear()
        m_command.CommandText = "DELETE FROM NonScheduledLetters WHERE LetterPath = ?;"
        ' The row is found by the key path in txtLetterPath, not by the name.
        m_command.Parameters.AddWithValue("@LetterPath", txtLetterPath.Text)
        m_command.ExecuteNonQuery()
        m_command.Parameters.Clear()
        ClearFields()
        DisableFields()
        cmdDelete.Enabled = False
        cmdLetterSave.Enabled = False
        PopulateNameList()
    End Sub

    '******************************
    ' G7. LETTER HEADERS
    Private Sub LetterHeader_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHeaderName.TextChanged, txtCoNameLH.TextChanged, txtContactLH.TextChanged, txtAddress1LH.TextChanged, txtAddress2LH.TextChanged, txtPhoneLH.TextChanged, txtWebsiteLH.TextChanged, txtEnvelopeReturnName.TextChanged
        ' Edits count only once loading is over; the handlers below that fill these boxes set
        ' m_shoFirstThrough to 0 around their writes so the fill does not count as an edit.
        If m_shoFirstThrough = 1 Then
            m_shoHeaderChanged = 1
            cmdSaveHeader.Enabled = True
        End If
    End Sub

    Private Sub lstLetterHeaders_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstLetterHeaders.MouseClick
        If lstLetterHeaders.SelectedIndex < 0 Then Exit Sub
        ' The old flag value is saved and put back, rather than set to 1, so a click during
        ' loading does not end the loading state.
        Dim shoFirst As Short = m_shoFirstThrough
        m_shoFirstThrough = 0
        txtHeaderName.Text = lstLetterHeaders.Text
        ' The name is locked after a pick; a double-click unlocks it, except for Main.
        txtHeaderName.Enabled = False
        m_shoFirstThrough = shoFirst
        PopulateHeadersFields()
        EnableHeaderFields()
        ' Main cannot be deleted; the comparison ignores case, so "main" is covered too.
        cmdDeleteHeader.Enabled = (UCase(lstLetterHeaders.Text) <> "MAIN")
    End Sub

    Private Sub lstLetterHeaders_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstLetterHeaders.MouseDoubleClick
        ' Renaming is allowed for every header except Main, in any case.
        If lstLetterHeaders.SelectedIndex > -1 And UCase(lstLetterHeaders.Text) <> "MAIN" Then txtHeaderName.Enabled = True
    End Sub

    Private Sub cmdNewHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewHeader.Click
        Dim shoFirst As Short = m_shoFirstThrough
        m_shoFirstThrough = 0
        ' All eight header boxes are blanked with the flag off, so clearing them does not mark the
        ' header as changed.
        For Each txtField As TextBox In New TextBox() {txtHeaderName, txtCoNameLH, txtContactLH, txtAddress1LH, txtAddress2LH, txtPhoneLH, txtWebsiteLH, txtEnvelopeReturnName}
            txtField.Text = ""
        Next
        m_shoFirstThrough = shoFirst
        m_shoHeaderIsNew = 1
        ' An empty starting name makes the save an insert, and its duplicate check then applies in
        ' full.
        m_strStartHeader = ""
        txtHeaderName.Enabled = True
        EnableHeaderFields()
        cmdDeleteHeader.Enabled = False
        txtHeaderName.Focus()
    End Sub

    Private Sub cmdSaveHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveHeader.Click
        Dim strHeader As String = Trim(txtHeaderName.Text)
        If strHeader = "" Then
            MsgBox("You need to enter a header name!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Apostrophes and '#' are refused, so the header name can go between quotes below without
        ' SqlQuote.
        If InStr(strHeader, "'") > 0 Or InStr(strHeader, "#") > 0 Then
            MsgBox("You can not use Apostrophes ( ' ) or ( # ) in this field.")
            txtHeaderName.Focus()
            Exit Sub
        End If
        ' The duplicate check runs for a new header or a rename. A change of letter case only,
        ' such as "Legal" to "LEGAL", skips it, so the header is not refused for matching its own
        ' entry.
        If (m_shoHeaderIsNew = 1 Or UCase(strHeader) <> UCase(m_strStartHeader)) And lstLetterHeaders.Items.Contains(strHeader) Then
            MsgBox("This header name already exists.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The seven detail values are built once for the insert; each passes through SqlQuote and
        ' sits in its own quotes.
        Dim strValues As String = "'" & SqlQuote(Trim(txtCoNameLH.Text)) & "', '" & SqlQuote(Trim(txtContactLH.Text)) & "', '" & SqlQuote(Trim(txtAddress1LH.Text)) & "', '" & SqlQuote(Trim(txtAddress2LH.Text)) & "', '" & SqlQuote(Trim(txtPhoneLH.Text)) & "', '" & SqlQuote(Trim(txtWebsiteLH.Text)) & "', '" & SqlQuote(Trim(txtEnvelopeReturnName.Text)) & "'"
        If m_shoHeaderIsNew = 1 Then
            ' An insert always carries OnlineID, while updates and deletes filter on it only for
            ' database numbers above 1.
            m_strWrite = "INSERT INTO LetterHeaders (HeaderName, CoNameLH, ContactLH, Address1LH, Address2LH, PhoneLH, WebsiteLH, EnvelopeReturnName, OnlineID) VALUES ('" & strHeader & "', " & strValues & ", '" & OnlineValue() & "');"
            DatabaseWrite()
        Else
            m_strWrite = "UPDATE LetterHeaders SET HeaderName = '" & strHeader & "', CoNameLH = '" & SqlQuote(Trim(txtCoNameLH.Text)) & "', ContactLH = '" & SqlQuote(Trim(txtContactLH.Text)) & "', Address1LH = '" & SqlQuote(Trim(txtAddress1LH.Text)) & "', Address2LH = '" & SqlQuote(Trim(txtAddress2LH.Text)) & "', PhoneLH = '" & SqlQuote(Trim(txtPhoneLH.Text)) & "', WebsiteLH = '" & SqlQuote(Trim(txtWebsiteLH.Text)) & "', EnvelopeReturnName = '" & SqlQuote(Trim(txtEnvelopeReturnName.Text)) & "'"
            ' The row is found by its name as loaded, so a rename changes the row it came from.
            m_strWrite = m_strWrite & " WHERE HeaderName = '" & SqlQuote(m_strStartHeader) & "'"
            If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
            m_strWrite = m_strWrite & ";"
            DatabaseWrite()
            ' On a rename, debt pools that pointed at the old header name are moved to the new
            ' one, so no pool is left pointing at a name that no longer exists.
            If UCase(strHeader) <> UCase(m_strStartHeader) Then
                m_strWrite = "UPDATE DebtPools SET HeaderName = '" & strHeader & "' WHERE HeaderName = '" & SqlQuote(m_strStartHeader) & "'"
                If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
                m_strWrite = m_strWrite & ";"
                DatabaseWrite()
            End If
        End If
        ' QueueSyncWipe follows each change to these setup tables, as in the pool, status and rate
        ' sections.
        QueueSyncWipe()
        PopulateHeadersList()
        ' The saved name is put back in the box before the fields are reloaded, so they show the
        ' header just saved.
        txtHeaderName.Text = strHeader
        PopulateHeadersFields()
        txtHeaderName.Enabled = False
    End Sub

    ''' <summary>Deletes a header; the debt pools that used it take the default header.</summary>
    Private Sub cmdDeleteHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteHeader.Click
        Dim strHeader As String = Trim(txtHeaderName.Text)
        ' Main is never deleted, whatever its case.
        If strHeader = "" Or UCase(strHeader) = "MAIN" Then Exit Sub
        ' The header chosen in the default combo cannot go, because the debt pools of the deleted
        ' header are moved to it.
        If UCase(strHeader) = UCase(Trim(cboDefaultHeader.Text)) Then
            MsgBox("You can not delete the default header!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Do you want to delete the letter header " & strHeader & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete Header?") <> MsgBoxResult.Yes Then Exit Sub
        m_strWrite = "DELETE FROM LetterHeaders WHERE HeaderName = '" & SqlQuote(strHeader) & "'"
        If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
        m_strWrite = m_strWrite & ";"
        DatabaseWrite()
        ' After the row is deleted, every pool that used it is moved to the default header.
        m_strWrite = "UPDATE DebtPools SET HeaderName = '" & SqlQuote(Trim(cboDefaultHeader.Text)) & "' WHERE HeaderName = '" & SqlQuote(strHeader) & "'"
        If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
        m_strWrite = m_strWrite & ";"
        DatabaseWrite()
        QueueSyncWipe()
        PopulateHeadersList()
        ' Main is shown with the flag off, so showing it does not mark the header as changed.
        Dim shoFirst As Short = m_shoFirstThrough
        m_shoFirstThrough = 0
        txtHeaderName.Text = "Main"
        m_shoFirstThrough = shoFirst
        PopulateHeadersFields()
        cmdDeleteHeader.Enabled = False
    End Sub

    Private Sub cboDefaultHeader_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDefaultHeader.SelectedIndexChanged
        ' The default header is recorded only after loading, so the loader filling the combo does
        ' not count as a choice.
        If m_shoFirstThrough = 1 Then m_strDefaultHeader = Trim(cboDefaultHeader.Text)
    End Sub

    '******************************
    ' G8. DEBT POOLS
    Private Sub DebtPool_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDebtPool.TextChanged, cboHeaderName.SelectedIndexChanged
        ' The same flag and Save button serve both the pool name box and its header combo.
        If m_shoFirstThrough = 1 Then
            m_shoPoolChanged = 1
            cmdSavePool.Enabled = True
        End If
    End Sub

    Private Sub lstDebtPools_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstDebtPools.MouseClick
        If lstDebtPools.SelectedIndex < 0 Then Exit Sub
        ' The flag is saved, cleared and restored around the fill, so showing a pool does not
        ' enable Save.
        Dim shoFirst As Short = m_shoFirstThrough
        m_shoFirstThrough = 0
        txtDebtPool.Text = lstDebtPools.Text
        txtDebtPool.Enabled = False
        m_shoFirstThrough = shoFirst
        PopulatePoolFields()
        ' Main cannot be deleted; the comparison ignores case.
        cmdDeletePool.Enabled = (UCase(lstDebtPools.Text) <> "MAIN")
    End Sub

    Private Sub lstDebtPools_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstDebtPools.MouseDoubleClick
        If lstDebtPools.SelectedIndex > -1 And UCase(lstDebtPools.Text) <> "MAIN" Then txtDebtPool.Enabled = True
    End Sub

    Private Sub cmdNewPool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewPool.Click
        Dim shoFirst As Short = m_shoFirstThrough
        m_shoFirstThrough = 0
        txtDebtPool.Text = ""
        ' A new pool starts on the Main header; both boxes are set with the flag off, so Save
        ' stays as it was.
        cboHeaderName.Text = "Main"
        m_shoFirstThrough = shoFirst
        m_shoPoolIsNew = 1
        m_strStartPool = ""
        txtDebtPool.Enabled = True
        cmdDeletePool.Enabled = False
        txtDebtPool.Focus()
    End Sub

    Private Sub cmdSavePool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSavePool.Click
        Dim strPool As String = Trim(txtDebtPool.Text)
        If strPool = "" Then
            MsgBox("You need to enter a debt pool name!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Apostrophes and '#' are refused, so the pool name is placed in the SQL below without
        ' SqlQuote.
        If InStr(strPool, "'") > 0 Or InStr(strPool, "#") > 0 Then
            MsgBox("You can not use Apostrophes ( ' ) or ( # ) in this field.")
            txtDebtPool.Focus()
            Exit Sub
        End If
        ' As with headers, a new name or a rename must not match an existing list entry, and a
        ' change of case only skips the check.
        If (m_shoPoolIsNew = 1 Or UCase(strPool) <> UCase(m_strStartPool)) And lstDebtPools.Items.Contains(strPool) Then
            MsgBox("This debt pool already exists.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The header name is quoted once and used by both branches.
        Dim strHeader As String = SqlQuote(Trim(cboHeaderName.Text))
        If m_shoPoolIsNew = 1 Then
            m_strWrite = "INSERT INTO DebtPools (DebtPool, HeaderName, OnlineID) VALUES ('" & strPool & "', '" & strHeader & "', '" & OnlineValue() & "');"
            DatabaseWrite()
        Else
            ' The row is found by its name as loaded; the header may change along with the name.
            m_strWrite = "UPDATE DebtPools SET DebtPool = '" & strPool & "', HeaderName = '" & strHeader & "' WHERE DebtPool = '" & SqlQuote(m_strStartPool) & "'"
            If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
            m_strWrite = m_strWrite & ";"
            DatabaseWrite()
            ' A real rename moves the users, judgments and main-menu accounts that carried the old
            ' name; a change of case only does not cascade.
            If UCase(strPool) <> UCase(m_strStartPool) Then
                ReassignPool(m_strStartPool, strPool)
            End If
        End If
        QueueSyncWipe()
        PopulatePoolList()
        txtDebtPool.Text = strPool
        PopulatePoolFields()
        txtDebtPool.Enabled = False
    End Sub

    ''' <summary>Deletes a debt pool; its users and accounts go to the default pool.</summary>
    Private Sub cmdDeletePool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeletePool.Click
        Dim strPool As String = Trim(txtDebtPool.Text)
        ' Main is never deleted, whatever its case.
        If strPool = "" Or UCase(strPool) = "MAIN" Then Exit Sub
        ' The default pool cannot go, because the accounts of the deleted pool are moved to it.
        If UCase(strPool) = UCase(Trim(cboDefaultPool.Text)) Then
            MsgBox("You can not delete the default debt pool!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Do you want to delete the debt pool " & strPool & "? Its accounts go to the default debt pool.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete Debt Pool?") <> MsgBoxResult.Yes Then Exit Sub
        m_strWrite = "DELETE FROM DebtPools WHERE DebtPool = '" & SqlQuote(strPool) & "'"
        If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
        m_strWrite = m_strWrite & ";"
        DatabaseWrite()
        ' The pool row is deleted first, then its users and accounts are moved to the default
        ' pool, as the prompt warns.
        ReassignPool(strPool, Trim(cboDefaultPool.Text))
        QueueSyncWipe()
        PopulatePoolList()
        Dim shoFirst As Short = m_shoFirstThrough
        m_shoFirstThrough = 0
        ' Both boxes are blanked with the flag off, and Save is turned off below, so nothing
        ' points at the deleted pool.
        txtDebtPool.Text = ""
        cboHeaderName.Text = ""
        m_shoFirstThrough = shoFirst
        cmdDeletePool.Enabled = False
        cmdSavePool.Enabled = False
    End Sub

    Private Sub ReassignPool(ByVal strOld As String, ByVal strNew As String)
        ' UserDebtPools, Judgment and MainMenu are rewritten one statement each. For example
        ' ReassignPool("East", "Main") on database 1 writes "UPDATE Judgment SET DebtPool = 'Main'
        ' WHERE DebtPool = 'East';" among the three.
        For Each strTable As String In New String() {"UserDebtPools", "Judgment", "MainMenu"}
            m_strWrite = "UPDATE " & strTable & " SET DebtPool = '" & SqlQuote(strNew) & "' WHERE DebtPool = '" & SqlQuote(strOld) & "'"
            ' Above database 1, each update is limited to this install's OnlineID.
            If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
            m_strWrite = m_strWrite & ";"
            DatabaseWrite()
        Next
    End Sub

    Private Sub cboDefaultPool_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDefaultPool.SelectedIndexChanged
        If m_shoFirstThrough = 1 Then
            m_strDefaultPool = Trim(cboDefaultPool.Text)
            ' Besides the pool name, the company section is marked as changed.
            m_shoCompanyChanged = 1
        End If
    End Sub

    '******************************
    ' G9. STATUSES: 1 account statuses, 2 phone results, 3 judgment types, 4 collection account types
    Private Function StatusList(ByVal shoType As Short) As ListBox
        ' Choose is 1-based: type 1 gives lstStatus1 and 4 gives lstStatus4, while a type outside
        ' 1 to 4 gives Nothing.
        Return CType(Choose(shoType, lstStatus1, lstStatus2, lstStatus3, lstStatus4), ListBox)
    End Function

    Private Function StatusName(ByVal shoType As Short) As TextBox
        ' Uses the same 1-to-4 numbering as StatusList for the name boxes.
        Return CType(Choose(shoType, txtStatusName1, txtStatusName2, txtStatusName3, txtStatusName4), TextBox)
    End Function

    Private Function StatusType(ByVal sender As Object) As Short
        ' The type is the last character of the control's name. For example cmdStatusSave3 gives
        ' 3. A name not ending in a digit gives 0, so every status control must keep its trailing
        ' 1 to 4.
        Return CShort(Val(Microsoft.VisualBasic.Right(sender.Name, 1)))
    End Function

    Private Sub lstStatus_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstStatus1.MouseClick, lstStatus2.MouseClick, lstStatus3.MouseClick, lstStatus4.MouseClick
        Dim shoType As Short = StatusType(sender)
        If sender.SelectedIndex < 0 Then Exit Sub
        m_shoStatusIsNew(shoType) = 0
        ' The name as picked is kept per type; it is the key for a later rename or delete.
        m_strStartStatus(shoType) = sender.Text
        ' Setting the text can fire txtStatusName_TextChanged, which turns on Save if the box is
        ' already enabled. The Save button is turned off again further down for that reason, so a
        ' pick alone never leaves Save on.
        StatusName(shoType).Text = sender.Text
        StatusName(shoType).Enabled = True
        CType(Choose(shoType, cmdStatusDelete1, cmdStatusDelete2, cmdStatusDelete3, cmdStatusDelete4), Button).Enabled = True
        ' Save comes on only when the user edits the name, through txtStatusName_TextChanged.
        CType(Choose(shoType, cmdStatusSave1, cmdStatusSave2, cmdStatusSave3, cmdStatusSave4), Button).Enabled = False
    End Sub

    Private Sub cmdStatusNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStatusNew1.Click, cmdStatusNew2.Click, cmdStatusNew3.Click, cmdStatusNew4.Click
        Dim shoType As Short = StatusType(sender)
        m_shoStatusIsNew(shoType) = 1
        ' An empty starting name makes the save an insert, and makes any existing name count as a
        ' duplicate.
        m_strStartStatus(shoType) = ""
        StatusName(shoType).Text = ""
        StatusName(shoType).Enabled = True
        ' A status not yet stored cannot be deleted.
        CType(Choose(shoType, cmdStatusDelete1, cmdStatusDelete2, cmdStatusDelete3, cmdStatusDelete4), Button).Enabled = False
        StatusName(shoType).Focus()
    End Sub

    Private Sub txtStatusName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStatusName1.TextChanged, txtStatusName2.TextChanged, txtStatusName3.TextChanged, txtStatusName4.TextChanged
        ' Save comes on only for user edits: during loading, or while the box is disabled and
        ' being set by code, nothing happens.
        If m_shoFirstThrough = 1 And sender.Enabled = True Then
            CType(Choose(StatusType(sender), cmdStatusSave1, cmdStatusSave2, cmdStatusSave3, cmdStatusSave4), Button).Enabled = True
        End If
    End Sub

    Private Sub cmdStatusSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStatusSave1.Click, cmdStatusSave2.Click, cmdStatusSave3.Click, cmdStatusSave4.Click
        Dim shoType As Short = StatusType(sender)
        Dim strStatus As String = Trim(StatusName(shoType).Text)
        ' An empty name is ignored without a message.
        If strStatus = "" Then Exit Sub
        ' Apostrophes and '#' are refused, so the status name is placed in the SQL without
        ' SqlQuote.
        If InStr(strStatus, "'") > 0 Or InStr(strStatus, "#") > 0 Then
            MsgBox("You can not use Apostrophes ( ' ) or ( # ) in this field.")
            StatusName(shoType).Focus()
            Exit Sub
        End If
        ' The duplicate check is skipped when the name equals its starting name apart from case,
        ' so saving a status unchanged or with new capitals passes.
        If UCase(strStatus) <> UCase(m_strStartStatus(shoType)) And StatusList(shoType).Items.Contains(strStatus) Then
            MsgBox(strStatus & " is already being used.")
            Exit Sub
        End If
        If m_shoStatusIsNew(shoType) = 1 Then
            ' The type is written as quoted text, such as '2' for phone results, and the update
            ' and delete compare it the same way.
            m_strWrite = "INSERT INTO Status (StatusName, StatusType, OnlineID) VALUES ('" & strStatus & "', '" & shoType & "', '" & OnlineValue() & "');"
        Else
            ' The rename is found by the old name together with the type, so a name repeated under
            ' another type is left alone.
            m_strWrite = "UPDATE Status SET StatusName = '" & strStatus & "' WHERE StatusName = '" & SqlQuote(m_strStartStatus(shoType)) & "' AND StatusType = '" & shoType & "'"
            If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
            m_strWrite = m_strWrite & ";"
        End If
        DatabaseWrite()
        QueueSyncWipe()
        ' After a save the entry counts as stored under its new name, so the next save is an
        ' update keyed on that name; the clicked Save button is then turned off.
        m_shoStatusIsNew(shoType) = 0
        m_strStartStatus(shoType) = strStatus
        sender.Enabled = False
        PopulateStatusList()
    End Sub

    Private Sub cmdStatusDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStatusDelete1.Click, cmdStatusDelete2.Click, cmdStatusDelete3.Click, cmdStatusDelete4.Click
        Dim shoType As Short = StatusType(sender)
        ' The delete uses the name as picked, not the text in the box, so an unsaved edit does not
        ' change which row goes.
        Dim strStatus As String = m_strStartStatus(shoType)
        If strStatus = "" Then Exit Sub
        If MsgBox("Do you want to delete " & strStatus & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete?") <> MsgBoxResult.Yes Then Exit Sub
        m_strWrite = "DELETE FROM Status WHERE StatusName = '" & SqlQuote(strStatus) & "' AND StatusType = '" & shoType & "'"
        If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
        m_strWrite = m_strWrite & ";"
        DatabaseWrite()
        QueueSyncWipe()
        ' With the starting name cleared, a second delete click exits at the empty check.
        m_strStartStatus(shoType) = ""
        StatusName(shoType).Text = ""
        StatusName(shoType).Enabled = False
        sender.Enabled = False
        PopulateStatusList()
    End Sub

    '******************************
    ' G10. STATE RATES
    ''' <summary>
    ''' Records a new rate for a state from a start date, enters it as a rate change on every account
    ''' of that state and recalculates their balances.
    ''' </summary>
    Private Sub cmdSetRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetRate.Click
        Dim strState As String = Trim(cboStateName.Text)
        Dim strAPR As String = Trim(txtNewAPR.Text)
        If strState = "" Then
            MsgBox("You need to select a state!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' IsNumeric accepts forms such as "7.5" or "-1", so only text that is not a number at all
        ' is refused here.
        If strAPR = "" Or Not IsNumeric(strAPR) Then
            MsgBox("You need to enter the new APR as a number!", MsgBoxStyle.Critical)
            txtNewAPR.Focus()
            Exit Sub
        End If
        If Not IsDate(txtDate.Text) Then
            MsgBox("You need to enter the date the new rate starts!", MsgBoxStyle.Critical)
            txtDate.Focus()
            Exit Sub
        End If
        ' The start date is parsed once with the current culture and used for the history row and
        ' every account row.
        Dim datStart As Date = CDate(txtDate.Text)
        Cursor.Current = Cursors.WaitCursor
        ' Dates are written with ToShortDateString; cmdDeleteRate_Click rebuilds the same format
        ' to find these rows again.
        m_strWrite = "INSERT INTO StateAPRHistory (StateName, StartDate, EnteredDate, NewAPR, OnlineID) VALUES ('" & SqlQuote(strState) & "', '" & datStart.ToShortDateString & "', '" & Today.ToShortDateString & "', '" & SqlQuote(strAPR) & "', '" & OnlineValue() & "');"
        DatabaseWrite()
        QueueSyncWipe()
        ' For each account of the state, a Payment2 row with zero amounts and Changerate True is
        ' inserted on the start date. m_strAccountNumber and m_strStateName are then set for
        ' UpdateBalance, so they must be assigned before each call.
        For Each strAccount As String In AccountsInState(strState)
            m_strWrite = "INSERT INTO Payment2 (AccountNumber, PaymentDate, Payment, AppInterest, Rebate, Recovery_Fees, OJC_Fees, Court_Costs, APR, Changerate, IDNumber, StateName, AccountType, OnlineID) VALUES ('" & SqlQuote(strAccount) & "', '" & datStart.ToShortDateString & "', '0', '0', '0', '0', '0', '0', '" & SqlQuote(strAPR) & "', True, '', '" & SqlQuote(strState) & "', '', '" & OnlineValue() & "');"
            DatabaseWrite()
            m_strAccountNumber = strAccount
            m_strStateName = strState
            UpdateBalance()
        Next
        ' m_shoStateNumber is reset to 0 before the history list is rebuilt.
        m_shoStateNumber = 0
        PopulateStateAPRHistory()
        txtNewAPR.Text = ""
        txtDate.Text = ""
        ' The wait cursor covers the whole loop, which makes one insert and one recalculation per
        ' account.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes the selected rate from the history; the rate change it made on each account of the state
    ''' stops being one, so the recalculation drops it.
    ''' </summary>
    Private Sub cmdDeleteRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteRate.Click
        If lstHistory.SelectedIndex < 0 Then
            MsgBox("You need to select a rate from the history!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Seventy-five spaces are padded on so the Mid calls below read fixed columns even when
        ' the row is short: 1 to 15 hold the start date, 31 to 45 the APR and 46 to 75 the state.
        ' Columns 16 to 30 are not read.
        Dim strLine As String = lstHistory.Text & Space(75)
        Dim strStart As String = Trim(Mid(strLine, 1, 15))
        Dim strAPR As String = Trim(Mid(strLine, 31, 15))
        Dim strState As String = Trim(Mid(strLine, 46, 30))
        ' A row whose first column is not a date ends the delete without a prompt.
        If Not IsDate(strStart) Then Exit Sub
        If MsgBox("Do you want to delete the rate of " & strAPR & " for " & strState & " starting " & strStart & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Delete Rate?") <> MsgBoxResult.Yes Then Exit Sub
        ' The date is rebuilt with ToShortDateString, so it matches the text cmdSetRate_Click
        ' stored.
        Dim strDate As String = CDate(strStart).ToShortDateString
        Cursor.Current = Cursors.WaitCursor
        m_strWrite = "DELETE FROM StateAPRHistory WHERE StateName = '" & SqlQuote(strState) & "' AND StartDate = '" & strDate & "' AND NewAPR = '" & SqlQuote(strAPR) & "'"
        If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
        m_strWrite = m_strWrite & ";"
        DatabaseWrite()
        QueueSyncWipe()
        For Each strAccount As String In AccountsInState(strState)
            ' The account's rate-change row is kept but loses its Changerate mark; only rows that
            ' are still marked, with the same APR and date, are touched.
            m_strWrite = "UPDATE Payment2 SET Changerate = False WHERE AccountNumber = '" & SqlQuote(strAccount) & "' AND Changerate = True AND APR = '" & SqlQuote(strAPR) & "' AND PaymentDate = '" & strDate & "'"
            If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
            m_strWrite = m_strWrite & ";"
            DatabaseWrite()
            ' Payment1 keeps five rate-change slots per account, and each slot matching the APR
            ' and date is cleared. With N accounts the loop makes 6 × N writes before the
            ' recalculations.
            For shoSlot As Short = 1 To 5
                m_strWrite = "UPDATE Payment1 SET LastChangeRate" & shoSlot & " = False WHERE AccountNumber = '" & SqlQuote(strAccount) & "' AND LastChangeRate" & shoSlot & " = True AND LastApr" & shoSlot & " = '" & SqlQuote(strAPR) & "' AND LastDate" & shoSlot & " = '" & strDate & "'"
                If p_shoDataBase > 1 Then m_strWrite = m_strWrite & " AND OnlineID = '" & OnlineValue() & "'"
                m_strWrite = m_strWrite & ";"
                DatabaseWrite()
            Next
            ' The account and state are set before each UpdateBalance, as in cmdSetRate_Click.
            m_strAccountNumber = strAccount
            m_strStateName = strState
            UpdateBalance()
        Next
        m_shoStateNumber = 0
        ' The list is emptied before it is refilled.
        lstHistory.Items.Clear()
        PopulateStateAPRHistory()
        Cursor.Current = Cursors.Default
    End Sub

    Private Function AccountsInState(ByVal strState As String) As List(Of String)
        Dim lstAccounts As New List(Of String)
        ' The state is spliced in as a quoted literal.
        Dim strSQL As String = "SELECT AccountNumber FROM Payment1 WHERE StateName = '" & SqlQuote(strState) & "'"
        ' Unlike the other filters in this file, OnlineID is added as a '?' placeholder, not a
        ' literal, and left for SelectTable.
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = ?"
        For Each rowAccount As DataRow In SelectTable(strSQL & ";").Rows
            ' Account numbers are trimmed, so the literals built from them in the rate handlers
            ' hold no padding.
            lstAccounts.Add(Trim(rowAccount.Item("AccountNumber").ToString))
        Next
        Return lstAccounts
    End Function

    Private Sub txtNewAPR_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewAPR.Leave
        ' An empty box is accepted when leaving it; cmdSetRate_Click refuses it at save time. Text
        ' that is not a number is cleared and focus goes back.
        sender.Text = Trim(sender.Text)
        If sender.Text > "" And Not IsNumeric(sender.Text) Then
            MsgBox("The APR has to be a number.")
            sender.Text = ""
            sender.Focus()
        End If
    End Sub

    Private Sub txtDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.Leave
        ' As with the APR, an empty date passes here and is refused by cmdSetRate_Click.
        sender.Text = Trim(sender.Text)
        If sender.Text > "" And Not IsDate(sender.Text) Then
            MsgBox("You need to enter a valid date.")
            sender.Text = ""
            sender.Focus()
        End If
    End Sub

    '******************************
    ' G11. THE FIRST AND LAST JUDGMENT LETTERS (their own lists, as cboC1 and cboC12); the loader's own paths stay
    Private Sub cboJ1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ1.SelectedIndexChanged
        ' During loading, nothing runs, so the paths the loader placed stay as stored.
        If m_shoFirstThrough = 0 Then Exit Sub
        Dim str As String = sender.Text
        If str = "" Then
            txtPathJ1.Text = ""
            Exit Sub
        End If
        ' SelectedIndex + 1 numbers the items from 1. Only the listed items have a report; any
        ' other, such as 5 or 10, clears the path.
        Select Case sender.SelectedIndex + 1
            Case 1 : str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandJ1.rpt"
            Case 2 : str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandJ3.rpt"
            Case 3 : str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandJP1.rpt"
            Case 4 : str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandJP3.rpt"
            Case 6 : str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandJH1.rpt"
            Case 7 : str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandJH3.rpt"
            Case 8 : str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandJPH1.rpt"
            Case 9 : str = "C:\RecoveryPro\Letters\Scheduled Letters\SrptDemandJPH3.rpt"
            Case 13 : str = "C:\RecoveryPro\Letters\California\SrptCADemandJ1.rpt"
            Case 14 : str = "C:\RecoveryPro\Letters\California\SrptCADemandJ3.rpt"
            Case 15 : str = "C:\RecoveryPro\Letters\California\SrptCADemandJH1.rpt"
            Case 16 : str = "C:\RecoveryPro\Letters\California\SrptCADemandJH3.rpt"
            Case 20 : str = "C:\RecoveryPro\Letters\Colorado\SrptCODemandJ1.rpt"
            Case 21 : str = "C:\RecoveryPro\Letters\Colorado\SrptCODemandJH1.rpt"
            Case Else : str = ""
        End Select
        txtPathJ1.Text = Trim(str)
    End Sub

    Private Sub cboJ12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJ12.SelectedIndexChanged
        ' During loading, nothing runs, so the stored path stays.
        If m_shoFirstThrough = 0 Then Exit Sub
        Dim strFile As String = sender.Text
        If strFile = "" Then
            txtPathJ12.Text = ""
            Exit Sub
        End If
        ' SelectedIndex + 1 numbers the items from 1.
        Dim shoItem As Short = sender.SelectedIndex + 1
        ' The statements come in four groups of four, separated by blank rows (5, 10 and 15).
        Dim strGroup() As String = {"J", "JH", "JP", "JPH"}
        ' Item numbers divisible by 5 are the blank rows, and items above 19 have no group, so
        ' both clear the path; the check also keeps strGroup from being read at index 4.
        If shoItem Mod 5 = 0 Or shoItem > 19 Then
            strFile = ""
        Else
            ' The group comes from item \ 5 and the number from item Mod 5. For example item 7
            ' gives group 1, "JH", and number 2, so the file is SrptStatementJH2.rpt; item 19
            ' gives "JPH" and 4.
            strFile = "C:\RecoveryPro\Letters\Scheduled Letters\SrptStatement" & strGroup(shoItem \ 5) & CStr(shoItem Mod 5) & ".rpt"
        End If
        txtPathJ12.Text = Trim(strFile)
    End Sub

    '******************************
    ' G12. STATEMENT REPORTS: the hidden label beside each picker holds the report SaveAll stores.
    Private Sub StatementReport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPayAsYouGo.SelectedIndexChanged, cboJCMonthlyStatement.SelectedIndexChanged, cboJCStatementofAccount.SelectedIndexChanged, cboJCStatusReport.SelectedIndexChanged, cboJCPayments.SelectedIndexChanged, cboJDStatementofAccount.SelectedIndexChanged, cboGarnisheeMonthly.SelectedIndexChanged, cboJDMonthly.SelectedIndexChanged
        ' During loading, nothing runs, so the stored report labels stay.
        If m_shoFirstThrough = 0 Then Exit Sub
        ' The label's name is "lbl" plus the combo's name without its first three letters. For
        ' example cboJDMonthly gives lblJDMonthly. Find searches nested containers too, and the
        ' first match is used, so every picker needs its label.
        Dim lblReport As Label = CType(Me.Controls.Find("lbl" & Mid(sender.Name, 4), True)(0), Label)
        Dim strReport As String = Mid(sender.Name, 4)
        ' Index 0 picks the plain first report and 1 the H variant; 2 clears the label; 3 and 4
        ' pick the second report and its H variant. Any other index, including -1, leaves the
        ' label as it was.
        Select Case sender.SelectedIndex
            Case 0 : lblReport.Text = "C:\RecoveryPro\Letters\Scheduled Letters\Srpt" & strReport & "1.rpt"
            Case 1 : lblReport.Text = "C:\RecoveryPro\Letters\Scheduled Letters\Srpt" & strReport & "H1.rpt"
            Case 2 : lblReport.Text = ""
            Case 3 : lblReport.Text = "C:\RecoveryPro\Letters\Scheduled Letters\Srpt" & strReport & "2.rpt"
            Case 4 : lblReport.Text = "C:\RecoveryPro\Letters\Scheduled Letters\Srpt" & strReport & "H2.rpt"
        End Select
    End Sub

    '******************************
    ' G13. NUMBERS: days, years, percents and counts
    Private Sub Numeric_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDaysC2.Leave, txtDaysC3.Leave, txtDaysC4.Leave, txtDaysC5.Leave, txtDaysC6.Leave, txtDaysC7.Leave, txtDaysC8.Leave, txtDaysC9.Leave, txtDaysC10.Leave, txtDaysC11.Leave, txtDaysC12.Leave,
            txtDaysJ2.Leave, txtDaysJ3.Leave, txtDaysJ4.Leave, txtDaysJ5.Leave, txtDaysJ6.Leave, txtDaysJ7.Leave, txtDaysJ8.Leave, txtDaysJ9.Leave, txtDaysJ10.Leave, txtDaysJ11.Leave, txtDaysJ12.Leave,
            txtSearch02_Days.Leave, txtSearch03_Days.Leave, txtSearch04_Days.Leave, txtSearch05_Days.Leave, txtSearch06_Days.Leave, txtSearch07_Days.Leave, txtSearch08_Days.Leave, txtSearch09_Days.Leave, txtSearch10_Days.Leave,
            txtSearch11_Days.Leave, txtSearch12_Days.Leave, txtSearch13_Days.Leave, txtSearch14_Days.Leave, txtSearch15_Days.Leave, txtSkipTrace_Days.Leave,
            txtAccountClosed.Leave, txtAccountPurged.Leave, txtJDPurged.Leave, txtVerifyDays.Leave, txtExpiringAgreement.Leave, txtExpiringSOL.Leave,
            txtCreditorsPercent_C.Leave, txtCreditorsPercent_J.Leave, txtMyFee_C.Leave, txtMyFee_J.Leave, txtSOL_C.Leave, txtSOL_J.Leave
        ' A blank box is allowed. Text that is not a number is cleared and focus goes back.
        ' IsNumeric accepts decimals and negatives, so values like "2.5" pass.
        sender.Text = Trim(sender.Text)
        If sender.Text > "" And Not IsNumeric(sender.Text) Then
            MsgBox("You need to enter a number in this field.")
            sender.Text = ""
            sender.Focus()
        End If
    End Sub

    '******************************
    ' G14. TEXT WITHOUT APOSTROPHES OR #
    Private Sub NoApostrophe_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColCaseNumberPrefix.Leave, txtCounty.Leave, txtCourt.Leave, txtPrefix.Leave, txtPostfix.Leave, txtState.Leave, txtPassword.Leave
        ' The text is trimmed before the check, and the password box is checked the same way as
        ' the court and prefix fields.
        sender.Text = Trim(sender.Text)
        If InStr(sender.Text, "'") > 0 Or InStr(sender.Text, "#") > 0 Then
            MsgBox("You can not use Apostrophes ( ' ) or ( # ) in this field.")
            sender.Text = ""
            sender.Focus()
        End If
    End Sub

    '******************************
    ' G15. ADD-ONS AND PAID SEARCHES, kept in ProgramSettings
    Private Sub ProgramSetting_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkActivateESearch1.CheckedChanged, chkActivateESearch2.CheckedChanged, chkActivateESearch3.CheckedChanged, chkActivateESearch4.CheckedChanged, chkActivateSubPrime.CheckedChanged, chkActivateSubPrime2.CheckedChanged, chkActivateLoanMod.CheckedChanged, chkActivatePI.CheckedChanged, chkActivateProcess.CheckedChanged
        ' During loading, nothing is written, so setting the boxes from the stored settings does
        ' not rewrite them.
        If m_shoFirstThrough = 0 Then Exit Sub
        ' The column is the box name without "chk". For example chkActivateESearch2 writes
        ' ActivateESearch2; the three add-on boxes are renamed below.
        Dim strColumn As String = Mid(sender.Name, 4)
        Dim shoValue As Short = 0
        If sender.Checked = True Then shoValue = 1
        Select Case strColumn
            Case "ActivateLoanMod"
                strColumn = "LoanMod"
                ' Slot 1 of each add-on flag is updated at once, so cmdAdd_Click shows or hides
                ' the matching letter options without a restart.
                p_shoHasLoanMod(1) = shoValue
            Case "ActivatePI"
                strColumn = "PICases"
                p_shoHasPICases(1) = shoValue
            Case "ActivateProcess"
                strColumn = "ProcessServe"
                p_shoHasProcessServe(1) = shoValue
        End Select
        ' CStr of a Boolean gives True or False, written unquoted as the column value. The change
        ' is written at once, not through SaveAll, so Cancel does not undo it.
        WriteProgramSetting("UPDATE ProgramSettings SET " & strColumn & " = " & CStr(sender.Checked) & ";")
    End Sub

    Private Sub txtESearchCount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtESearchCount1.TextChanged, txtESearchCount2.TextChanged, txtESearchCount3.TextChanged, txtESearchCount4.TextChanged
        ' The tag marks a count as edited, so the Leave handler writes it only when something
        ' changed.
        If m_shoFirstThrough = 1 Then sender.Tag = "Changed"
    End Sub

    Private Sub txtESearchCount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtESearchCount1.Leave, txtESearchCount2.Leave, txtESearchCount3.Leave, txtESearchCount4.Leave
        sender.Text = Trim(sender.Text)
        ' The count must be a whole number from 1 to 999; any '.' is refused, so "12.0" fails.
        ' OrElse stops at the first failed test, so Val runs only on text IsNumeric accepted.
        If sender.Text > "" And (Not IsNumeric(sender.Text) OrElse Val(sender.Text) < 1 OrElse Val(sender.Text) > 999 OrElse InStr(sender.Text, ".") > 0) Then
            MsgBox("You need to enter a number from 1 to 999 (999 for all).")
            sender.Text = ""
            sender.Focus()
            Exit Sub
        End If
        ' The tag is cleared before the write, so leaving the box again without an edit writes
        ' nothing; a refused entry exits above and keeps the tag.
        If sender.Tag = "Changed" Then
            sender.Tag = ""
            ' The column ends in the box's last digit, so txtESearchCount3 writes ESearchCount3,
            ' with the value as quoted text.
            WriteProgramSetting("UPDATE ProgramSettings SET ESearchCount" & Microsoft.VisualBasic.Right(sender.Name, 1) & " = '" & sender.Text & "';")
        End If
    End Sub

    Private Sub WriteProgramSetting(ByVal strSQL As String)
        ' Every program setting goes to the database behind m_Connection2, with GetConnection2
        ' passed in to reopen it.
        WriteThreeTimes(m_Connection2, m_command2, strSQL, AddressOf GetConnection2)
    End Sub

    '******************************
    ' G16. THE ONLINE DATABASE
    Private Sub rdoToggle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoToggle.CheckedChanged
        ' The connection string box is usable only while the toggle is on.
        txtConnectionString.Enabled = rdoToggle.Checked
        ' Turning the toggle on after loading clears both host options, so the typed connection
        ' string is the only online choice.
        If rdoToggle.Checked = True And m_shoFirstThrough = 1 Then
            chkHostMibelio.Checked = False
            chkRPSData.Checked = False
        End If
    End Sub

    Private Sub HostOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHostMibelio.CheckedChanged, chkRPSData.CheckedChanged
        ' Unchecking does nothing. When one option clears the other, this handler runs again for
        ' the cleared box and stops here, so the two never loop.
        If sender.Checked = False Then Exit Sub
        If sender Is chkHostMibelio Then chkRPSData.Checked = False Else chkHostMibelio.Checked = False
        ' Picking either host offers the Create button.
        cmdCreate.Enabled = True
    End Sub

    Private Sub txtConnectionString_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConnectionString.TextChanged
        ' Before the online database is created, Create follows whether the connection string box
        ' holds anything other than spaces.
        If m_shoFirstThrough = 1 And m_shoOnlineDBCreated = 0 Then cmdCreate.Enabled = (Trim(txtConnectionString.Text) > "")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' The wait cursor covers the time the shell takes to start the browser; a failure is
        ' reported and the cursor is reset.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            Process.Start("http://www.softwarevendor.example/onlinedatabase.html")
        Catch ex As Exception
            MsgBox("Unable to open the website http://www.softwarevendor.example/onlinedatabase.html", MsgBoxStyle.Critical)
        End Try
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    '******************************
    ' G1. TIMERS
    ''' <summary>The signed-in user's keep-alive, as the other screens write it.</summary>
    Private Sub TimerUser_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUser.Tick
        Dim l_Command As OleDbCommand
        ' The timer is stopped during the write, so a slow database cannot start a second write
        ' over the first; it restarts at the end unless the form is gone.
        TimerUser.Enabled = False
        Dim strSQL As String = "UPDATE Users SET CurrentSigned = ?, SignOutTime = ? WHERE UserName = ?"
        If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then strSQL = strSQL & " AND OnlineID = ?"
        strSQL = strSQL & ";"
        Try
            ' The connection follows p_shoDataBase: 1 writes to DB1 when online with internet
            ' access and to the local m_Connection2 otherwise, 2 to 4 use their own connections,
            ' and any other number uses DB5.
            Select Case p_shoDataBase
                Case 1
                    If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                        l_Command = m_commandUserDB1
                    Else
                        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                        l_Command = m_commandUser2
                    End If
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    l_Command = m_commandUserDB2
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    l_Command = m_commandUserDB3
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    l_Command = m_commandUserDB4
                Case Else
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    l_Command = m_commandUserDB5
            End Select
            ' Parameters are cleared before each tick's set is added, since the command object is
            ' reused on every tick.
            l_Command.CommandText = strSQL
            l_Command.Parameters.Clear()
            ' Both times are written in UTC, in the same order as the placeholders.
            l_Command.Parameters.AddWithValue("CurrentSigned", Date.UtcNow)
            l_Command.Parameters.AddWithValue("SignOutTime", Date.UtcNow)
            ' If gives "" when the user slot for this database is Nothing.
            l_Command.Parameters.AddWithValue("UserName", If(p_strUserID(p_shoDataBase), ""))
            ' The OnlineID parameter is added under the same test that added its placeholder, so
            ' the counts always match.
            If p_shoDataBase > 1 Or p_shoHasOnline = 1 Then l_Command.Parameters.AddWithValue("OnlineID", p_strOnlineID(p_shoDataBase))
            l_Command.ExecuteNonQuery()
        Catch ex As Exception
            ' A busy database misses one tick; the next one writes the time again.
        End Try
        ' A tick that fires after the form is disposed does not restart the timer.
        If Not Me.IsDisposed Then TimerUser.Enabled = True
    End Sub

    ''' <summary>
    ''' Tells the sync program this screen is alive: RecoveryPro's time goes to SyncIDTable, as the menu's
    ''' timer writes it (online installs only, where the sync program runs).
    ''' </summary>
    Private Sub TimerSync_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSync.Tick
        ' The timer is stopped during the write, as in TimerUser_Tick, and restarted at the end
        ' unless the form is gone.
        TimerSync.Enabled = False
        If p_shoHasOnline = 1 Then
            Try
                If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then GetConnectionW()
                ' Now is written as text in the current culture's date format.
                m_commandW.CommandText = "UPDATE SyncIDTable SET RPTime = '" & Now & "';"
                m_commandW.ExecuteNonQuery()
            Catch ex As Exception
                ' The next tick writes the time again.
            End Try
        End If
        If Not Me.IsDisposed Then TimerSync.Enabled = True
    End Sub

End Class
