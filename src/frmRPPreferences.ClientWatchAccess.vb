Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Color
Imports Microsoft.Win32


Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rejects an apostrophe in the user name or password box when focus leaves it. The box is
    ''' emptied and focus is pulled back, so the user cannot move on with that text. Sender is typed
    ''' Object, so Text and Focus are late-bound calls. An empty box passes because InStr returns 0.
    ''' </summary>
    Private Sub User_Password_Leave(ByVal Sender As Object, ByVal e As System.EventArgs) Handles txtUserName.Leave, txtUserPassword.Leave
        If InStr(Sender.Text, "'") > 0 Then
            MsgBox("You can not use Apostrophes ( ' ) in this field", MsgBoxStyle.Critical)
            Sender.Text = ""
            Sender.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Mode 1 must be stored before CreditorsClick runs, because CreditorsClick reads
    ''' m_shoCreditorsClick to choose its filter.
    ''' </summary>
    Private Sub cmdCreditorsWith_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreditorsWith.Click

        lblListHeader.Text = "Creditors WITH Access to ClientWatch"

        m_shoCreditorsClick = 1

        CreditorsClick()

    End Sub

    ''' <summary>
    ''' Fills lstAccess with the creditors of the current OnlineID, filtered by m_shoCreditorsClick:
    ''' 1 keeps creditors whose login is set, 0 keeps those whose login is blank. Each item carries
    ''' its IDNUMBER after a "#", and lstAccess_MouseClick reads that ID back. The list is rebuilt
    ''' from scratch on every call.
    ''' </summary>
    Private Sub CreditorsClick()
        Cursor.Current = Cursors.WaitCursor
        ' Both list buttons stay disabled while the list loads and are enabled again once it is
        ' filled.
        cmdCreditorsWith.Enabled = False
        cmdCreditorsWithOut.Enabled = False

        lstAccess.Items.Clear()

        Dim strSQL As String = "SELECT C_CreditorsIDName, IDNUMBER FROM Creditors"
        strSQL = strSQL & " WHERE OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
        If m_shoCreditorsClick = 1 Then 'only show those who have a username AND password
            ' A NULL compares as unknown in SQL, so the > '' tests drop NULLs as well as empty
            ' strings.
            strSQL = strSQL & " AND UserName > '' AND CPassword > ''"
        End If
        If m_shoCreditorsClick = 0 Then
            ' Both halves need the two columns to agree. A row with UserName NULL and CPassword ''
            ' matches neither half, and a row with only one column set matches neither mode, so
            ' such creditors appear in neither list.
            strSQL = strSQL & " AND ((UserName = '' AND CPassword = '')"
            strSQL = strSQL & " OR (UserName IS NULL AND CPassword IS NULL))"
        End If
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
        End If

        m_strWrite = strSQL & ";"

        ' For databases 2 to 5, the query text goes to OnlineSQL through m_strSQL and the possibly
        ' rewritten text is read back. The assignment must come before the call and the read after
        ' it.
        If p_shoDataBase > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If

        ' Picks the connection for the active database number 1 to 5, reopening it first if it is
        ' closed or broken. For any other value no new adapter is built, and Fill runs whatever
        ' adapter m_daDataAdapterC already holds.
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select

        ' The table is emptied first because Fill adds the query's rows to whatever the table
        ' already contains. Without Clear, earlier rows would be listed again.
        m_recSelectC.Clear()
        m_daDataAdapterC.Fill(m_recSelectC)
        If m_recSelectC.Rows.Count > 0 Then
            Dim I As Short
            Dim strName, strID As String
            For I = 0 To m_recSelectC.Rows.Count - 1
                strName = Trim(m_recSelectC.Rows(I).Item("C_CreditorsIDName").ToString)
                strID = Trim(m_recSelectC.Rows(I).Item("IDNUMBER").ToString)
                ' Example: name "ABC" with IDNUMBER 42 becomes "ABC", then 100 spaces, then "#42".
                ' The ID therefore sits far to the right of the visible name while staying in the
                ' item text.
                strName = strName & Space(100)
                strName = strName & "#" & strID
                lstAccess.Items.Add(strName)
            Next
        End If

        cmdCreditorsWith.Enabled = True
        cmdCreditorsWithOut.Enabled = True

        ' An empty result leaves the list's Enabled state as it was.
        If lstAccess.Items.Count > 0 Then
            lstAccess.Enabled = True
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Mode 0 is stored before the shared loader runs, so the list shows creditors with no login
    ''' set.
    ''' </summary>
    Private Sub cmdCreditorsWithOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreditorsWithOut.Click

        lblListHeader.Text = "Creditors WITHOUT Access to ClientWatch"

        m_shoCreditorsClick = 0

        CreditorsClick()

    End Sub
    ''' <summary>
    ''' Loads the clicked creditor's login into the edit boxes. It parses the ID from the item,
    ''' skips the reload if that creditor is already shown, and offers to save pending edits of the
    ''' previous creditor. It then queries UserName and CPassword and re-enables the controls. The
    ''' command buttons are disabled while this runs and restored on each path out.
    ''' </summary>
    Private Sub lstAccess_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAccess.MouseClick
        If lstAccess.SelectedIndex > -1 Then
            cmdCreditorsWith.Enabled = False
            cmdCreditorsWithOut.Enabled = False
            cmdCloseIndy.Enabled = False
            cmdCreate.Enabled = False
            cmdSave.Enabled = False
            cmdEnter.Enabled = False
            cmdCancel.Enabled = False
            ' The item text is captured before anything else because the optional save below calls
            ' CreditorsClick, which clears and refills lstAccess.
            Dim strInt As String = lstAccess.Text
            Dim strNum As String = lstAccess.Text
            ' Each pass drops everything up to and including the first "#" until none is left, so
            ' strInt ends as the text after the last "#". For "ABC", 100 spaces, "#42", one pass
            ' leaves "42". Text with no "#" is kept whole after a single pass.
            Do
                strInt = VB.Right(strInt, Len(strInt) - InStr(strInt, "#"))
            Loop Until InStr(strInt, "#") = 0
            lstAccess.SelectedIndex = -1
            'check for changes to save
            If txtCNumber.Text = strInt Then
                ' The clicked creditor is already in the edit boxes, so nothing is reloaded and
                ' any unsaved edits stay. Only the buttons are restored: Create depends on
                ' chkHasOnline being enabled and Enter on p_shoHasOnline being 1, the same
                ' conditions used on every exit path here.
                cmdCreditorsWith.Enabled = True
                cmdCreditorsWithOut.Enabled = True
                cmdCloseIndy.Enabled = True
                If chkHasOnline.Enabled Then
                    cmdCreate.Enabled = True
                End If
                cmdSave.Enabled = True
                If p_shoHasOnline = 1 Then
                    cmdEnter.Enabled = True
                End If
                cmdCancel.Enabled = True
                Exit Sub
            End If
            Dim strQuestion As String
            Dim stlCaption As String
            Dim styButtons As MsgBoxStyle
            Dim msgResponse As MsgBoxResult

            ' m_shoAccessChanged is 1 when any of the three login boxes has changed since the last
            ' load or save. It is cleared before asking, so answering No discards the edits, which
            ' the boxes below then overwrite.
            If m_shoAccessChanged = 1 Then
                m_shoAccessChanged = 0

                Dim strUserName As String = Trim(txtClientUser.Text)

                strQuestion = "Do you want to save changes to " & strUserName & "?"
                styButtons = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical
                stlCaption = "Save Changes First?"
                msgResponse = MsgBox(strQuestion, styButtons, stlCaption)
                If msgResponse = MsgBoxResult.Yes Then
                    lstAccess.Enabled = False
                    ' SaveAccess clears the flag only once it has saved; a check that stops it leaves the edits on screen.
                    m_shoAccessChanged = 1
                    SaveAccess()
                    ' The buttons and list are restored and the click is abandoned, so the
                    ' previous creditor stays loaded with its edits for the user to correct.
                    If m_shoAccessChanged = 1 Then
                        cmdCreditorsWith.Enabled = True
                        cmdCreditorsWithOut.Enabled = True
                        cmdCloseIndy.Enabled = True
                        If chkHasOnline.Enabled Then
                            cmdCreate.Enabled = True
                        End If
                        cmdSave.Enabled = True
                        If p_shoHasOnline = 1 Then
                            cmdEnter.Enabled = True
                        End If
                        cmdCancel.Enabled = True
                        lstAccess.Enabled = True
                        Exit Sub
                    End If
                    ' After a finished save the list is reloaded in the last chosen mode, since
                    ' the saved creditor may now belong in the other list. strInt and strNum were
                    ' captured earlier, so loading still continues for the clicked creditor.
                    m_shoAccessChanged = 0
                    CreditorsClick()
                End If
            End If

            ' These assignments, and the ones that fill the boxes from the query below, raise
            ' ClientWatchFields_TextChanged, which sets the changed flag.
            txtClientUser.Text = ""
            txtClientPass.Text = ""
            lblClientName.Text = ""
            cmdSave1.Enabled = False

            txtCNumber.Text = strInt

            Dim strUserPassword As String
            Dim strSQL As String = "SELECT UserName, CPassword FROM Creditors"
            strSQL = strSQL & " WHERE IdNumber = '" & strInt & "'"
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"

            ' Uses the same OnlineSQL routing and connection choice as CreditorsClick, but feeds
            ' m_daDataAdapter and m_recSelect, which SaveAccess also uses for its company user
            ' lookup.
            If p_shoDataBase > 1 Then
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If

            Select Case p_shoDataBase
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
            End Select


            ' Cleared before Fill so that rows from a previous query on this shared table cannot
            ' be read as this creditor's login.
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            ' Only the first row is read. When no row matches, or a column is NULL (DBNull gives
            ' an empty string from ToString), the box stays blank from the clearing above.
            If m_recSelect.Rows.Count > 0 Then
                strUserPassword = Trim(m_recSelect.Rows(0).Item("UserName").ToString)
                If strUserPassword > "" Then
                    txtClientUser.Text = strUserPassword
                End If
                strUserPassword = Trim(m_recSelect.Rows(0).Item("CPassword").ToString)
                If strUserPassword > "" Then
                    txtClientPass.Text = strUserPassword
                End If
            End If
            ' Reset after the programmatic text changes above, so only edits typed afterwards
            ' count as unsaved.
            m_shoAccessChanged = 0
            m_strStartName = txtClientUser.Text

            ' Example: strNum is "ABC", 100 spaces, "#42" (106 characters) and strInt is "42".
            ' Left keeps 106 - 2 - 1 = 103 characters, and Trim leaves "ABC".
            lblClientName.Text = Trim(VB.Left(strNum, Len(strNum) - Len(strInt) - 1))
            ' The company user box is enabled along with the client boxes, though this method does
            ' not set its text.
            txtCompanyUser.Enabled = True
            txtClientUser.Enabled = True
            txtClientPass.Enabled = True
            cmdSave1.Enabled = True
            cmdCreditorsWith.Enabled = True
            cmdCreditorsWithOut.Enabled = True
            cmdCloseIndy.Enabled = True
            If chkHasOnline.Enabled Then
                cmdCreate.Enabled = True
            End If
            cmdSave.Enabled = True
            If p_shoHasOnline = 1 Then
                cmdEnter.Enabled = True
            End If
            cmdCancel.Enabled = True
            lstAccess.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Marks the login edits as unsaved. It fires for programmatic changes too, which is why
    ''' loading and saving reset the flag after they set the boxes.
    ''' </summary>
    Private Sub ClientWatchFields_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClientPass.TextChanged, txtClientUser.TextChanged, txtCompanyUser.TextChanged
        m_shoAccessChanged = 1
    End Sub
    ''' <summary>
    ''' Validates and stores the login of the creditor in txtCNumber. It writes the company user to
    ''' RPSUsers over m_Connection4 and to PreferencesOther, then the client user name and password
    ''' to Creditors. Sync rows are queued when online or on a database above 1. A failed check
    ''' returns early without touching m_shoAccessChanged; lstAccess_MouseClick relies on this to
    ''' tell a stopped save from a finished one.
    ''' </summary>
    Private Sub SaveAccess()
        ' With p_shoHasInternet at 0, nothing is checked or written and the boxes keep their
        ' edits.
        If p_shoHasInternet = 0 Then
            Exit Sub
        End If
        Dim strWords As String = ""
        Dim strCompanyID As String
        Dim strIDNumber As String
        Dim strSQL As String
        Dim shoWrong As Short = 0
        Dim shoField As Short
        Dim shoCount As Short
        Dim strChar As String
        Dim strQuestion As String
        Dim stlCaption As String
        Dim styButtons As MsgBoxStyle
        Dim msgResponse As MsgBoxResult
        If Trim(txtCompanyUser.Text) = "" Then
            strQuestion = "You need a Company User ID! Without a Company User ID, your client will not have access to ClientWatch! Do you wish to continue anyway?"
            styButtons = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2
            stlCaption = "Continue?"
            msgResponse = MsgBox(strQuestion, styButtons, stlCaption)
            If msgResponse = MsgBoxResult.No Then
                txtCompanyUser.Focus()
                Exit Sub
            Else
                Exit Sub
            End If
        End If

        ' Yes carries on with an empty user name, and No returns focus to the box. DefaultButton2
        ' makes No the default answer.
        If Trim(txtClientUser.Text) = "" Then
            strQuestion = "You need a User Name! Without a user name, your client will not have access to ClientWatch! Do you wish to continue with no user name?"
            styButtons = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2
            stlCaption = "Continue?"
            msgResponse = MsgBox(strQuestion, styButtons, stlCaption)
            If msgResponse = MsgBoxResult.No Then
                txtClientUser.Focus()
                Exit Sub
            End If
        End If

        ' A password is required, with no option to continue without one.
        If Trim(txtClientPass.Text) = "" Then
            MsgBox("You need a Password!", MsgBoxStyle.Critical)
            txtClientPass.Focus()
            Exit Sub
        End If
        ' Each trimmed value is upper-cased character by character and must fall in A to Z (codes
        ' 65 to 90) or 0 to 9 (codes 48 to 57). shoWrong keeps the number of the last field that
        ' fails, and focus goes there. Example: user "jo_x" gives "_" (code 95) and shoWrong 2.
        ' Inner spaces fail, and empty values pass.
        shoWrong = 0
        For shoField = 1 To 3
            Select Case shoField
                Case 1
                    strWords = Trim(txtCompanyUser.Text)
                Case 2
                    strWords = Trim(txtClientUser.Text)
                Case 3
                    strWords = Trim(txtClientPass.Text)
            End Select
            For shoCount = 1 To Len(strWords)
                strChar = Mid(strWords, shoCount, 1)
                strChar = UCase(strChar)
                If Asc(strChar) < 65 Or Asc(strChar) > 90 Then
                    If Asc(strChar) < 48 Or Asc(strChar) > 57 Then
                        shoWrong = shoField
                    End If
                End If
            Next
        Next
        If shoWrong > 0 Then
            MsgBox("You can only use A - Z and 0 - 9 in these fields!", MsgBoxStyle.Critical)
            If shoWrong = 1 Then
                txtCompanyUser.Focus()
            End If
            If shoWrong = 2 Then
                txtClientUser.Focus()
            End If
            If shoWrong = 3 Then
                txtClientPass.Focus()
            End If
            Exit Sub
        End If

        ' The company user part runs only when the box differs from m_strStartCompanyUser ignoring
        ' case, or when no starting value was recorded.
        If UCase(m_strStartCompanyUser) <> UCase(Trim(txtCompanyUser.Text)) Or m_strStartCompanyUser = "" Then

            ' Only the first matching RPSUsers row is checked. A match whose CompanyID equals the
            ' current OnlineID is the company's own name and does not block the save.
            strSQL = "SELECT CompanyID FROM RPSUsers WHERE"
            strSQL = strSQL & " CompanyUser = '" & Trim(txtCompanyUser.Text) & "';"
            If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
                GetConnection4()
            End If
            m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection4)
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            If m_recSelect.Rows.Count > 0 Then
                strCompanyID = Trim(m_recSelect.Rows(0).Item("CompanyID").ToString)
                If strCompanyID <> p_strOnlineID(p_shoDataBase) Then
                    MsgBox(Trim(txtCompanyUser.Text) & " has already been taken. You will have to select something else!", MsgBoxStyle.Critical)
                    txtCompanyUser.Focus()
                    Exit Sub
                End If
            End If
            ' The warning appears only when an existing, different name is being replaced. Setting
            ' a name for the first time proceeds without it.
            If m_strStartCompanyUser > "" And UCase(m_strStartCompanyUser) <> UCase(Trim(txtCompanyUser.Text)) Then
                MsgBox("You are changing your Company User ID. If you do so, you will have to notify your clients of the change or they will not be able to log in to ClientWatch.", MsgBoxStyle.Information)
            End If

            ' RPSUsers is updated directly through m_command4 on m_Connection4, reconnecting first
            ' if needed. PreferencesOther instead goes through DatabaseWrite via m_strWrite.
            strSQL = "UPDATE RPSUsers SET CompanyUser = '" & Trim(txtCompanyUser.Text) & "'"
            strSQL = strSQL & " WHERE CompanyID = '" & p_strOnlineID(p_shoDataBase) & "';"
            If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
                GetConnection4()
            End If
            m_command4.CommandText = strSQL
            m_command4.ExecuteNonQuery()

            strSQL = "UPDATE PreferencesOther SET CompanyUser = '" & Trim(txtCompanyUser.Text) & "'"
            ' On database 1 no WHERE is added, so the UPDATE applies to every row of
            ' PreferencesOther. Above 1 it is limited to the current OnlineID.
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " WHERE OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            strSQL = strSQL & ";"

            m_strWrite = strSQL
            DatabaseWrite()
            ' An RPSyncSingle row holding the OnlineID is inserted when p_shoHasOnline is 1 or a
            ' database above 1 is active.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                strSQL = "INSERT INTO RPSyncSingle (OnlineID"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "'" & p_strOnlineID(p_shoDataBase) & "'"
                strSQL = strSQL & ");"
                m_strWrite = strSQL
                DatabaseWrite()
            End If
        End If

        'also check to see if this client already exists
        strSQL = "SELECT IdNumber FROM Creditors"
        ' Uses the same OnlineSQL routing and connection choice as CreditorsClick, but with its
        ' own adapter and table, m_daDataAdapterAcc and m_recSelectAcc.
        strSQL = strSQL & " WHERE UserName = '" & Trim(txtClientUser.Text) & "'"
        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"

        If p_shoDataBase > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If

        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapterAcc = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterAcc = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterAcc = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterAcc = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterAcc = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select

        m_recSelectAcc.Clear()
        m_daDataAdapterAcc.Fill(m_recSelectAcc)
        ' Only the first match is compared. When it is the creditor being saved, the name is
        ' simply being kept and the save goes on.
        If m_recSelectAcc.Rows.Count > 0 Then
            strIDNumber = Trim(m_recSelectAcc.Rows(0).Item("IdNumber").ToString)
            If strIDNumber <> txtCNumber.Text Then
                MsgBox("You have already assigned '" & Trim(txtClientUser.Text) & "' to another client!", MsgBoxStyle.Critical)
                txtClientUser.Focus()
                Exit Sub
            End If
        End If

        ' The password is not placed in the SQL text. It is the value passed to DatabaseWrite for
        ' the ? marker. The OnlineID condition is added only above database 1.
        strSQL = "UPDATE Creditors SET UserName = '" & Trim(txtClientUser.Text) & "'"
        strSQL = strSQL & ", CPassword = ?"
        strSQL = strSQL & " WHERE IdNumber = '" & txtCNumber.Text & "'"
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
        End If
        m_strWrite = strSQL & ";"
        DatabaseWrite(Trim(txtClientPass.Text))
        ' An RPSyncC row with the creditor ID and OnlineID is queued under the same condition as
        ' the RPSyncSingle row.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            strSQL = "INSERT INTO RPSyncC (IDNumber, OnlineID"
            strSQL = strSQL & ") VALUES ("
            strSQL = strSQL & "'" & txtCNumber.Text & "',"
            strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
            strSQL = strSQL & ");"
            m_strWrite = strSQL
            DatabaseWrite()
        End If

        ' Clearing the boxes raises TextChanged, so the flag is zeroed last. That zero tells
        ' lstAccess_MouseClick the save completed.
        lblClientName.Text = ""
        txtClientUser.Text = ""
        txtClientPass.Text = ""
        txtCNumber.Text = ""
        cmdSave1.Enabled = False
        txtClientUser.Enabled = False
        txtClientPass.Enabled = False
        txtCompanyUser.Enabled = False
        m_shoAccessChanged = 0

    End Sub

    Private Sub cmdSave1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave1.Click
        SaveAccess()
    End Sub

    ''' <summary>
    ''' Opens m_Connection if it is closed, closing it first if it is broken. Errors jump to L0.
    ''' shoWhere is Static and not reset here, so it counts errors across every call on this form
    ''' instance.
    ''' </summary>
    Private Sub GetConnection()
        On Error GoTo L0
        Static shoWhere As Short
        If m_Connection.State = ConnectionState.Broken Then
            ' A broken connection is closed first because Open is only accepted on a closed
            ' connection.
            m_Connection.Close()
        End If
        If m_Connection.State = ConnectionState.Closed Then
            m_Connection.Open()
        End If

        Cursor.Current = Cursors.Default
        Exit Sub
L0:
        shoWhere = shoWhere + 1
        If shoWhere < 10 Then
            ' Resume re-runs the statement that raised the error, so each of the first nine errors
            ' brings an immediate retry without any delay or prompt.
            Resume
        End If
        Cursor.Current = Cursors.Default
        Dim strQuestion As String = "Your local server is busy. Do you want to try to reconnect?"
        Dim styButtons As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical
        Dim stlCaption As String = "Server Busy - Retry?"
        Dim msgResponse As MsgBoxResult
        msgResponse = MsgBox(strQuestion, styButtons, stlCaption)
        ' Once the count reaches 10, every later error asks the user. Yes shows the wait cursor
        ' and retries. No closes the form, and control then returns to the caller, which carries
        ' on after its GetConnection call.
        If msgResponse = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Resume
    End Sub
    ''' <summary>
    ''' Uses the same retry pattern as GetConnection for m_Connection1, with its own Static counter.
    ''' Only the message shown on No differs.
    ''' </summary>
    Private Sub GetConnection1()
        On Error GoTo L0
        Static shoWhere As Short
        If m_Connection1.State = ConnectionState.Broken Then
            m_Connection1.Close()
        End If
        If m_Connection1.State = ConnectionState.Closed Then
            m_Connection1.Open()
        End If

        Cursor.Current = Cursors.Default
        Exit Sub
L0:
        shoWhere = shoWhere + 1
        If shoWhere < 10 Then
            Resume
        End If
        Cursor.Current = Cursors.Default
        Dim strQuestion As String = "Your local server is busy. Do you want to try to reconnect?"
        Dim styButtons As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical
        Dim stlCaption As String = "Server Busy - Retry?"
        Dim msgResponse As MsgBoxResult
        msgResponse = MsgBox(strQuestion, styButtons, stlCaption)
        If msgResponse = MsgBoxResult.No Then
            MsgBox("There was a problem finding the RecoveryProBK.mdb (backup) database. See preferences for options or contact support. RecoveryPro will now shut down.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Resume
    End Sub
    ''' <summary>
    ''' Uses the same retry pattern as GetConnection for m_Connection2, with its own Static counter.
    ''' </summary>
    Private Sub GetConnection2()
        On Error GoTo L0
        Static shoWhere As Short
        If m_Connection2.State = ConnectionState.Broken Then
            m_Connection2.Close()
        End If
        If m_Connection2.State = ConnectionState.Closed Then
            m_Connection2.Open()
        End If

        Cursor.Current = Cursors.Default
        Exit Sub
L0:
        shoWhere = shoWhere + 1
        If shoWhere < 10 Then
            Resume
        End If
        Cursor.Current = Cursors.Default
        Dim strQuestion As String = "Your local server is busy. Do you want to try to reconnect?"
        Dim styButtons As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical
        Dim stlCaption As String = "Server Busy - Retry?"
        Dim msgResponse As MsgBoxResult
        msgResponse = MsgBox(strQuestion, styButtons, stlCaption)
        If msgResponse = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Resume
    End Sub
    ''' <summary>
    ''' Uses the same retry pattern as GetConnection for m_Connection3, with its own Static counter.
    ''' </summary>
    Private Sub GetConnection3()
        On Error GoTo L0
        Static shoWhere As Short
        If m_Connection3.State = ConnectionState.Broken Then
            m_Connection3.Close()
        End If
        If m_Connection3.State = ConnectionState.Closed Then
            m_Connection3.Open()
        End If

        Cursor.Current = Cursors.Default
        Exit Sub
L0:
        shoWhere = shoWhere + 1
        If shoWhere < 10 Then
            Resume
        End If
        Cursor.Current = Cursors.Default
        Dim strQuestion As String = "Your local server is busy. Do you want to try to reconnect?"
        Dim styButtons As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical
        Dim stlCaption As String = "Server Busy - Retry?"
        Dim msgResponse As MsgBoxResult
        msgResponse = MsgBox(strQuestion, styButtons, stlCaption)
        If msgResponse = MsgBoxResult.No Then
            MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Resume
    End Sub
    ''' <summary>
    ''' Uses the same retry pattern for m_Connection4, the connection SaveAccess uses for RPSUsers.
    ''' Its prompts refer to the online server rather than the local one.
    ''' </summary>
    Private Sub GetConnection4()
        On Error GoTo L0
        Static shoWhere As Short
        If m_Connection4.State = ConnectionState.Broken Then
            m_Connection4.Close()
        End If
        If m_Connection4.State = ConnectionState.Closed Then
            m_Connection4.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
L0:
        shoWhere = shoWhere + 1
        If shoWhere < 10 Then
            Resume
        End If
        Cursor.Current = Cursors.Default
        Dim strQuestion As String = "Online server is busy. Do you want to try to reconnect?"
        Dim styButtons As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Critical
        Dim stlCaption As String = "Server Busy - Retry?"
        Dim msgResponse As MsgBoxResult
        msgResponse = MsgBox(strQuestion, styButtons, stlCaption)
        If msgResponse = MsgBoxResult.No Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Resume
    End Sub
End Class
