' Manages the documents attached to the current account: it lists them from the AttachedDocuments
' table, loads one entry into the edit fields, starts a new entry, picks a file, saves and
' deletes. p_shoDataBase selects one of five connections; any value above 1 is online, so it first
' needs an internet check and adds an OnlineID filter. Each list item carries its AutoNumber after
' a "#", which double-click and delete read back. PopulateDocList and PopulateFields1 share
' m_daDataAdapter and m_recSelect, so each call replaces what the other loaded.
' m_shoLetterChanged1 decides whether the user is asked to save before the fields are replaced.
Imports System.Data.OleDb
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unsaved-changes flag for the edit fields: 1 makes cmdNew1 and a double-click on the list ask
    ''' to save first, and every save, clear or load path here sets it back to 0.
    ''' </summary>
    Private m_shoLetterChanged1 As Short

    ''' <summary>
    ''' Carries query text into OnlineSQL and back: PopulateDocList stores its query here, calls
    ''' OnlineSQL, then reads the result from this field.
    ''' </summary>
    Private m_strSQL As String
    ''' <summary>
    ''' 0 until the first file dialog is built; after that the dialog opens in
    ''' p_strInitialDirectoryLetters instead of the desktop.
    ''' </summary>
    Private m_shoCheckFirst As Short

    Public WithEvents txtAttachedIDNumber1 As System.Windows.Forms.TextBox
    Public WithEvents txtLetterName1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdNamePath1 As System.Windows.Forms.Button
    Public WithEvents cmdDelete1 As System.Windows.Forms.Button
    Public WithEvents cmdNew1 As System.Windows.Forms.Button
    Public WithEvents lstDocList1 As System.Windows.Forms.ListBox
    Public WithEvents cmdLetterSave1 As System.Windows.Forms.Button
    Public WithEvents cmdOpenLetter1 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Public WithEvents cmdPaidSearches1 As System.Windows.Forms.Button
    Friend WithEvents chkRestrict1 As System.Windows.Forms.CheckBox
    Public WithEvents lblLetterPath1 As Label
    Public WithEvents lblHttpServer1 As Label
    Public WithEvents lblFTPServer1 As Label
    Public WithEvents lblFTPPassword1 As Label
    Public WithEvents lblFTPUserName1 As Label

    Private Sub cmdNew1_Click(sender As Object, e As EventArgs) Handles cmdNew1.Click
        cmdNew1.Enabled = False
        ' The flag is cleared before the prompt, so answering No drops the unsaved edits and does
        ' not ask again.
        If m_shoLetterChanged1 = 1 Then
            m_shoLetterChanged1 = 0
            cmdLetterSave1.Enabled = False
            chkRestrict1.Enabled = False
            Dim strNewChanges As String
            strNewChanges = Trim(txtLetterName1.Text)
            Dim msgg As String = vbNullString
            Dim mesgg As MsgBoxStyle = 0
            Dim titlee As String = vbNullString
            Dim respp As MsgBoxResult = 0
            msgg = "Do you want to save changes to " & strNewChanges & "?"
            mesgg = MsgBoxStyle.YesNo
            titlee = "Save Document?"
            respp = MsgBox(msgg, mesgg, titlee)
            If respp = MsgBoxResult.Yes Then
                SaveLetterPath1()
                m_shoLetterChanged1 = 0
                PopulateDocList()
                cmdNew1.Enabled = False
                lstDocList1.Enabled = True
            End If
        End If
        ' Clearing and then enabling leaves a blank, editable entry with an empty
        ' txtAttachedIDNumber1, so a later double-click on any item loads it.
        ClearFields1()
        EnableFields1()
        chkRestrict1.Enabled = True
        m_shoLetterChanged1 = 0
        txtLetterName1.Focus()
    End Sub
    Private Sub cmdLetterSave1_Click(sender As Object, e As EventArgs) Handles cmdLetterSave1.Click
        Cursor.Current = Cursors.WaitCursor
        ' Comparing a string with "" using > is true for any non-empty text, so a blank name skips
        ' the save and only flips the cursor.
        If Trim(txtLetterName1.Text) > "" Then
            ' Every button that could start another action stays disabled while SaveLetterPath1
            ' and the list reload run; most are enabled again once they finish.
            lstDocList1.Enabled = False
            cmdDelete1.Enabled = False
            cmdSubprime.Enabled = False
            cmdCourtsSheriffs.Enabled = False
            cmdOtherAddresses.Enabled = False
            cmdRequestClose.Enabled = False
            cmdSave.Enabled = False
            cmdCancel.Enabled = False
            cmdMoveJC1.Enabled = False
            cmdPopRestore.Enabled = False
            cmdNew1.Enabled = False
            cmdPaidSearches1.Enabled = False
            cmdNamePath1.Enabled = False

            cmdLetterSave1.Enabled = False
            chkRestrict1.Enabled = False
            SaveLetterPath1()
            DisableFields1()
            ClearFields1()
            PopulateDocList()
            cmdNew1.Enabled = True
            cmdPaidSearches1.Enabled = True
            lstDocList1.Enabled = True
            cmdLetterSave1.Enabled = False
            chkRestrict1.Enabled = False
            cmdSubprime.Enabled = False
            cmdCourtsSheriffs.Enabled = True
            cmdOtherAddresses.Enabled = True
            cmdRequestClose.Enabled = True
            cmdSave.Enabled = True
            cmdCancel.Enabled = True
            cmdMoveJC1.Enabled = True
            cmdPopRestore.Enabled = True

            m_shoLetterChanged1 = 0

        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Rebuilds lstDocList1 from AttachedDocuments for m_strAccountNumber on the database chosen by
    ''' p_shoDataBase.
    ''' </summary>
    Private Sub PopulateDocList()

        Dim lngLoop As Long
        Dim strTemp As String

        Dim strNameRecord As String
        Dim strAutoNumber As String

        Cursor.Current = Cursors.WaitCursor

        lstDocList1.Items.Clear()

        ' For online databases the internet timer is paused during the check; with no connection
        ' the method returns with the list already emptied and the timer left off.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                Exit Sub
            End If
            TimerInternet.Enabled = True
        End If

        strTemp = "SELECT AutoNumber, DocName"
        strTemp = strTemp & " FROM AttachedDocuments"
        ' Apostrophes are doubled so they stay inside the SQL literal, e.g. account AB'12 becomes
        ' 'AB''12'.
        strTemp = strTemp & " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''") & "'"
        strTemp = strTemp & " AND IsLoanMod = False"
        strTemp = strTemp & " AND (AttachedDocuments.MMInsert = '' OR AttachedDocuments.MMInsert IS NULL)"
        ' When restricted documents are not allowed on this database (flag 0), restricted rows are
        ' hidden; a NULL RestrictedDoc counts as not restricted.
        If p_shoRestrictedDoc(p_shoDataBase) = 0 Then
            strTemp = strTemp & " AND (RestrictedDoc = False OR RestrictedDoc IS NULL)"
        End If
        ' The semicolon is added only after OnlineSQL has rewritten the query, so OnlineSQL
        ' receives the text without it.
        If p_shoDataBase > 1 Then
            strTemp = strTemp & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            m_strSQL = strTemp
            OnlineSQL()
            strTemp = m_strSQL
        End If
        strTemp = strTemp & ";"

        ' Picks the connection for databases 1 to 5 and reopens it if it is closed or broken; any
        ' other value keeps the adapter from the previous call.
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTemp, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTemp, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTemp, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTemp, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTemp, m_ConnectionDB5)
        End Select

        ' Clearing first stops rows from an earlier query from mixing with the new result.
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        If m_recSelect.Rows.Count > 0 Then

            For lngLoop = 0 To m_recSelect.Rows.Count - 1
                Try
                    strAutoNumber = Trim(m_recSelect.Rows(lngLoop).Item("AutoNumber").ToString)
                    strNameRecord = Trim(m_recSelect.Rows(lngLoop).Item("DocName").ToString)
                    ' The item text is the name, then 200 spaces, then "#" and the ID, e.g.
                    ' "Lease.pdf" with AutoNumber 42 gives "Lease.pdf" + 200 spaces + "#42"; the
                    ' padding keeps the ID away from the visible name.
                    strNameRecord = strNameRecord & Space(200) & "#" & strAutoNumber
                    lstDocList1.Items.Add(strNameRecord)
                Catch excep As Exception
                    MsgBox("There was an error populating the attached document list.")
                End Try
            Next lngLoop

        End If
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub lstNameList1_MouseClick(sender As Object, e As MouseEventArgs) Handles lstDocList1.MouseClick
        ' Delete becomes enabled only when the click leaves an item selected; clicking empty space
        ' does not disable it again.
        If lstDocList1.SelectedIndex > -1 Then
            cmdDelete1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Removes the document picked in the list from AttachedDocuments (its AutoNumber follows the
    ''' last "#") and lists the account's documents again.
    ''' </summary>
    Private Sub cmdDelete1_Click(sender As Object, e As EventArgs) Handles cmdDelete1.Click
        If lstDocList1.SelectedIndex < 0 Then Exit Sub
        ' Val returns 0 for text without leading digits, so an item whose ID part is not numeric
        ' is sent as 0.
        ExecuteAccountDB("DELETE FROM AttachedDocuments WHERE AutoNumber = ?" & OnlineFilter() & ";", OnlineValues(CLng(Val(ListItemID(lstDocList1.Text)))))
        cmdDelete1.Enabled = False
        PopulateDocList()
    End Sub
    ''' <summary>
    ''' Loads the double-clicked document into the edit fields, first offering to save unsaved
    ''' changes.
    ''' </summary>
    Private Sub lstDocList1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstDocList1.MouseDoubleClick

        Dim strSelectedName As String

        If lstDocList1.SelectedIndex > -1 Then

            cmdLetterSave1.Enabled = False
            chkRestrict1.Enabled = False
            strSelectedName = lstDocList1.Text
            ' This keeps the text after the last "#", so "Lease.pdf ... #42" gives "42". If there
            ' is no "#", InStrRev returns 0 and the whole text is kept.
            strSelectedName = Microsoft.VisualBasic.Right(strSelectedName, Len(strSelectedName) - InStrRev(strSelectedName, "#"))
            ' The selection is cleared; the ID stays in strSelectedName.
            lstDocList1.SelectedIndex = -1
            ' Double-clicking the entry that is already loaded does nothing and shows no prompt.
            If txtAttachedIDNumber1.Text = strSelectedName Then
                'do nothing
            Else
                If m_shoLetterChanged1 = 1 Then

                    m_shoLetterChanged1 = 0
                    Dim strNewChanges As String
                    strNewChanges = Trim(txtLetterName1.Text)
                    Dim msgg As String = vbNullString
                    Dim mesgg As MsgBoxStyle = 0
                    Dim titlee As String = vbNullString
                    Dim respp As MsgBoxResult = 0
                    msgg = "Do you want to save changes to " & strNewChanges & "?"
                    ' This uses the same save prompt as cmdNew1 but with the Critical icon; on
                    ' Yes, the list is rebuilt before the chosen entry is loaded.
                    mesgg = MsgBoxStyle.YesNo + MsgBoxStyle.Critical
                    titlee = "Save Changes First?"
                    respp = MsgBox(msgg, mesgg, titlee)
                    If respp = MsgBoxResult.Yes Then
                        lstDocList1.Enabled = False
                        SaveLetterPath1()
                        m_shoLetterChanged1 = 0
                        PopulateDocList()
                        cmdNew1.Enabled = True
                        lstDocList1.Enabled = True
                    End If

                End If
                ' The order matters: ClearFields1 empties the ID box, the new ID is then written,
                ' and PopulateFields1 reads its query key from txtAttachedIDNumber1.
                ClearFields1()

                txtAttachedIDNumber1.Text = Trim(strSelectedName)

                PopulateFields1()

                cmdOpenLetter1.Enabled = True
                cmdDelete1.Enabled = False
                cmdNew1.Enabled = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Lets the user pick one file, shows its full path in lblLetterPath1 and remembers its folder
    ''' for the next dialog.
    ''' </summary>
    Private Sub cmdNamePath1_Click(sender As Object, e As EventArgs) Handles cmdNamePath1.Click

        Dim strTempFile As String

        Dim opendig As OpenFileDialog

        Dim strDontWant As String

        opendig = GetOpenFileDialog()

        Try
            If opendig.ShowDialog(Me) = DialogResult.OK Then
                lblLetterPath1.Text = opendig.FileName
                strTempFile = lblLetterPath1.Text
                strDontWant = strTempFile
                ' Each pass drops everything up to the first "\" until none is left, e.g.
                ' "C:\Docs\Lease.pdf" becomes "Docs\Lease.pdf" and then "Lease.pdf"; keeping the
                ' left 17 − 9 = 8 characters then gives "C:\Docs\".
                Do
                    strTempFile = Trim(Microsoft.VisualBasic.Right(strTempFile, Len(strTempFile) - InStr(strTempFile, "\")))
                Loop While InStr(strTempFile, "\") <> 0
                p_strInitialDirectoryLetters = Microsoft.VisualBasic.Left(strDontWant, Len(strDontWant) - Len(strTempFile))
            Else
                ' Cancel returns here, but the Finally block still disposes the dialog.
                Exit Sub
            End If
        Finally
            If Not (opendig Is Nothing) Then
                CType(opendig, IDisposable).Dispose()
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Builds a single-file open dialog that requires an existing file; the caller owns and
    ''' disposes it.
    ''' </summary>
    Private Function GetOpenFileDialog() As OpenFileDialog
        Dim openDialog As New OpenFileDialog

        ' Set the dialog's initial options and behavior
        openDialog.CheckPathExists = True
        openDialog.CheckFileExists = True
        ' Seven label|pattern pairs; the first, all files, is the default choice.
        openDialog.Filter = "All files (*.*)|*.*|PDF Files (*.pdf)|*.pdf|DOC Files (*.doc;*.docx)|*.doc;*.docx|Text Files (*.text)|*.txt|Image Files (*.bmp;*.jpg;*.jpeg;*.gif)|*.bmp;*.jpg;*.jpeg;*.gif|PNG Files (*.png)|*.png|Excel Files (*.xls;*.xlsx)|*.xls;*.xlsx"
        openDialog.Multiselect = False
        openDialog.AddExtension = True
        openDialog.ValidateNames = True

        ' Set the initial directory based on preference or default to the desktop
        If m_shoCheckFirst = 0 Then
            openDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' The desktop is also stored in p_strInitialDirectoryLetters, which cmdNamePath1 later
            ' overwrites with the folder of the last chosen file.
            m_shoCheckFirst = 1
            p_strInitialDirectoryLetters = openDialog.InitialDirectory
        Else
            openDialog.InitialDirectory = p_strInitialDirectoryLetters
        End If

        Return openDialog ' Return the configured dialog instance
    End Function
    ''' <summary>
    ''' The name box and the file button are always switched together.
    ''' </summary>
    Private Sub DisableFields1()
        txtLetterName1.Enabled = False
        cmdNamePath1.Enabled = False
    End Sub
    Private Sub EnableFields1()
        cmdNamePath1.Enabled = True
        txtLetterName1.Enabled = True
    End Sub
    ''' <summary>
    ''' Empties every displayed field, including the ID that the double-click handler compares
    ''' against, and disables opening the document.
    ''' </summary>
    Private Sub ClearFields1()
        lblLetterPath1.Text = ""
        lblFTPUserName1.Text = ""
        lblFTPPassword1.Text = ""
        lblFTPServer1.Text = ""
        lblHttpServer1.Text = ""
        txtLetterName1.Text = ""
        txtAttachedIDNumber1.Text = ""
        lblOnlineDocName1.Text = ""
        cmdOpenLetter1.Enabled = False
    End Sub
    ''' <summary>
    ''' Loads the AttachedDocuments row whose AutoNumber is in txtAttachedIDNumber1 into the labels,
    ''' name box and checkbox.
    ''' </summary>
    Private Sub PopulateFields1()
        Dim strTempSQL As String
        Dim strDocName As String
        Dim strOnlineDocName As String

        Cursor.Current = Cursors.WaitCursor
        ' Panel4 shows while the row loads; DoEvents lets it paint before the query blocks the UI
        ' thread.
        Panel4.Visible = True
        Application.DoEvents()

        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                Panel4.Visible = False
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            TimerInternet.Enabled = True
        End If

        strTempSQL = "SELECT AttachedDocuments.* FROM AttachedDocuments"
        ' The ID text goes through Val and CLng, so the query gets a number, e.g. "42" gives 42
        ' and non-numeric text gives 0.
        strTempSQL = strTempSQL & " WHERE AutoNumber = " & CLng(Val(txtAttachedIDNumber1.Text))
        If p_shoDataBase > 1 Then
            strTempSQL = strTempSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
        End If
        strTempSQL = strTempSQL & ";"

        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTempSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTempSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTempSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTempSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strTempSQL, m_ConnectionDB5)
        End Select
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        ' All values come from the first returned row; empty values leave the control as
        ' ClearFields1 left it.
        strDocName = Trim(m_recSelect.Rows(0).Item("DocName").ToString)
        If strDocName > "" Then
            txtLetterName1.Text = strDocName
        End If

        strOnlineDocName = Trim(m_recSelect.Rows(0).Item("OnlineDocName").ToString)
        ' The online name is copied even when empty.
        lblOnlineDocName1.Text = strOnlineDocName

        strDocName = Trim(m_recSelect.Rows(0).Item("FTPUserName").ToString)
        If strDocName > "" Then
            lblFTPUserName1.Text = strDocName
        End If
        strDocName = Trim(m_recSelect.Rows(0).Item("FTPPassword").ToString)
        If strDocName > "" Then
            lblFTPPassword1.Text = strDocName
        End If
        strDocName = Trim(m_recSelect.Rows(0).Item("FTPServer").ToString)
        If strDocName > "" Then
            lblFTPServer1.Text = strDocName
        End If
        strDocName = Trim(m_recSelect.Rows(0).Item("HttpServer").ToString)
        If strDocName > "" Then
            lblHttpServer1.Text = strDocName
        End If

        ' The box is reset and then checked only when the value reads "true" in any case; NULL
        ' reads as "" and leaves it unchecked.
        chkRestrict1.Checked = False
        strDocName = Trim(m_recSelect.Rows(0).Item("RestrictedDoc").ToString)
        If UCase(strDocName) = "TRUE" Then
            chkRestrict1.Checked = True
        End If

        ' The path label shows only where the document is stored, not a file path.
        If p_shoDataBase = 1 Then
            lblLetterPath1.Text = "Local"
        Else
            lblLetterPath1.Text = "Online"
        End If

        ' The freshly loaded values match the stored row, so there is nothing to save yet.
        m_shoLetterChanged1 = 0
        cmdLetterSave1.Enabled = False
        Panel4.Visible = False

        ' The checkbox is enabled only when this database allows restricted documents; otherwise
        ' it keeps its current state, which the double-click handler has already disabled.
        If p_shoRestrictedDoc(p_shoDataBase) = 1 Then
            chkRestrict1.Enabled = True
        End If

        Cursor.Current = Cursors.Default

    End Sub

End Class
