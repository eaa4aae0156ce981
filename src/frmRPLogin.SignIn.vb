Imports System.Data.OleDb

Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the login for use: reads the stored count of refused licence-server connections and the
    ''' company's own online database (ProgramSettings.ConnectString), shows the company slots the
    ''' licence server holds for this company, and enables the buttons the designer leaves disabled.
    ''' </summary>
    Private Sub frmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim strSQL As String

        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        strSQL = "SELECT Conn4Open, ConnectString FROM ProgramSettings;"
        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
        m_daDataAdapter2 = New OleDbDataAdapter(strSQL, m_Connection2)
        m_recSelect2.Clear()
        m_daDataAdapter2.Fill(m_recSelect2)
        If m_recSelect2.Rows.Count > 0 Then
            m_strConn4Open = Trim(m_recSelect2.Rows(0)("Conn4Open").ToString)
            p_strOnlinePathDB1 = Trim(m_recSelect2.Rows(0)("ConnectString").ToString)
        End If

        ' The company's own online database: in use when a connection string is stored and it opens.
        ' GetConnectionDB1 clears p_shoHasOnline itself when there is none or the user gives up.
        p_shoHasOnline = 0
        p_shoHasInternet = 0
        If p_strOnlinePathDB1 > "" Then
            p_shoHasOnline = 1
            GetConnectionDB1()
            If m_ConnectionDB1.State = ConnectionState.Open Then
                p_shoHasInternet = 1
                lblCompany.Text = "Online - Company Database"
            Else
                p_shoHasOnline = 0
            End If
        End If

        ' The other companies' databases (slots 1 to 4 = online databases 2 to 5) are held on the
        ' licence server for a registered company. Without that connection the slots stay closed.
        If Len(p_strCompanyID) >= 12 Then
            GetConnection4()
            If m_Connection4.State = ConnectionState.Open Then
                p_shoHasInternet = 1
                ShowCompanySlots()
                chkDisableLocal.Visible = True
                chkMaster.Visible = True
            End If
        End If

        txtUserName.Enabled = True
        txtPassword.Enabled = True
        cmdOk.Enabled = True
        cmdCancel.Enabled = True
        txtUserName.Focus()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads this company's four slots from the licence server (as Preferences stores them) and
    ''' shows a company label, user name and password for each slot that holds a company.
    ''' </summary>
    Private Sub ShowCompanySlots()
        Dim strSQL As String
        Dim shoSlot As Short
        Dim strOnlineID As String
        Dim strName As String
        Dim strConnect As String
        strSQL = "SELECT OnlineID, OnlineID2, OnlineID3, OnlineID4, OnlineName1, OnlineName2, OnlineName3, OnlineName4,"
        strSQL = strSQL & " ConnectString1, ConnectString2, ConnectString3, ConnectString4, RPdb2, RPdb3, RPdb4, RPdb5"
        strSQL = strSQL & " FROM VALMEMEXUsers WHERE CompanyID = ?;"
        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection4)
        m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@CompanyID", p_strCompanyID)
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)
        If m_recSelect.Rows.Count = 0 Then Exit Sub
        For shoSlot = 1 To 4
            strOnlineID = Trim(m_recSelect.Rows(0)("OnlineID" & If(shoSlot = 1, "", CStr(shoSlot))).ToString)
            strName = Trim(m_recSelect.Rows(0)("OnlineName" & shoSlot).ToString)
            strConnect = Trim(m_recSelect.Rows(0)("ConnectString" & shoSlot).ToString)
            If strOnlineID > "" Then
                Select Case shoSlot
                    Case 1
                        m_strIDChanged1 = strOnlineID : p_strOnlineName1 = strName : p_strOnlinePathDB2 = strConnect
                        m_shoRPSOnlineDB2 = Val(m_recSelect.Rows(0)("RPdb2").ToString)
                    Case 2
                        m_strIDChanged2 = strOnlineID : p_strOnlineName2 = strName : p_strOnlinePathDB3 = strConnect
                        m_shoRPSOnlineDB3 = Val(m_recSelect.Rows(0)("RPdb3").ToString)
                    Case 3
                        m_strIDChanged3 = strOnlineID : p_strOnlineName3 = strName : p_strOnlinePathDB4 = strConnect
                        m_shoRPSOnlineDB4 = Val(m_recSelect.Rows(0)("RPdb4").ToString)
                    Case 4
                        m_strIDChanged4 = strOnlineID : p_strOnlineName4 = strName : p_strOnlinePathDB5 = strConnect
                        m_shoRPSOnlineDB5 = Val(m_recSelect.Rows(0)("RPdb5").ToString)
                End Select
                For Each strControl In {"lblCompany", "lblUserName", "txtUserName", "lblPassword", "txtPassword"}
                    Me.Controls(strControl & shoSlot).Visible = True
                Next
                Me.Controls("lblCompany" & shoSlot).Text = strName
                lblLine.Visible = True
            End If
        Next shoSlot
    End Sub

    ''' <summary>
    ''' Signs the user in to every database whose user name is filled in, sets the globals the other
    ''' screens read, runs the sign-in upgrades and hands over to the hidden host, which opens the menu.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim shoDB As Short
        Dim shoLogs As Short
        Dim strUser As String
        Dim strPassword As String

        cmdOk.Enabled = False
        cmdCancel.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        For shoDB = 1 To 5
            p_strUserID(shoDB) = ""
            p_strOnlineID(shoDB) = ""
        Next shoDB
        p_shoMaster = 0
        shoLogs = 0

        ' Slot 0 is the local (or the company's own online) database, slots 1 to 4 the other companies.
        For shoDB = 1 To 5
            If shoDB = 1 Then
                If chkDisableLocal.Checked = True Then Continue For
                strUser = Trim(txtUserName.Text)
                strPassword = Trim(txtPassword.Text)
            Else
                If Me.Controls("txtUserName" & (shoDB - 1)).Visible = False Then Continue For
                strUser = Trim(Me.Controls("txtUserName" & (shoDB - 1)).Text)
                strPassword = Trim(Me.Controls("txtPassword" & (shoDB - 1)).Text)
                If strUser = "" Then Continue For
            End If
            If SignInUser(shoDB, strUser, strPassword) = False Then
                Cursor.Current = Cursors.Default
                MsgBox("Invalid Password")
                cmdOk.Enabled = True
                cmdCancel.Enabled = True
                Exit Sub
            End If
            shoLogs = shoLogs + 1
        Next shoDB

        If shoLogs = 0 Then
            Cursor.Current = Cursors.Default
            MsgBox("Invalid Password")
            cmdOk.Enabled = True
            cmdCancel.Enabled = True
            Exit Sub
        End If

        If chkMaster.Checked = True And p_strUserID(5) > "" Then p_shoMaster = 1
        p_shoMultipleLogs = 0
        If shoLogs > 1 Then p_shoMultipleLogs = 1
        p_shoDataBase = 1
        If p_strUserID(1) = "" Then
            For shoDB = 5 To 2 Step -1
                If p_strUserID(shoDB) > "" Then p_shoDataBase = shoDB
            Next shoDB
        End If

        ' The upgrades run on every sign-in (the program's own wording).
        Panel3.Visible = True
        ProgressBar1.Maximum = m_shoBarMax
        Application.DoEvents()
        UpdateProgramSettings()
        UpdateMainData3()
        UpdateMainData4()
        UpdateMainData5()
        If p_shoUseBK = 1 Then
            UpdateBKData3()
            UpdateBKData4()
            UpdateBKData5()
        End If
        If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
            m_shoUpdateOnline = 1
            UpdateOnline()
        End If
        For shoDB = 2 To 5
            If p_strOnlineID(shoDB) > "" Then
                m_shoUpdateOnline = shoDB
                UpdateOnline()
            End If
        Next shoDB
        Panel3.Visible = False
        Cursor.Current = Cursors.Default

        ' The host is shown before the login closes, as the splash shows the login before it closes.
        frmRPShutDown.Show()
        m_shoWhereToGo = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks one user against the Users table of database shoDB (1 = local Users.mdb, or the company's
    ''' own online database when it is in use; 2 to 5 = the company slots), then sets that database's
    ''' user, online ID, rights and preference password, and marks the user signed in.
    ''' </summary>
    Private Function SignInUser(ByVal shoDB As Short, ByVal strUser As String, ByVal strPassword As String) As Boolean
        Dim strSQL As String
        Dim strOnlineID As String = ""
        Dim conUsers As OleDbConnection
        Dim dteNow As Date = Date.UtcNow

        Select Case shoDB
            Case 1
                strOnlineID = p_strCompanyID
                If p_shoHasOnline = 1 And p_shoHasInternet = 1 Then
                    If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then GetConnectionDB1()
                    conUsers = m_ConnectionDB1
                Else
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    conUsers = m_Connection2
                End If
            Case 2
                strOnlineID = m_strIDChanged1
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                conUsers = m_ConnectionDB2
            Case 3
                strOnlineID = m_strIDChanged2
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                conUsers = m_ConnectionDB3
            Case 4
                strOnlineID = m_strIDChanged3
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                conUsers = m_ConnectionDB4
            Case Else
                strOnlineID = m_strIDChanged4
                If chkMaster.Checked = True And Trim(txtMasterID.Text) > "" Then strOnlineID = Trim(txtMasterID.Text)
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                conUsers = m_ConnectionDB5
        End Select
        If conUsers.State <> ConnectionState.Open Then Return False

        ' The local Users table has no company filter; every online one is shared by its companies.
        Dim blnFilter As Boolean = (shoDB > 1 Or conUsers Is m_ConnectionDB1)
        strSQL = "SELECT * FROM Users WHERE UserName = ? AND UserPassword = ?"
        If blnFilter Then strSQL = strSQL & " AND OnlineID = ?"
        strSQL = strSQL & ";"
        m_daDataAdapterUser = New OleDbDataAdapter(strSQL, conUsers)
        m_daDataAdapterUser.SelectCommand.Parameters.AddWithValue("@UserName", strUser)
        m_daDataAdapterUser.SelectCommand.Parameters.AddWithValue("@UserPassword", strPassword)
        If blnFilter Then m_daDataAdapterUser.SelectCommand.Parameters.AddWithValue("@OnlineID", strOnlineID)
        m_recSelectUser.Clear()
        m_daDataAdapterUser.Fill(m_recSelectUser)
        If m_recSelectUser.Rows.Count = 0 Then Return False

        With m_recSelectUser.Rows(0)
            p_strUserID(shoDB) = Trim(.Item("UserName").ToString)
            p_strOnlineID(shoDB) = strOnlineID
            p_shoIsAdmin(shoDB) = If(UCase(.Item("Admin").ToString) = "TRUE", 1, 0)
            p_shoSeeMain(shoDB) = If(UCase(.Item("SeeMain").ToString) = "TRUE", 1, 0)
            p_shoAddAcc(shoDB) = If(UCase(.Item("AddAcc").ToString) = "TRUE", 1, 0)
            p_shoViewCreditor(shoDB) = If(UCase(.Item("ViewCreditor").ToString) = "TRUE", 1, 0)
            p_shoAssignAcc(shoDB) = If(UCase(.Item("AssignAcc").ToString) = "TRUE", 1, 0)
            p_shoSeeFind(shoDB) = If(UCase(.Item("SeeFind").ToString) = "TRUE", 1, 0)
            p_shoSeeRates(shoDB) = If(UCase(.Item("SeeRates").ToString) = "TRUE", 1, 0)
            p_shoDeleteRecord(shoDB) = If(UCase(.Item("DeleteRecord").ToString) = "TRUE", 1, 0)
            p_shoPrintScheduled(shoDB) = If(UCase(.Item("PrintScheduled").ToString) = "TRUE", 1, 0)
            p_shoRestrictedDoc(shoDB) = If(UCase(.Item("RestrictedDoc").ToString) = "TRUE", 1, 0)
            p_shoProcessServe(shoDB) = If(UCase(.Item("ProcessServe").ToString) = "TRUE", 1, 0)
            p_shoPICases(shoDB) = If(UCase(.Item("PICases").ToString) = "TRUE", 1, 0)
            p_shoLoanMod(shoDB) = If(UCase(.Item("LoanMod").ToString) = "TRUE", 1, 0)
            p_strPassword(shoDB) = Trim(.Item("PreferencePassword").ToString)
        End With

        ' Signed in: the menu's lapse check and keep-alive read these in UTC; the host sets 'No' again.
        strSQL = "UPDATE Users SET LoggedIn = 'Yes', CurrentSigned = ?, SignOutTime = ? WHERE UserName = ?"
        If blnFilter Then strSQL = strSQL & " AND OnlineID = ?"
        strSQL = strSQL & ";"
        Dim cmdUser As New OleDbCommand(strSQL, conUsers)
        cmdUser.Parameters.AddWithValue("@CurrentSigned", dteNow)
        cmdUser.Parameters.AddWithValue("@SignOutTime", dteNow)
        cmdUser.Parameters.AddWithValue("@UserName", p_strUserID(shoDB))
        If blnFilter Then cmdUser.Parameters.AddWithValue("@OnlineID", strOnlineID)
        cmdUser.ExecuteNonQuery()
        Return True
    End Function

    ''' <summary>Ends the program by the login's own abort path: nothing takes over.</summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        m_shoWhereToGo = 0
        m_shoSkipShutDown = 1
        Me.Close()
    End Sub

    ''' <summary>Only the company slots sign in while this is checked.</summary>
    Private Sub chkDisableLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisableLocal.CheckedChanged
        txtUserName.Enabled = Not chkDisableLocal.Checked
        txtPassword.Enabled = Not chkDisableLocal.Checked
    End Sub

    ''' <summary>The master sign-in: pick a company from the licence server's list (into slot 4).</summary>
    Private Sub chkMaster_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMaster.CheckedChanged
        If chkMaster.Checked = True Then
            PopulateList()
            lstMain.Visible = True
            txtMasterID.Visible = True
            txtMasterID.Enabled = True
        Else
            lstMain.Visible = False
            txtMasterID.Text = ""
            txtMasterID.Visible = False
            txtMasterID.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Closes the login's connections. When nothing took over (cancel, or a connection the user gave
    ''' up on) no form is left open, so the application framework ends the program.
    ''' </summary>
    Private Sub frmLogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CloseConnections()
        If m_ConnectionH.State = ConnectionState.Open Then m_ConnectionH.Close()
        If m_shoWhereToGo = 0 Then
            p_shoSkipShutDown = m_shoSkipShutDown
        End If
    End Sub

End Class
