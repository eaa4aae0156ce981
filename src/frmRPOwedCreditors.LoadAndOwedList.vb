Imports System.Data.OleDb

''' <summary>
''' The screen's start and close (database choice, password, preference and mail-setting load),
''' the owed-creditor list and the button handlers the other pieces leave unjoined.
''' </summary>
Partial Public Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

    Private Sub frmRPOwedCreditors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim shoX As Short
        For shoX = 1 To 5
            ' A slot is listed only when its online ID is set. The slot number is the entry's last
            ' character, which lstDB_DoubleClick and Shown read back.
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

    Private Sub frmRPOwedCreditors_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.WindowState = FormWindowState.Maximized
        Application.DoEvents()
        ' The printer in effect when the screen opened; every print run sets it back afterwards.
        m_strOldPrinter = PrintDialog1.PrinterSettings.PrinterName
        If lstDB.Items.Count > 1 Then
            Panel3.Visible = True
        Else
            p_shoDataBase = Val(Microsoft.VisualBasic.Right(CStr(lstDB.Items(0)), 1))
            Password()
            DoOnShow()
        End If
    End Sub

    Private Sub frmRPOwedCreditors_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Timer4.Enabled = False
        TimerUser.Enabled = False
        CloseConnections()
        ' A lost connection the user gave up on ends the program; otherwise back to the menu.
        If m_shoSkipShutDown = 1 Then
            frmRPShutDown.Close()
        Else
            frmRPMenu.Show()
        End If
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        m_shoWhereToGo = 1
        Me.Close()
    End Sub

    Private Sub cmdGarnisheeStatements_Click(sender As Object, e As EventArgs) Handles cmdGarnisheeStatements.Click
        m_shoWhichStatement = 1
        PrintStatements()
    End Sub

    Private Sub cmdDebtorStatements_Click(sender As Object, e As EventArgs) Handles cmdDebtorStatements.Click
        ' 2, not any other value: PrintStatements fills the debtor addresses only for exactly 2.
        m_shoWhichStatement = 2
        PrintStatements()
    End Sub

    ''' <summary>Asks for the selected database's password, when it has one, and closes the screen on a wrong one.</summary>
    Private Sub Password()
        Dim shoPass As Short
        If p_strPassword(p_shoDataBase) = "" Then
            shoPass = 1
        Else
            shoPass = 0
            Dim answer As Object = InputBox("Password Required - Please Enter Password:", "Password Required")
            If answer = p_strPassword(p_shoDataBase) Then
                shoPass = 1
            End If
            If shoPass = 0 And answer > "" Then MsgBox("Invalid Password")
            If shoPass = 0 Then
                p_shoDontCloseMain = 1
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the adapter m_daDataAdapter on strSQL against the database chosen in p_shoDataBase
    ''' (the online ones with the OnlineID parameter for the statement's one "?") and fills
    ''' m_recSelect with its rows.
    ''' </summary>
    Private Sub FillSelected(ByVal strSQL As String)
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        If p_shoDataBase > 1 Then
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("@OnlineID", p_strOnlineID(p_shoDataBase))
        End If
        m_recSelect.Clear()
        m_recSelect.Columns.Clear()
        m_daDataAdapter.Fill(m_recSelect)
    End Sub

    ''' <summary>
    ''' Loads the report paths and user-defined status types (PreferencesOther), the company name
    ''' (CompanyInfo) and the outgoing mail settings (ProgramSettings), then fills both lists.
    ''' </summary>
    Private Sub DoOnShow()
        Dim strSQL As String
        Cursor.Current = Cursors.WaitCursor
        strSQL = "SELECT PreferencesOther.* FROM PreferencesOther"
        If p_shoDataBase > 1 Then strSQL = strSQL & " WHERE OnlineID = ?"
        FillSelected(strSQL & ";")
        If m_recSelect.Rows.Count > 0 Then
            With m_recSelect.Rows(0)
                m_strJCMonthlyStatement = Trim(.Item("JCMonthlyStatement").ToString)
                m_strJCStatementOfAccount = Trim(.Item("JCStatementOfAccount").ToString)
                m_strJCPayments = Trim(.Item("JCPayments").ToString)
                ' The summary (status) statement is the creditor status report of the preferences.
                m_strSummaryStatement = Trim(.Item("JCStatusReport").ToString)
                m_strGarnisheeMonthly = Trim(.Item("GarnisheeMonthly").ToString)
                m_strJDMonthly = Trim(.Item("JDMonthly").ToString)
                m_strUserDefinedType1 = Trim(.Item("UserDefinedType1").ToString)
                m_strUserDefinedType2 = Trim(.Item("UserDefinedType2").ToString)
                m_strUserDefinedType3 = Trim(.Item("UserDefinedType3").ToString)
            End With
        End If
        strSQL = "SELECT Company_Name FROM CompanyInfo"
        If p_shoDataBase > 1 Then strSQL = strSQL & " WHERE OnlineID = ?"
        FillSelected(strSQL & ";")
        If m_recSelect.Rows.Count > 0 Then
            m_strCompanyName = Trim(m_recSelect.Rows(0).Item("Company_Name").ToString)
        End If
        ' The mail settings are the program's own, the same for every database.
        strSQL = "SELECT OutEmail, OutMail, EmailPassword, ReplyTo, SMPTPort FROM ProgramSettings;"
        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then
            GetConnection2()
        End If
        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection2)
        m_recSelect.Clear()
        m_recSelect.Columns.Clear()
        m_daDataAdapter.Fill(m_recSelect)
        If m_recSelect.Rows.Count > 0 Then
            With m_recSelect.Rows(0)
                m_strOutEmail = Trim(.Item("OutEmail").ToString)
                m_strOutMail = Trim(.Item("OutMail").ToString)
                m_strEmailPassword = Trim(.Item("EmailPassword").ToString)
                m_strReplyTo = Trim(.Item("ReplyTo").ToString)
                m_lngSMPTPort = Val(Trim(.Item("SMPTPort").ToString))
            End With
        End If
        If m_strOutEmail > "" And m_strReplyTo > "" And m_strOutMail > "" Then
            cmdSummaryEmail.Enabled = True
        End If
        PopulateCreditorNames()
        PopulateCreditorList()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists every account with money owed to its creditor: first Payment1.OweTotal for
    ''' Judgment.CreditorID (suffix 1), then OweTotal2 for CreditorID2 (suffix 2). Each entry shows
    ''' creditor, account and amount, then past the padding "# &lt;creditor ID&gt;##&lt;account&gt;"
    ''' and the suffix, which cmdStatement_Click takes apart. The total goes to lblOwed2Creditors.
    ''' </summary>
    Private Sub PopulateCreditorList()
        Dim strSQL As String
        Dim shoWhich As Short
        Dim lngI As Long
        Dim curTotal As Decimal
        Dim curOwed As Decimal
        Dim strID As String
        Dim strName As String
        Dim strAccount As String
        Cursor.Current = Cursors.WaitCursor
        lstCreditorList.Items.Clear()
        curTotal = 0
        For shoWhich = 1 To 2
            Dim strCreditorID As String = If(shoWhich = 1, "CreditorID", "CreditorID2")
            Dim strOweTotal As String = If(shoWhich = 1, "OweTotal", "OweTotal2")
            strSQL = "SELECT Judgment.AccountNumber, Judgment." & strCreditorID & " AS IdNumber,"
            strSQL = strSQL & " Payment1." & strOweTotal & " AS Owed, Creditors.C_CreditorsIDName"
            strSQL = strSQL & " FROM (Judgment INNER JOIN Payment1 ON Judgment.AccountNumber = Payment1.AccountNumber)"
            strSQL = strSQL & " LEFT JOIN Creditors ON Judgment." & strCreditorID & " = Creditors.IDNUMBER"
            strSQL = strSQL & " WHERE Payment1." & strOweTotal & " <> 0"
            If p_shoDataBase > 1 Then strSQL = strSQL & " AND Judgment.OnlineID = ?"
            strSQL = strSQL & " ORDER BY Creditors.C_CreditorsIDName, Judgment.AccountNumber;"
            FillSelected(strSQL)
            For lngI = 0 To m_recSelect.Rows.Count - 1
                With m_recSelect.Rows(lngI)
                    strID = Trim(.Item("IdNumber").ToString)
                    strAccount = Trim(.Item("AccountNumber").ToString)
                    strName = Replace(Trim(.Item("C_CreditorsIDName").ToString), "#", "")
                    If strName = "" Then strName = strID
                    curOwed = Val(.Item("Owed").ToString)
                End With
                If strID > "" And strAccount > "" Then
                    curTotal = curTotal + curOwed
                    lstCreditorList.Items.Add(Microsoft.VisualBasic.Left(strName & Space(40), 40) & " " &
                        Microsoft.VisualBasic.Left(Replace(strAccount, "#", "") & Space(25), 25) & " " &
                        Format(curOwed, "$#,##0.00").PadLeft(14) & Space(100) &
                        "# " & strID & "##" & strAccount & shoWhich)
                End If
            Next lngI
        Next shoWhich
        lblOwed2Creditors.Text = Format(curTotal, "$#,##0.00")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>Locks the screen's buttons, list and date boxes while statements print.</summary>
    Private Sub DisableButtons()
        cmdExit.Enabled = False
        cmdStatement.Enabled = False
        cmdSummary.Enabled = False
        cmdSummaryEmail.Enabled = False
        lstCreditorList.Enabled = False
        cmdDebtorStatements.Enabled = False
        cmdGarnisheeStatements.Enabled = False
        txtStatementStart.Enabled = False
        txtStatementEnd.Enabled = False
    End Sub

    ''' <summary>Unlocks them again; the e-mail button only when the mail settings are all set.</summary>
    Private Sub EnableButtons()
        cmdExit.Enabled = True
        cmdStatement.Enabled = True
        cmdSummary.Enabled = True
        If m_strOutEmail > "" And m_strReplyTo > "" And m_strOutMail > "" Then
            cmdSummaryEmail.Enabled = True
        End If
        lstCreditorList.Enabled = True
        cmdDebtorStatements.Enabled = True
        cmdGarnisheeStatements.Enabled = True
        txtStatementStart.Enabled = True
        txtStatementEnd.Enabled = True
    End Sub

End Class
