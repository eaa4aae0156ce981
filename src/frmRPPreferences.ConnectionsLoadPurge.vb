' Code-behind for a preferences form that reopens its database connections, lists the databases
' the user administers, purges flagged records and lists the linked remote users. Each
' GetConnection helper repairs one shared connection: it closes it if broken, opens it if closed,
' retries silently a few times, then asks the user whether to keep trying. The purge handlers
' first read the flagged keys into m_recSelectDel, then delete the dependent rows for each key
' through the shared m_command, and delete the flagged parent rows last. PopulateOnlineBox and
' lstRemote_MouseClick share m_recSelect and a list item format in which padding and a trailing
' "#" separate the contact name from the company id.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.OleDb

Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Data adapter for the key lookups in the purge handlers; each handler replaces it with a new
    ''' adapter before filling m_recSelectDel.
    ''' </summary>
    Private m_daDataAdapterDel As OleDbDataAdapter

    ''' <summary>
    ''' Ensures m_Connection4 is open; unlike the DB helpers, declining a retry only returns and
    ''' leaves the connection closed, so callers must check its state afterwards.
    ''' </summary>
    Private Sub GetConnection4A()
        Dim intError4CNT1 As Short
        Dim response As MsgBoxResult
        On Error GoTo Err_Handler4A

        ' A broken connection is closed first so that it reaches the Closed state and is reopened
        ' by the next check; Open is only valid on a closed connection.
        If m_Connection4.State = ConnectionState.Broken Then
            m_Connection4.Close()
        End If

        If m_Connection4.State = ConnectionState.Closed Then
            m_Connection4.Open()
        End If

        ' The cursor is reset here because the error path sets a wait cursor before each
        ' user-requested retry.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Sub

Err_Handler4A:

        ' Find out what error occurred and handle it appropriately.
        intError4CNT1 = intError4CNT1 + 1
        ' Resume re-executes the statement that failed, so the first seven failures retry at once;
        ' the eighth (count 8) falls through to the prompt.
        If intError4CNT1 < 8 Then
            Resume
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        response = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
        ' Answering No exits with the error cleared and the connection not open; PopulateOnlineBox
        ' then tests the state and stops itself.
        If response = vbNo Then

            Exit Sub
        Else

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' The counter is never reset, so after a Yes every further failure goes straight back
            ' to this prompt without silent retries.
            Resume
        End If


    End Sub
    ''' <summary>
    ''' Opens m_ConnectionDB1 from the path in p_strOnlinePathDB1, with the same close-if-broken,
    ''' open-if-closed steps as the other helpers.
    ''' </summary>
    Private Sub GetConnectionDB1()
        Dim intError1CNT1 As Short
        Dim response As MsgBoxResult
        On Error GoTo Err_Handler1

        If m_ConnectionDB1.State = ConnectionState.Broken Then
            m_ConnectionDB1.Close()
        End If

        If m_ConnectionDB1.State = ConnectionState.Closed Then
            ' The connection string is reassigned before each open, so a changed
            ' p_strOnlinePathDB1 takes effect the next time the connection is found closed.
            m_ConnectionDB1.ConnectionString = p_strOnlinePathDB1
            m_ConnectionDB1.Open()

        End If

        Exit Sub

Err_Handler1:

        ' Find out what error occurred and handle it appropriately.
        intError1CNT1 = intError1CNT1 + 1
        ' With a limit of 10, nine failures are retried silently and the tenth shows the prompt.
        If intError1CNT1 < 10 Then
            Resume
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        response = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
        If response = vbNo Then
            ' Declining a retry also closes this form after m_shoWhereToGo is set to 0, so the
            ' rest of the calling code should not expect the form to stay open.
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        Else

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If


    End Sub
    ''' <summary>
    ''' Mirrors GetConnectionDB1 for m_ConnectionDB2 but keeps the connection string already
    ''' assigned to it.
    ''' </summary>
    Private Sub GetConnectionDB2()
        Dim intError1CNT2 As Short
        Dim response As MsgBoxResult
        On Error GoTo Err_Handler1

        If m_ConnectionDB2.State = ConnectionState.Broken Then
            m_ConnectionDB2.Close()
        End If

        If m_ConnectionDB2.State = ConnectionState.Closed Then
            m_ConnectionDB2.Open()

        End If

        Exit Sub

Err_Handler1:

        ' Find out what error occurred and handle it appropriately.
        intError1CNT2 = intError1CNT2 + 1
        If intError1CNT2 < 10 Then
            Resume
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        response = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
        If response = vbNo Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        Else

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If


    End Sub
    ''' <summary>
    ''' Mirrors GetConnectionDB2 for m_ConnectionDB3, including the ten-failure limit and closing
    ''' the form when the user declines.
    ''' </summary>
    Private Sub GetConnectionDB3()
        Dim intError1CNT3 As Short
        Dim response As MsgBoxResult
        On Error GoTo Err_Handler1

        If m_ConnectionDB3.State = ConnectionState.Broken Then
            m_ConnectionDB3.Close()
        End If

        If m_ConnectionDB3.State = ConnectionState.Closed Then
            m_ConnectionDB3.Open()

        End If

        Exit Sub

Err_Handler1:

        ' Find out what error occurred and handle it appropriately.
        intError1CNT3 = intError1CNT3 + 1
        If intError1CNT3 < 10 Then
            Resume
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        response = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
        If response = vbNo Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        Else

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If


    End Sub
    ''' <summary>
    ''' Mirrors GetConnectionDB2 for m_ConnectionDB4.
    ''' </summary>
    Private Sub GetConnectionDB4()
        Dim intError1CNT4 As Short
        Dim response As MsgBoxResult
        On Error GoTo Err_Handler1

        If m_ConnectionDB4.State = ConnectionState.Broken Then
            m_ConnectionDB4.Close()
        End If

        If m_ConnectionDB4.State = ConnectionState.Closed Then
            m_ConnectionDB4.Open()

        End If

        Exit Sub

Err_Handler1:

        ' Find out what error occurred and handle it appropriately.
        intError1CNT4 = intError1CNT4 + 1
        If intError1CNT4 < 10 Then
            Resume
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        response = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
        If response = vbNo Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        Else

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If


    End Sub
    ''' <summary>
    ''' Mirrors GetConnectionDB2 for m_ConnectionDB5.
    ''' </summary>
    Private Sub GetConnectionDB5()
        Dim intError1CNT5 As Short
        Dim response As MsgBoxResult
        On Error GoTo Err_Handler1

        If m_ConnectionDB5.State = ConnectionState.Broken Then
            m_ConnectionDB5.Close()
        End If

        If m_ConnectionDB5.State = ConnectionState.Closed Then
            m_ConnectionDB5.Open()

        End If

        Exit Sub

Err_Handler1:

        ' Find out what error occurred and handle it appropriately.
        intError1CNT5 = intError1CNT5 + 1
        If intError1CNT5 < 10 Then
            Resume
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        response = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
        If response = vbNo Then
            MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        Else

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If


    End Sub
    ''' <summary>
    ''' Reopens the local connection m_ConnectionW; like GetConnection4A it retries seven times
    ''' silently, but when the user declines it closes the form with m_shoWhereToGo set to 0.
    ''' </summary>
    Private Sub GetConnectionW()
        Dim intError3CNT As Short
        Dim response As MsgBoxResult
        On Error GoTo Err_Handler3

        If m_ConnectionW.State = ConnectionState.Broken Then
            m_ConnectionW.Close()
        End If

        If m_ConnectionW.State = ConnectionState.Closed Then
            m_ConnectionW.Open()
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default


        Exit Sub

Err_Handler3:

        ' Find out what error occurred and handle it appropriately.
        intError3CNT = intError3CNT + 1
        If intError3CNT < 8 Then
            Resume
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        response = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
        If response = vbNo Then
            MsgBox("You have failed to connect to your local database. RecoveryPro will now close.", MsgBoxStyle.Critical)
            m_shoWhereToGo = 0
            Me.Close()
            Exit Sub
        Else

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Resume
        End If


    End Sub
    ''' <summary>
    ''' Builds lstDB from the five database slots and closes the form at once if the user
    ''' administers none of them.
    ''' </summary>
    Private Sub frmPreferences_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim shoAdmin As Short

        Call SetResolution()
        System.Windows.Forms.Application.DoEvents()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        lstDB.Items.Clear()

        For i = 1 To 5
            shoAdmin = 0
            ' A slot qualifies only when it has an online id and its admin flag is exactly 1; any
            ' other flag value excludes it.
            If p_strOnlineID(i) > "" And p_shoIsAdmin(i) = 1 Then
                shoAdmin = 1
            End If
            If shoAdmin = 1 Then
                Select Case i
                    Case 1
                        ' The slot number is appended after 200 spaces, so it stays out of view in
                        ' the list but can be read back from the end of the item text.
                        lstDB.Items.Add("Your Local Database" & Space(200) & "1")
                    Case 2
                        ' Slots 2 to 5 take their labels from p_strOnlineName1 to
                        ' p_strOnlineName4, one index lower than the slot number.
                        lstDB.Items.Add(p_strOnlineName1 & Space(200) & "2")
                    Case 3
                        lstDB.Items.Add(p_strOnlineName2 & Space(200) & "3")
                    Case 4
                        lstDB.Items.Add(p_strOnlineName3 & Space(200) & "4")
                    Case 5
                        lstDB.Items.Add(p_strOnlineName4 & Space(200) & "5")
                End Select
            End If
        Next

        ' An empty list means no slot passed the admin test; p_shoDontCloseMain is set to 1 before
        ' the form closes.
        If lstDB.Items.Count = 0 Then
            MsgBox("You do not have administrative privileges to enter this screen!", MsgBoxStyle.Exclamation)
            p_shoDontCloseMain = 1
            Me.Close()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Purges every Judgment row flagged Purged, first removing rows with the same AccountNumber
    ''' from seven related tables, then the Judgment rows.
    ''' </summary>
    Private Sub cmdDeleteAccounts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteAccounts.Click
        Dim strSQL As String
        Dim shoCtr As Short
        Dim strAccount As String

        strSQL = "SELECT AccountNumber FROM Judgment WHERE Purged = True;"
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_daDataAdapterDel = New OleDbDataAdapter(strSQL, m_Connection)
        ' Fill adds rows to what the table already holds, so the table is cleared first to drop
        ' keys from an earlier purge.
        m_recSelectDel.Clear()
        m_daDataAdapterDel.Fill(m_recSelectDel)
        If m_recSelectDel.Rows.Count > 0 Then
            For shoCtr = 0 To m_recSelectDel.Rows.Count - 1
                ' Keys are trimmed before use, so an account stored with trailing spaces is
                ' matched by its trimmed value.
                strAccount = Trim(m_recSelectDel.Rows(shoCtr).Item("AccountNumber").ToString)
                strSQL = "DELETE FROM DebtorExams"
                strSQL = strSQL & " WHERE AccountNumber = ?;"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                ' One shared command is reused for every delete; its parameters are cleared each
                ' time so that only this key is bound.
                m_command.CommandText = strSQL
                m_command.Parameters.Clear()
                ' OleDb binds "?" placeholders by position, not by name, so the single value fills
                ' the single placeholder.
                m_command.Parameters.AddWithValue("?", strAccount)
                m_command.ExecuteNonQuery()
                strSQL = "DELETE FROM DebtorIndex"
                strSQL = strSQL & " WHERE AccountNumber = ?;"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.Parameters.Clear()
                m_command.Parameters.AddWithValue("?", strAccount)
                m_command.ExecuteNonQuery()
                strSQL = "DELETE FROM DebtorLetters"
                strSQL = strSQL & " WHERE AccountNumber = ?;"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.Parameters.Clear()
                m_command.Parameters.AddWithValue("?", strAccount)
                m_command.ExecuteNonQuery()
                strSQL = "DELETE FROM Garnishments"
                strSQL = strSQL & " WHERE AccountNumber = ?;"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.Parameters.Clear()
                m_command.Parameters.AddWithValue("?", strAccount)
                m_command.ExecuteNonQuery()
                strSQL = "DELETE FROM LetterTable"
                strSQL = strSQL & " WHERE AccountNumber = ?;"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.Parameters.Clear()
                m_command.Parameters.AddWithValue("?", strAccount)
                m_command.ExecuteNonQuery()
                strSQL = "DELETE FROM Payment1"
                strSQL = strSQL & " WHERE AccountNumber = ?;"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.Parameters.Clear()
                m_command.Parameters.AddWithValue("?", strAccount)
                m_command.ExecuteNonQuery()
                strSQL = "DELETE FROM Payment2"
                strSQL = strSQL & " WHERE AccountNumber = ?;"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.Parameters.Clear()
                m_command.Parameters.AddWithValue("?", strAccount)
                m_command.ExecuteNonQuery()
            Next shoCtr
            ' Parameters are cleared after the loop because the final Judgment delete has no
            ' placeholder.
            m_command.Parameters.Clear()
        End If


        ' Parent rows are deleted only after their dependent rows. When no purged rows were found
        ' this still runs and simply matches nothing.
        strSQL = "DELETE FROM Judgment"
        strSQL = strSQL & " WHERE Purged = True;"
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_command.CommandText = strSQL
        m_command.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Deletes every creditor whose Active_Creditor is False in one statement, with no
    ''' dependent-table cleanup and no confirmation.
    ''' </summary>
    Private Sub cmdDeleteCreditors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteCreditors.Click
        Dim strSQL As String

        strSQL = "DELETE FROM Creditors WHERE Active_Creditor = False;"
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_command.CommandText = strSQL
        m_command.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Purges inactive debtors: for each IDNUMBER it removes rows in DebtorIndex and DebtorLetters,
    ''' then deletes the debtors themselves, following the same pattern as the accounts purge.
    ''' </summary>
    Private Sub cmdDeleteDebtors_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteDebtors.Click
        Dim strSQL As String
        Dim shoCtr As Short
        Dim strAccount As String

        strSQL = "SELECT IDNUMBER FROM Debtors WHERE Active_Debtor = False;"
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_daDataAdapterDel = New OleDbDataAdapter(strSQL, m_Connection)
        m_recSelectDel.Clear()
        m_daDataAdapterDel.Fill(m_recSelectDel)
        If m_recSelectDel.Rows.Count > 0 Then
            For shoCtr = 0 To m_recSelectDel.Rows.Count - 1
                ' The same m_recSelectDel table as the accounts purge is reused; it was cleared
                ' above, so only this query's ids are iterated.
                strAccount = Trim(m_recSelectDel.Rows(shoCtr).Item("IDNUMBER").ToString)
                strSQL = "DELETE FROM DebtorIndex"
                strSQL = strSQL & " WHERE IDNUMBER = ?;"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.Parameters.Clear()
                m_command.Parameters.AddWithValue("?", strAccount)
                m_command.ExecuteNonQuery()
                strSQL = "DELETE FROM DebtorLetters"
                strSQL = strSQL & " WHERE IDNUMBER = ?;"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.Parameters.Clear()
                m_command.Parameters.AddWithValue("?", strAccount)
                m_command.ExecuteNonQuery()
            Next shoCtr
            m_command.Parameters.Clear()
        End If

        ' Runs after the loop so that no debtor row is removed before its index and letter rows.
        strSQL = "DELETE FROM Debtors WHERE Active_Debtor = False;"
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_command.CommandText = strSQL
        m_command.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Fills lstRemote with users in RPSUsers linked to the current database's online id through
    ''' any of four OnlineID columns, then shows the count.
    ''' </summary>
    Private Sub PopulateOnlineBox()
        Dim strSQL As String
        Dim strCompany As String
        Dim strContact As String
        Dim strCompanyID As String
        Dim lngCTR As Long

        ' Nothing is listed, and lstRemote keeps its old items, when the current slot has no
        ' online id or there is no internet connection.
        If p_strOnlineID(p_shoDataBase) = "" Then
            Exit Sub
        End If

        If p_shoHasInternet = 0 Then
            Exit Sub
        End If


        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4()
        End If


        ' Only the Closed state is tested here; if the connection could not be opened, the method
        ' returns before clearing the list.
        If m_Connection4.State = ConnectionState.Closed Then
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        lstRemote.Items.Clear()


        ' The online id is bound to both placeholders in order: it is the value to match and also
        ' the CompanyID to exclude, so the company's own record is left out.
        strSQL = "SELECT CompanyName, CompanyContact, Companyid FROM RPSUsers"
        strSQL = strSQL & " WHERE OnlineID = ?"
        strSQL = strSQL & " AND CompanyID <> ?;"
        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4A()
        End If
        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection4)
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        ' m_recSelect is not cleared between the four queries, so their results accumulate into
        ' one table. A user who matches in several OnlineID columns is listed once per match.
        strSQL = "SELECT CompanyName, CompanyContact, Companyid FROM RPSUsers"
        strSQL = strSQL & " WHERE OnlineID2 = ?"
        strSQL = strSQL & " AND CompanyID <> ?;"
        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4A()
        End If
        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection4)
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        m_daDataAdapter.Fill(m_recSelect)

        strSQL = "SELECT CompanyName, CompanyContact, Companyid FROM RPSUsers"
        strSQL = strSQL & " WHERE OnlineID3 = ?"
        strSQL = strSQL & " AND CompanyID <> ?;"
        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4A()
        End If
        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection4)
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        m_daDataAdapter.Fill(m_recSelect)

        strSQL = "SELECT CompanyName, CompanyContact, ComputerName, Companyid FROM RPSUsers"
        strSQL = strSQL & " WHERE OnlineID4 = ?"
        strSQL = strSQL & " AND CompanyID <> ?;"
        If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
            GetConnection4A()
        End If
        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection4)
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
        m_daDataAdapter.Fill(m_recSelect)

        ' Rows are read by column name, so each result must expose CompanyContact and CompanyID;
        ' the loop counter is converted with CInt for the row index.
        If m_recSelect.Rows.Count > 0 Then
            For lngCTR = 0 To m_recSelect.Rows.Count - 1
                strCompany = Trim(m_recSelect.Rows(CInt(lngCTR)).Item("ComputerName").ToString)
                strContact = Trim(m_recSelect.Rows(CInt(lngCTR)).Item("CompanyContact").ToString)
                strCompanyID = Trim(m_recSelect.Rows(CInt(lngCTR)).Item("CompanyID").ToString)
                If strCompany = "" Then
                    strCompany = strContact
                End If
                ' Each item is the contact name, 100 spaces and "#" followed by the company id;
                ' lstRemote_MouseClick splits the item on that last "#".
                lstRemote.Items.Add(strContact & Space(100) & "#" & strCompanyID)
            Next
        End If

        ' Option Strict Off allows the integer count to be assigned to the label text directly.
        lblCount.Text = lstRemote.Items.Count

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' When a remote user is selected, splits the item into name and id, shows both, and enables
    ''' cmdRemove only if that id still exists in RPSUsers.
    ''' </summary>
    Private Sub lstRemote_MouseClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lstRemote.MouseClick
        Dim strSQL As String
        Dim TheCode As String
        Dim TheName As String

        If lstRemote.SelectedIndex > -1 Then
            TheName = lstRemote.Text
            ' For "Contact" + 100 spaces + "#42" (length 110), InStrRev finds "#" at 108, so Right
            ' takes 110 - 108 = 2 characters and returns "42"; Left then keeps 110 - 2 - 1 = 107
            ' characters, which trim to "Contact".
            TheCode = Trim(VB.Right(TheName, Len(TheName) - InStrRev(TheName, "#")))
            ' The last "#" is taken as the separator, so a contact name containing "#" keeps its
            ' full text.
            TheName = Trim(VB.Left(TheName, Len(TheName) - Len(TheCode) - 1))
            lblCompanyName.Text = TheName
            lblNewID.Text = TheCode

            strSQL = "SELECT CompanyID"
            strSQL = strSQL & " FROM RPSUsers WHERE CompanyID = ?;"
            If m_Connection4.State = ConnectionState.Closed Or m_Connection4.State = ConnectionState.Broken Then
                GetConnection4()
            End If
            m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection4)
            ' The id shown in lblNewID is bound as the single positional parameter, so the query
            ' checks exactly what the user sees.
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", lblNewID.Text)
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            ' The id is checked against RPSUsers before Remove is enabled; if it is missing,
            ' cmdRemove is disabled.
            If m_recSelect.Rows.Count = 0 Then
                cmdRemove.Enabled = False
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox("Unable to find your remote user. Contact RPS support!", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' The button is enabled only after the lookup finds the id, so a failed lookup leaves
            ' it disabled; on this path the cursor is left unchanged.
            cmdRemove.Enabled = True

        End If
    End Sub


End Class
