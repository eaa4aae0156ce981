Imports System.Data.OleDb

''' <summary>
''' The fields the pieces read and write, the one write routine every save goes through, and the list and
''' field fillers the loader calls.
''' </summary>
Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A form closed in its own Load (no administrative privileges) returns from Show under .NET, with no
    ''' Shown; Mono disposes it there, then raises Shown on the disposed form, which is not passed on, and can
    ''' fail to make the disposed form visible. That failure is the refusal, not an error (as frmRPAdmin).
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        ' Only an ObjectDisposedException raised while the form is already disposed is swallowed.
        ' Any other exception, or one on a live form, still propagates to the caller of Show or
        ' Visible.
        Try
            MyBase.SetVisibleCore(value)
        Catch ex As ObjectDisposedException When Me.IsDisposed
        End Try
    End Sub

    ''' <summary>
    ''' Shown reaches the base class, and so any Shown handlers, only while the form is alive. A
    ''' form disposed during its own Load skips it.
    ''' </summary>
    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        If Not Me.IsDisposed Then MyBase.OnShown(e)
    End Sub

    Private m_daDataAdapter_Company As OleDbDataAdapter
    Private m_daDataAdapter_Other As OleDbDataAdapter
    Private m_daDataAdapterP1 As OleDbDataAdapter
    Private m_daDataAdapterC As OleDbDataAdapter
    Private m_daDataAdapterAcc As OleDbDataAdapter
    Private m_daDataAdapter1 As OleDbDataAdapter
    Private m_daDataAdapterSync99 As OleDbDataAdapter

    ''' <summary>
    ''' Rows affected by the last DatabaseWrite, capped at Short.MaxValue, or 0 when all three tries
    ''' failed. On database 1 it reflects the main database only, never the backup.
    ''' </summary>
    Private m_shoReturn As Short
    ''' <summary>
    ''' PopulateHeadersFields and PopulatePoolFields save this value, set it to 0 while they assign
    ''' the text boxes and combo, then restore it. Anything reading it during those assignments sees
    ''' 0.
    ''' </summary>
    Private m_shoFirstThrough As Short
    Private m_shoCompanyChanged As Short
    Private m_shoAccessChanged As Short
    Private m_shoCreditorsClick As Short
    Private m_shoHeaderChanged As Short
    Private m_shoHeaderIsNew As Short
    Private m_shoPoolChanged As Short
    Private m_shoPoolIsNew As Short
    ''' <summary>
    ''' Declared with upper bound 4, so it has five elements, 0 to 4. The status types run 1 to 4.
    ''' </summary>
    Private m_shoStatusIsNew(4) As Short
    Private m_shoLetterIsNew As Short
    Private m_shoPathChanged As Short

    Private m_strDefaultColor As String = ""
    Private m_strColor As String = ""
    Private m_strFontColor As String = ""
    Private m_strDefaultHeader As String = ""
    Private m_strDefaultPool As String = ""
    Private m_strStartCompanyUser As String = ""
    Private m_strState1 As String = ""
    Private m_strState2 As String = ""
    Private m_strState3 As String = ""
    Private m_strState4 As String = ""
    Private m_strStateStart1 As String = ""
    Private m_strStateStart2 As String = ""
    Private m_strStateStart3 As String = ""
    Private m_strStateStart4 As String = ""
    Private m_strCompanyName As String = ""
    Private m_strCompanyContact As String = ""
    Private m_strCompanyAddress1 As String = ""
    Private m_strCompanyAddress2 As String = ""
    Private m_strCompanyPhone As String = ""
    Private m_strCompanyEmail As String = ""
    Private m_strAccountNumber As String = ""
    Private m_strStateName As String = ""
    Private m_strStartHeader As String = ""
    Private m_strStartPool As String = ""
    ''' <summary>
    ''' Five elements, 0 to 4, like m_shoStatusIsNew. Unlike the scalar strings above, its elements
    ''' start as Nothing, not "".
    ''' </summary>
    Private m_strStartStatus(4) As String

    ''' <summary>
    ''' Runs m_strWrite against the selected database: the local main database (and its live backup when
    ''' p_shoUseBK = 1) for database 1, the online database 2 to 5 otherwise, with TRUE/FALSE quoted as
    ''' those servers take them. m_shoReturn holds the rows affected. Three tries, reconnecting between
    ''' them; after the third the error is shown and m_shoWhereToGo is reset, as the hand-written copies do.
    ''' objValues, when given, fill the statement's ? marks in order.
    ''' </summary>
    Private Sub DatabaseWrite(ByVal ParamArray objValues() As Object)
        ' Callers pass the statement through m_strWrite and must set it before the call. It is
        ' copied here, so the online rewrite below leaves m_strWrite untouched.
        Dim strSQL As String = m_strWrite
        Select Case p_shoDataBase
            Case 1
                ' The backup write's return value is discarded, so m_shoReturn counts only the
                ' main database's rows.
                m_shoReturn = WriteThreeTimes(m_Connection, m_command, strSQL, AddressOf GetConnection, objValues)
                If p_shoUseBK = 1 Then
                    WriteThreeTimes(m_Connection1, m_command1, strSQL, AddressOf GetConnection1, objValues)
                End If
            ' OnlineSQL works on the m_strSQL field, so the statement is handed over and read back
            ' through it. Any earlier m_strSQL value is overwritten.
            Case 2 To 5
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
                Select Case p_shoDataBase
                    Case 2 : m_shoReturn = WriteThreeTimes(m_ConnectionDB2, m_commandDB2, strSQL, AddressOf GetConnectionDB2, objValues)
                    Case 3 : m_shoReturn = WriteThreeTimes(m_ConnectionDB3, m_commandDB3, strSQL, AddressOf GetConnectionDB3, objValues)
                    Case 4 : m_shoReturn = WriteThreeTimes(m_ConnectionDB4, m_commandDB4, strSQL, AddressOf GetConnectionDB4, objValues)
                    Case 5 : m_shoReturn = WriteThreeTimes(m_ConnectionDB5, m_commandDB5, strSQL, AddressOf GetConnectionDB5, objValues)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Only CommandText is set here, so cmdCommand must already be bound to conConnection. The
    ''' delegate reopens the connection only when it is Closed or Broken.
    ''' </summary>
    Private Function WriteThreeTimes(ByVal conConnection As OleDbConnection, ByVal cmdCommand As OleDbCommand, ByVal strSQL As String, ByVal GetConnectionX As MethodInvoker, ByVal ParamArray objValues() As Object) As Short
        Dim shoTry As Short
        ' Example: try 1 fails and sleeps, try 2 succeeds and returns its row count. If all three
        ' fail, the message is shown on try 3 and the loop ends at Return 0.
        For shoTry = 1 To 3
            If conConnection.State = ConnectionState.Closed Or conConnection.State = ConnectionState.Broken Then GetConnectionX()
            Try
                ' OleDb binds by position and ignores the "?" name, so objValues must come in the
                ' order of the statement's ? marks. Clearing first drops values a previous caller
                ' may have left.
                cmdCommand.Parameters.Clear()
                For Each objValue As Object In objValues
                    cmdCommand.Parameters.AddWithValue("?", objValue)
                Next
                cmdCommand.CommandText = strSQL
                ' ExecuteNonQuery returns an Integer. It is capped at 32767 before CShort so a
                ' very large update cannot overflow a Short. A -1 passes through unchanged.
                Return CShort(Math.Min(cmdCommand.ExecuteNonQuery(), Short.MaxValue))
            Catch ex As Exception
                If shoTry < 3 Then
                    ' The wait is in milliseconds and runs on the calling thread. p_shoTimer times
                    ' the Integer literal 3 is computed as Integer, so the product cannot overflow
                    ' a Short.
                    Threading.Thread.Sleep(p_shoTimer * 3)
                Else
                    ' Err.Number is read inside the Catch, where the VB Err object reflects this
                    ' exception. The message includes the failing SQL and stack trace.
                    MsgBox("RecoveryPro - Preferences Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "        Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                    m_shoWhereToGo = 0
                End If
            Finally
                ' The shared command is left without values for the next caller.
                cmdCommand.Parameters.Clear()
            End Try
        Next
        ' Reached only after the third failure. A statement that matched no rows also returns 0,
        ' so m_shoReturn alone does not tell the two apart.
        Return 0
    End Function

    ''' <summary>
    ''' Fills m_daDataAdapter with strSQL on the selected database's connection, as the loader's
    ''' five-way Select Case does; the OnlineID parameter is added for databases above 1.
    ''' </summary>
    Private Function SelectTable(ByVal strSQL As String) As DataTable
        ' m_daDataAdapter is replaced on every call, so a caller holding the previous adapter sees
        ' it change. The connection is opened here only when Closed or Broken.
        Dim recTable As New DataTable
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        If p_shoDataBase > 1 Then
            ' Added last, so it fills the last ? in strSQL. Callers must leave the OnlineID marker
            ' as the statement's only ?, as PopulatePoolFields does by inlining the pool name.
            ' p_strOnlineID is indexed by the database number.
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))
        End If
        m_daDataAdapter.Fill(recTable)
        Return recTable
    End Function

    ''' <summary>The OnlineID filter the lists use above database 1 (its value is a parameter).</summary>
    Private Function OnlineFilter(ByVal strJoin As String) As String
        ' Pass "WHERE" when this is the first condition and "AND" when it follows one. Example: on
        ' database 3, OnlineFilter("WHERE") gives " WHERE OnlineID = ?". On database 1 it gives
        ' "", so the query is unfiltered.
        If p_shoDataBase > 1 Then Return " " & strJoin & " OnlineID = ?"
        Return ""
    End Function

    Private Function OnlineValue() As String
        ' Doubles single quotes so the ID can sit inside a '...' SQL literal, for statements that
        ' splice the ID as text instead of binding it. Example: ab'c becomes ab''c.
        Return Replace(p_strOnlineID(p_shoDataBase), "'", "''")
    End Function

    ''' <summary>Queues a wipe-and-resync of the small tables, as the other saves do.</summary>
    Private Sub QueueSyncWipe()
        ' Runs when the local database has an online counterpart or an online database is
        ' selected. It overwrites m_strWrite and m_shoReturn, so callers must read m_shoReturn
        ' from their own write before calling this.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            m_strWrite = "INSERT INTO RPSyncWipe (OnlineID) VALUES ('" & OnlineValue() & "');"
            DatabaseWrite()
        End If
    End Sub

    '******************************
    ' LETTER HEADERS
    Private Sub PopulateHeadersList()
        Dim lngInd1 As Long
        Dim strHeader As String
        ' The three controls are cleared and refilled from the same rows, so they always list the
        ' same names. Names that trim to "" fail the > "" test and are skipped.
        Dim recHeaders As DataTable = SelectTable("SELECT HeaderName FROM LetterHeaders" & OnlineFilter("WHERE") & " ORDER BY HeaderName;")
        lstLetterHeaders.Items.Clear()
        cboDefaultHeader.Items.Clear()
        cboHeaderName.Items.Clear()
        For lngInd1 = 0 To recHeaders.Rows.Count - 1
            strHeader = Trim(recHeaders.Rows(lngInd1).Item("HeaderName").ToString)
            If strHeader > "" Then
                lstLetterHeaders.Items.Add(strHeader)
                cboDefaultHeader.Items.Add(strHeader)
                cboHeaderName.Items.Add(strHeader)
            End If
        Next
        ' Set after the refill, from m_strDefaultHeader, which clearing the items does not touch.
        cboDefaultHeader.Text = m_strDefaultHeader
    End Sub

    Private Sub PopulateHeadersFields()
        ' Builds its own adapter instead of calling SelectTable because it needs two parameters.
        ' HeaderName is added first and OnlineID second, matching the order of the ? marks.
        Dim strSQL As String = "SELECT * FROM LetterHeaders WHERE HeaderName = ?" & OnlineFilter("AND") & ";"
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@HeaderName", Trim(txtHeaderName.Text))
        If p_shoDataBase > 1 Then m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))
        Dim recHeader As New DataTable
        m_daDataAdapter.Fill(recHeader)
        ' Save, zero and restore, as described at m_shoFirstThrough.
        Dim shoFirst As Short = m_shoFirstThrough
        m_shoFirstThrough = 0
        ' When no row matches, for example a new name, the text boxes keep their current contents.
        ' The start name and flags below are still reset.
        If recHeader.Rows.Count > 0 Then
            txtCoNameLH.Text = Trim(recHeader.Rows(0).Item("CoNameLH").ToString)
            txtContactLH.Text = Trim(recHeader.Rows(0).Item("ContactLH").ToString)
            txtAddress1LH.Text = Trim(recHeader.Rows(0).Item("Address1LH").ToString)
            txtAddress2LH.Text = Trim(recHeader.Rows(0).Item("Address2LH").ToString)
            txtPhoneLH.Text = Trim(recHeader.Rows(0).Item("PhoneLH").ToString)
            txtWebsiteLH.Text = Trim(recHeader.Rows(0).Item("WebsiteLH").ToString)
            txtEnvelopeReturnName.Text = Trim(recHeader.Rows(0).Item("EnvelopeReturnName").ToString)
        End If
        ' After the load, the loaded name becomes the baseline, both flags are cleared and Save
        ' stays disabled until something changes.
        m_strStartHeader = Trim(txtHeaderName.Text)
        m_shoHeaderIsNew = 0
        m_shoHeaderChanged = 0
        cmdSaveHeader.Enabled = False
        m_shoFirstThrough = shoFirst
    End Sub

    Private Sub EnableHeaderFields()
        txtCoNameLH.Enabled = True
        txtContactLH.Enabled = True
        txtAddress1LH.Enabled = True
        txtAddress2LH.Enabled = True
        txtPhoneLH.Enabled = True
        txtWebsiteLH.Enabled = True
        txtEnvelopeReturnName.Enabled = True
    End Sub

    ''' <summary>
    ''' The company's letterhead columns (CompanyInfo, which the reports print) hold the Main letter head, kept
    ''' on the Letter Headers tab; SaveAll writes them from these fields.
    ''' </summary>
    Private Sub MainHeaderToCompany()
        ' Reads the saved 'Main' row from the database, not the unsaved fields on the tab. With no
        ' such row, every m_str*LH field keeps its previous value.
        Dim recHeader As DataTable = SelectTable("SELECT * FROM LetterHeaders WHERE HeaderName = 'Main'" & OnlineFilter("AND") & ";")
        If recHeader.Rows.Count = 0 Then Exit Sub
        m_strCoNameLH = Trim(recHeader.Rows(0).Item("CoNameLH").ToString)
        m_strContactLH = Trim(recHeader.Rows(0).Item("ContactLH").ToString)
        m_strAddress1LH = Trim(recHeader.Rows(0).Item("Address1LH").ToString)
        m_strAddress2LH = Trim(recHeader.Rows(0).Item("Address2LH").ToString)
        m_strPhoneLH = Trim(recHeader.Rows(0).Item("PhoneLH").ToString)
        m_strWebsiteLH = Trim(recHeader.Rows(0).Item("WebsiteLH").ToString)
        m_strEnvelopeReturnName = Trim(recHeader.Rows(0).Item("EnvelopeReturnName").ToString)
    End Sub

    '******************************
    ' DEBT POOLS
    Private Sub PopulatePoolList()
        Dim lngInd1 As Long
        Dim strPool As String
        Dim recPools As DataTable = SelectTable("SELECT DebtPool FROM DebtPools" & OnlineFilter("WHERE") & " ORDER BY DebtPool;")
        lstDebtPools.Items.Clear()
        cboDefaultPool.Items.Clear()
        For lngInd1 = 0 To recPools.Rows.Count - 1
            strPool = Trim(recPools.Rows(lngInd1).Item("DebtPool").ToString)
            If strPool > "" Then
                lstDebtPools.Items.Add(strPool)
                cboDefaultPool.Items.Add(strPool)
            End If
        Next
        cboDefaultPool.Text = m_strDefaultPool
    End Sub

    Private Sub PopulatePoolFields()
        ' The pool name is inlined with its quotes doubled, so the only ? is OnlineID, which
        ' SelectTable binds. Example: pool A'B gives WHERE DebtPool = 'A''B'.
        Dim strSQL As String = "SELECT HeaderName FROM DebtPools WHERE DebtPool = '" & Replace(Trim(txtDebtPool.Text), "'", "''") & "'"
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = ?"
        Dim recPool As DataTable = SelectTable(strSQL & ";")
        Dim shoFirst As Short = m_shoFirstThrough
        m_shoFirstThrough = 0
        If recPool.Rows.Count > 0 Then
            ' Only HeaderName is read. The pool's header is shown through cboHeaderName's text.
            cboHeaderName.Text = Trim(recPool.Rows(0).Item("HeaderName").ToString)
        End If
        m_strStartPool = Trim(txtDebtPool.Text)
        m_shoPoolIsNew = 0
        m_shoPoolChanged = 0
        cmdSavePool.Enabled = False
        m_shoFirstThrough = shoFirst
    End Sub

    '******************************
    ' NON-SCHEDULED LETTERS: the letters and documents of the Letters folder that can be added to the list
    Private Sub PopulateMrptList()
        Dim strFolder As String
        lstMrpt.Items.Clear()
        ' A folder that does not exist is skipped. GetFiles reads the top level only, and full
        ' paths are added to the list.
        For Each strFolder In New String() {"C:\RecoveryPro\Letters\Non Scheduled Letters", "C:\RecoveryPro\Letters\Documents"}
            If System.IO.Directory.Exists(strFolder) Then
                For Each strFile As String In System.IO.Directory.GetFiles(strFolder)
                    ' The last four characters are uppercased. Example: "x.pdf" gives ".PDF" and
                    ' is listed, while "x.docx" gives "DOCX" and is not.
                    Select Case UCase(Microsoft.VisualBasic.Right(strFile, 4))
                        Case ".RPT", ".DOC", ".PDF", ".TXT", ".RTF"
                            lstMrpt.Items.Add(strFile)
                    End Select
                Next
            End If
        Next
    End Sub

    '******************************
    ' STATUSES: 1 account statuses, 2 phone results, 3 judgment types, 4 collection account types
    Private Sub PopulateStatusList()
        Dim lngInd1 As Long
        Dim strName As String
        ' Rows whose StatusType is not 1 to 4 are ignored. Unlike headers and pools, blank names
        ' are not skipped.
        Dim recStatus As DataTable = SelectTable("SELECT StatusName, StatusType FROM Status" & OnlineFilter("WHERE") & " ORDER BY StatusName;")
        lstStatus1.Items.Clear()
        lstStatus2.Items.Clear()
        lstStatus3.Items.Clear()
        lstStatus4.Items.Clear()
        For lngInd1 = 0 To recStatus.Rows.Count - 1
            strName = Trim(recStatus.Rows(lngInd1).Item("StatusName").ToString)
            Select Case Trim(recStatus.Rows(lngInd1).Item("StatusType").ToString)
                Case "1" : lstStatus1.Items.Add(strName)
                Case "2" : lstStatus2.Items.Add(strName)
                Case "3" : lstStatus3.Items.Add(strName)
                Case "4" : lstStatus4.Items.Add(strName)
            End Select
        Next
    End Sub

    ''' <summary>The command buttons take the user's colours, as the hover handlers restore them.</summary>
    Private Sub SetCommandColors()
        ' The list is fixed, so a new command button gets these colours only if it is added here.
        For Each cmdButton As Button In New Button() {cmdCancel, cmdDelete, cmdNew, cmdSave, cmdSetRate, cmdDeleteRate, cmdPathMain, cmdPathBK, cmdLetterSave, cmdNamePath, cmdDeleteUser, cmdSaveUser, cmdLogOut, cmdNewUser, cmdCreditorsWith, cmdSave1, cmdCreditorsWithOut, cmdDeleteCreditors, cmdDeleteDebtors, cmdDeleteAccounts, cmdCreate, cmdEnter, cmdRemove, cmdAdd, cmdCloseIndy, cmdStatusDelete1, cmdStatusDelete2, cmdStatusDelete3, cmdStatusDelete4, cmdStatusNew1, cmdStatusNew2, cmdStatusNew3, cmdStatusNew4, cmdStatusSave1, cmdStatusSave2, cmdStatusSave3, cmdStatusSave4, cmdDeleteHeader, cmdSaveHeader, cmdNewHeader}
            cmdButton.BackColor = p_clrBackColorDefault
            cmdButton.ForeColor = p_clrFontColorDefault
        Next
    End Sub

    '******************************
    ' THE ONLINE DATABASE
    ''' <summary>
    ''' Makes the online database: on the user's own server, every table of the schema the program ships
    ''' (Data\Main.sql beside the program) is created in the database the connection string names, the
    ''' string is kept in ProgramSettings and m_shoOnlineDBCreated is set; then the database is registered
    ''' with the online (licence) server. A hosted database is only requested from that server.
    ''' </summary>
    Private Sub CreateOnlineDB()
        ' If both hosting boxes are checked, the later test wins and strHost is "RPS".
        Dim strConnect As String = Trim(txtConnectionString.Text)
        Dim strHost As String = "Own"
        If chkHostMibelio.Checked = True Then strHost = "Mibelio"
        If chkRPSData.Checked = True Then strHost = "RPS"

        If strHost = "Own" Then
            ' The schema is read from a Data folder under the program's base directory.
            Dim strSchema As String = System.IO.Path.Combine(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data"), "Main.sql")
            Dim conOnline As New OleDbConnection(strConnect)
            Dim cmdOnline As New OleDbCommand("", conOnline)
            Dim shoTables As Short = 0
            Cursor.Current = Cursors.WaitCursor
            Try
                conOnline.Open()
                ' Statements are split at a semicolon that ends a line, so a semicolon in mid-line
                ' stays inside its statement.
                For Each strStatement As String In System.IO.File.ReadAllText(strSchema).Split(New String() {";" & vbLf, ";" & vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
                    ' The Multiline regex removes whole lines that begin, after spaces, with "--".
                    ' Only statements then starting with CREATE TABLE are run, and anything else
                    ' is skipped. Example: "-- users" followed by "CREATE TABLE X (...)" runs as
                    ' "CREATE TABLE X (...);".
                    strStatement = Trim(System.Text.RegularExpressions.Regex.Replace(strStatement, "^\s*--.*$", "", System.Text.RegularExpressions.RegexOptions.Multiline))
                    If UCase(Microsoft.VisualBasic.Left(strStatement, 12)) = "CREATE TABLE" Then
                        cmdOnline.CommandText = strStatement & ";"
                        cmdOnline.ExecuteNonQuery()
                        shoTables = shoTables + 1
                    End If
                Next
            Catch ex As Exception
                ' Tables created before the failure remain. ProgramSettings is not written, the
                ' server registration below is skipped by Exit Sub, and Create is enabled again.
                Cursor.Current = Cursors.Default
                MsgBox("Unable to create the online database with this connection string: " & ex.Message, MsgBoxStyle.Critical)
                conOnline.Close()
                cmdCreate.Enabled = True
                Exit Sub
            End Try
            conOnline.Close()
            m_shoOnlineDBCreated = 1
            ' Goes straight to the settings connection, not DatabaseWrite, so the selected
            ' p_shoDataBase does not decide where this is written.
            WriteThreeTimes(m_Connection2, m_command2, "UPDATE ProgramSettings SET ConnectString = '" & Replace(strConnect, "'", "''") & "';", AddressOf GetConnection2)
            Cursor.Current = Cursors.Default
            MsgBox("Your online database has been created (" & shoTables & " tables).", MsgBoxStyle.Information)
        End If

        ' The online server records the database, or is asked to host one.
        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then GetConnection4A()
        ' The reconnect is tried once. The three values fill ConnectString, RPdb and CompanyID in
        ' that order. For hosted choices, strConnect is whatever the text box holds.
        If m_Connection4.State = ConnectionState.Open Then
            ExecuteCommand4("UPDATE RPSUsers SET ConnectString = ?, RPdb = ?, InfoChanged = 'Y' WHERE CompanyID = ?;", strConnect, strHost, p_strOnlineID(p_shoDataBase))
        Else
            MsgBox("The online server could not be reached, so your online database is not registered with it. Please contact support.", MsgBoxStyle.Critical)
        End If
    End Sub

End Class
