Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The debtor exam of the account (table DebtorExams, one row per account). The code names no
    ''' control of the Debtor Exams tab, so these four boxes carry the row's own column names.
    ''' </summary>
    Friend WithEvents txtFileDate As New System.Windows.Forms.TextBox
    Friend WithEvents txtServedDate As New System.Windows.Forms.TextBox
    Friend WithEvents txtExamDate As New System.Windows.Forms.TextBox
    Friend WithEvents txtExamTime As New System.Windows.Forms.TextBox

#Region "Account database helpers"

    ''' <summary>
    ''' Reads strSQL from the account's own database (1 = local, 2 to 5 = online) into recTable,
    ''' binding objValues to the "?" placeholders in order. recTable is emptied first.
    ''' </summary>
    Private Sub FillAccountTable(ByVal strSQL As String, ByVal recTable As DataTable, ByVal ParamArray objValues() As Object)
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
        For Each objValue As Object In objValues
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", objValue)
        Next
        recTable.Clear()
        m_daDataAdapter.Fill(recTable)
    End Sub

    ''' <summary>
    ''' Runs strSQL on the account's own database, and on the backup database too when p_shoUseBK
    ''' is 1, binding objValues to the "?" placeholders in order. Returns the rows affected.
    ''' </summary>
    Private Function ExecuteAccountDB(ByVal strSQL As String, ByVal ParamArray objValues() As Object) As Integer
        Dim cmdCommand As OleDb.OleDbCommand = Nothing
        Dim intRows As Integer
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                cmdCommand = m_command
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                cmdCommand = m_commandDB2
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                cmdCommand = m_commandDB3
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                cmdCommand = m_commandDB4
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                cmdCommand = m_commandDB5
        End Select
        If cmdCommand Is Nothing Then Return 0
        intRows = RunAccountCommand(cmdCommand, strSQL, objValues)
        If p_shoDataBase = 1 And p_shoUseBK = 1 Then
            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                GetConnection1()
            End If
            RunAccountCommand(m_command1, strSQL, objValues)
        End If
        Return intRows
    End Function

    ''' <summary>
    ''' As the form's saves do: a busy, locked or timed-out database gets one more try after
    ''' p_shoTimer * 7 ms; any other failure shows the run-time error message and returns 0.
    ''' </summary>
    Private Function RunAccountCommand(ByVal cmdCommand As OleDb.OleDbCommand, ByVal strSQL As String, ByVal objValues() As Object) As Integer
        cmdCommand.CommandText = strSQL
        cmdCommand.Parameters.Clear()
        For Each objValue As Object In objValues
            cmdCommand.Parameters.AddWithValue("?", objValue)
        Next
        Try
            Try
                Return cmdCommand.ExecuteNonQuery()
            Catch excpt As Exception
                If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                    Return cmdCommand.ExecuteNonQuery()
                End If
                Throw
            End Try
        Catch Excep As Exception
            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
            Return 0
        Finally
            cmdCommand.Parameters.Clear()
        End Try
    End Function

    ''' <summary>
    ''' " AND OnlineID = ?" for the online databases (the caller then adds p_strOnlineID), nothing
    ''' for the local one.
    ''' </summary>
    Private Function OnlineFilter() As String
        If p_shoDataBase > 1 Then
            Return " AND OnlineID = ?"
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The values for a statement ending in OnlineFilter: objValues, then the OnlineID for the online
    ''' databases.
    ''' </summary>
    Private Function OnlineValues(ByVal ParamArray objValues() As Object) As Object()
        Dim lstValues As New System.Collections.Generic.List(Of Object)(objValues)
        If p_shoDataBase > 1 Then
            lstValues.Add(p_strOnlineID(p_shoDataBase) & "")
        End If
        Return lstValues.ToArray()
    End Function

    ''' <summary>
    ''' A date column's text as the form shows dates ("" for an empty one), as PopulateDebtor1 does.
    ''' </summary>
    Private Function DateText(ByVal objValue As Object) As String
        Dim strValue As String = Trim(objValue.ToString)
        If strValue > "" Then
            Return CStr(CDate(strValue))
        End If
        Return ""
    End Function

    ''' <summary>
    ''' A currency column's text as the payment grid shows it ("" for an empty one).
    ''' </summary>
    Private Function MoneyText(ByVal objValue As Object) As String
        Dim strValue As String = Trim(objValue.ToString)
        If strValue > "" Then
            Return FormatCurrency(strValue)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Text typed in a date box as a value for a DateTime column: Null when blank.
    ''' </summary>
    Private Function DateValue(ByVal strText As String) As Object
        If Trim(strText) > "" Then
            Return CDate(Trim(strText))
        End If
        Return DBNull.Value
    End Function

#End Region

#Region "Garnishments"

    ''' <summary>
    ''' Fills cboGarnishees with every garnishee of the database, as "ListName", 100 spaces, "#" and
    ''' the IDNumber, the same items frmRPGarnishees lists.
    ''' </summary>
    Private Sub PopulateGarnishees()
        Dim recRows As New DataTable
        Dim strSQL As String
        Dim lngCounter As Long
        Dim strListName As String

        cboGarnishees.Items.Clear()
        strSQL = "SELECT IDNumber, ListName FROM Garnishees"
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " WHERE OnlineID = ?"
        End If
        strSQL = strSQL & " ORDER BY ListName;"
        FillAccountTable(strSQL, recRows, OnlineValues())
        For lngCounter = 0 To recRows.Rows.Count - 1
            strListName = Trim(recRows.Rows(lngCounter)("ListName").ToString)
            strListName = strListName & Space(100) & "#" & Trim(recRows.Rows(lngCounter)("IDNumber").ToString)
            cboGarnishees.Items.Add(strListName)
        Next
    End Sub

    ''' <summary>
    ''' Fills lstGarnishmentList with the account's garnishments, oldest start first, each item the
    ''' garnishee's name and start date, 100 spaces, "#" and the garnishment's IdNumber (DoOnShown and
    ''' the list's double click take the text after the last "#").
    ''' </summary>
    Private Sub PopGarnishmentList()
        Dim recRows As New DataTable
        Dim strSQL As String
        Dim lngCounter As Long
        Dim strName As String
        Dim strStart As String

        lstGarnishmentList.Items.Clear()
        strSQL = "SELECT IdNumber, GarnisheeName, StartDate FROM Garnishments"
        strSQL = strSQL & " WHERE AccountNumber = ?" & OnlineFilter()
        strSQL = strSQL & " ORDER BY StartDate;"
        FillAccountTable(strSQL, recRows, OnlineValues(m_strAccountNumber))
        For lngCounter = 0 To recRows.Rows.Count - 1
            strName = Trim(recRows.Rows(lngCounter)("GarnisheeName").ToString)
            If strName = "" Then strName = "Garnishment"
            strStart = DateText(recRows.Rows(lngCounter)("StartDate"))
            If strStart > "" Then strName = strName & "  " & strStart
            strName = strName & Space(100) & "#" & Trim(recRows.Rows(lngCounter)("IdNumber").ToString)
            lstGarnishmentList.Items.Add(strName)
        Next
    End Sub

    ''' <summary>
    ''' Shows the garnishment whose IdNumber is in txtGarnishmentID in the fields CheckGarnishments
    ''' reads, and enables them. An ID that is not found leaves the panel cleared and disabled.
    ''' </summary>
    Private Sub PopulateGarnishment()
        Dim recRows As New DataTable
        Dim strSQL As String
        Dim strID As String = Trim(txtGarnishmentID.Text)
        Dim rowG As DataRow

        strSQL = "SELECT Garnishments.* FROM Garnishments WHERE IdNumber = ?" & OnlineFilter() & ";"
        FillAccountTable(strSQL, recRows, OnlineValues(strID))
        ClearGarnishmentFields()
        If recRows.Rows.Count = 0 Then
            DisableGarnishment()
            Exit Sub
        End If
        rowG = recRows.Rows(0)
        txtGarnishmentID.Text = strID

        cboDebtorName1.Text = Trim(rowG("DebtorName1").ToString)
        cboDebtorName2.Text = Trim(rowG("DebtorName2").ToString)
        cboDebtorName3.Text = Trim(rowG("DebtorName3").ToString)
        cboDebtorName4.Text = Trim(rowG("DebtorName4").ToString)
        txtDebtorAddress1.Text = Trim(rowG("DebtorAddress1").ToString)
        txtDebtorAddress2.Text = Trim(rowG("DebtorAddress2").ToString)
        txtDebtorAddress3.Text = Trim(rowG("DebtorAddress3").ToString)
        txtDebtorAddress4.Text = Trim(rowG("DebtorAddress4").ToString)
        txtDebtorSSN1.Text = Trim(rowG("DebtorSSN1").ToString)
        txtDebtorSSN2.Text = Trim(rowG("DebtorSSN2").ToString)
        txtDebtorSSN3.Text = Trim(rowG("DebtorSSN3").ToString)
        txtDebtorSSN4.Text = Trim(rowG("DebtorSSN4").ToString)

        txtGarnisheeID.Text = Trim(rowG("GarnisheeIdNumber").ToString)
        txtGarnisheeName.Text = Trim(rowG("GarnisheeName").ToString)
        txtGarnishee.Text = txtGarnisheeName.Text
        txtGarnisheeContact.Text = Trim(rowG("GarnisheeContact").ToString)
        txtGarnisheeAddress1.Text = Trim(rowG("GarnisheeAddress1").ToString)
        txtGarnisheeAddress2.Text = Trim(rowG("GarnisheeAddress2").ToString)
        txtGarnisheePhone.Text = Trim(rowG("GarnisheePhone").ToString)
        txtGarnishmentCounty.Text = Trim(rowG("GarnishmentCounty").ToString)
        txtGarnishmentDescription.Text = Trim(rowG("GarnishmentDescription").ToString)
        txtGarnishmentNote.Text = Trim(rowG("GarnishmentNote").ToString)
        txtGarnOther1.Text = Trim(rowG("GarnOther1").ToString)
        txtGarnOther2.Text = Trim(rowG("GarnOther2").ToString)
        txtGarnOther3.Text = Trim(rowG("GarnOther3").ToString)
        txtGarnOther4.Text = Trim(rowG("GarnOther4").ToString)
        txtGarnOther5.Text = Trim(rowG("GarnOther5").ToString)
        txtGarnOther6.Text = Trim(rowG("GarnOther6").ToString)
        txtGarnOther7.Text = Trim(rowG("GarnOther7").ToString)
        txtGarnOther8.Text = Trim(rowG("GarnOther8").ToString)

        txtStartDate.Text = DateText(rowG("StartDate"))
        txtEndDate.Text = DateText(rowG("EndDate"))
        chkActiveGarnishment.Checked = (UCase(rowG("ActiveGarnishment").ToString) = "TRUE")
        chkGarnishmentMarked.Checked = (UCase(rowG("Marked").ToString) = "TRUE")
        chkExamDone.Checked = False

        EnableGarnishment()
        m_shoGarnishmentChanged = 0
    End Sub

    ''' <summary>
    ''' The controls of the garnishment panel, in the order the panel shows them.
    ''' </summary>
    Private Function GarnishmentControls() As System.Windows.Forms.Control()
        Return New System.Windows.Forms.Control() {cboGarnishees, txtGarnishee, txtGarnisheeName,
            txtGarnisheeContact, txtGarnisheeAddress1, txtGarnisheeAddress2, txtGarnisheePhone,
            cboDebtorName1, cboDebtorName2, cboDebtorName3, cboDebtorName4,
            txtDebtorAddress1, txtDebtorAddress2, txtDebtorAddress3, txtDebtorAddress4,
            txtDebtorSSN1, txtDebtorSSN2, txtDebtorSSN3, txtDebtorSSN4,
            txtGarnishmentCounty, txtGarnishmentDescription, txtGarnishmentNote,
            txtGarnOther1, txtGarnOther2, txtGarnOther3, txtGarnOther4,
            txtGarnOther5, txtGarnOther6, txtGarnOther7, txtGarnOther8,
            txtStartDate, txtEndDate, txtGarnishDays, chkActiveGarnishment, chkGarnishmentMarked,
            chkExamDone, cmdDeleteGarn}
    End Function

    Private Sub EnableGarnishment()
        For Each ctlControl As System.Windows.Forms.Control In GarnishmentControls()
            ctlControl.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Disables the garnishment panel (an account with no garnishment); cmdAddGarnishment stays
    ''' usable.
    ''' </summary>
    Private Sub DisableGarnishment()
        For Each ctlControl As System.Windows.Forms.Control In GarnishmentControls()
            ctlControl.Enabled = False
        Next
    End Sub

    Private Sub ClearGarnishmentFields()
        For Each ctlControl As System.Windows.Forms.Control In GarnishmentControls()
            If TypeOf ctlControl Is System.Windows.Forms.CheckBox Then
                CType(ctlControl, System.Windows.Forms.CheckBox).Checked = False
            ElseIf TypeOf ctlControl Is System.Windows.Forms.TextBox Or TypeOf ctlControl Is System.Windows.Forms.ComboBox Then
                ctlControl.Text = ""
            End If
        Next
        txtGarnisheeID.Text = ""
    End Sub

    ''' <summary>
    ''' Empties the garnishment panel and the account's garnishment list (Next/Previous).
    ''' </summary>
    Private Sub ClearGarnishment()
        ClearGarnishmentFields()
        txtGarnishmentID.Text = ""
        lstGarnishmentList.Items.Clear()
        m_shoGarnishmentChanged = 0
    End Sub

    ''' <summary>
    ''' Saves the garnishment on the panel: CheckGarnishments trims the fields and doubles their
    ''' quotes, so those go into the statement as quoted text the way the form's other saves write
    ''' them; the IDs, dates and check boxes are bound as parameters. A blank txtGarnishmentID gets a
    ''' new ID and row. The change is queued in RPSyncGarnishments as SaveAll queues it.
    ''' </summary>
    Private Sub SaveGarnishments()
        Dim strSQL As String
        Dim strID As String

        If m_shoIsLockedJ = 1 Then Exit Sub
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If

        CheckGarnishments()

        strID = Trim(txtGarnishmentID.Text)
        If strID = "" Then
            NewIDNumber()
            strID = m_strNewIDNumber
            strSQL = "INSERT INTO Garnishments (AccountNumber, IdNumber, OnlineID) VALUES (?, ?, ?);"
            ExecuteAccountDB(strSQL, m_strAccountNumber, strID, p_strOnlineID(p_shoDataBase) & "")
            txtGarnishmentID.Text = strID
        End If

        strSQL = "UPDATE Garnishments SET"
        strSQL = strSQL & " DebtorName1 = '" & m_strTxtDebtorName1 & "'"
        strSQL = strSQL & ", DebtorName2 = '" & m_strTxtDebtorName2 & "'"
        strSQL = strSQL & ", DebtorName3 = '" & m_strTxtDebtorName3 & "'"
        strSQL = strSQL & ", DebtorName4 = '" & m_strTxtDebtorName4 & "'"
        strSQL = strSQL & ", DebtorAddress1 = '" & m_strTxtDebtorAddress1 & "'"
        strSQL = strSQL & ", DebtorAddress2 = '" & m_strTxtDebtorAddress2 & "'"
        strSQL = strSQL & ", DebtorAddress3 = '" & m_strTxtDebtorAddress3 & "'"
        strSQL = strSQL & ", DebtorAddress4 = '" & m_strTxtDebtorAddress4 & "'"
        strSQL = strSQL & ", DebtorSSN1 = '" & m_strTxtDebtorSSN1 & "'"
        strSQL = strSQL & ", DebtorSSN2 = '" & m_strTxtDebtorSSN2 & "'"
        strSQL = strSQL & ", DebtorSSN3 = '" & m_strTxtDebtorSSN3 & "'"
        strSQL = strSQL & ", DebtorSSN4 = '" & m_strTxtDebtorSSN4 & "'"
        strSQL = strSQL & ", GarnisheeName = '" & m_strTxtGarnisheeName & "'"
        strSQL = strSQL & ", GarnisheeContact = '" & m_strTxtGarnisheeContact & "'"
        strSQL = strSQL & ", GarnisheeAddress1 = '" & m_strTxtGarnisheeAddress1 & "'"
        strSQL = strSQL & ", GarnisheeAddress2 = '" & m_strTxtGarnisheeAddress2 & "'"
        strSQL = strSQL & ", GarnisheePhone = '" & m_strTxtGarnisheePhone & "'"
        strSQL = strSQL & ", GarnishmentCounty = '" & m_strTxtGarnishmentCounty & "'"
        strSQL = strSQL & ", GarnishmentDescription = '" & m_strTxtGarnishmentDescription & "'"
        strSQL = strSQL & ", GarnishmentNote = '" & m_strTxtGarnishmentNote & "'"
        strSQL = strSQL & ", GarnOther1 = '" & m_strTxtGarnOther1 & "'"
        strSQL = strSQL & ", GarnOther2 = '" & m_strTxtGarnOther2 & "'"
        strSQL = strSQL & ", GarnOther3 = '" & m_strTxtGarnOther3 & "'"
        strSQL = strSQL & ", GarnOther4 = '" & m_strTxtGarnOther4 & "'"
        strSQL = strSQL & ", GarnOther5 = '" & m_strTxtGarnOther5 & "'"
        strSQL = strSQL & ", GarnOther6 = '" & m_strTxtGarnOther6 & "'"
        strSQL = strSQL & ", GarnOther7 = '" & m_strTxtGarnOther7 & "'"
        strSQL = strSQL & ", GarnOther8 = '" & m_strTxtGarnOther8 & "'"
        strSQL = strSQL & ", GarnisheeIdNumber = ?, StartDate = ?, EndDate = ?"
        strSQL = strSQL & ", ActiveGarnishment = ?, Marked = ?, WhoMarked = ?"
        strSQL = strSQL & " WHERE IdNumber = ?" & OnlineFilter() & ";"
        ExecuteAccountDB(strSQL, OnlineValues(Trim(txtGarnisheeID.Text), DateValue(txtStartDate.Text),
            DateValue(txtEndDate.Text), chkActiveGarnishment.Checked, chkGarnishmentMarked.Checked,
            If(chkGarnishmentMarked.Checked, m_strUserId & "", ""), strID))

        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            strSQL = "DELETE FROM RPSyncGarnishments WHERE IDNumber = ? AND OnlineID = ? AND Tagged = '';"
            ExecuteAccountDB(strSQL, strID, p_strOnlineID(p_shoDataBase) & "")
            strSQL = "INSERT INTO RPSyncGarnishments (IDNumber, OnlineID) VALUES (?, ?);"
            ExecuteAccountDB(strSQL, strID, p_strOnlineID(p_shoDataBase) & "")
        End If

        m_shoGarnishmentChanged = 0
        PopGarnishmentList()
    End Sub

#End Region

#Region "Debtor exam"

    ''' <summary>
    ''' Shows the account's DebtorExams row (filing, service and exam dates, exam time).
    ''' </summary>
    Private Sub PopulateDebtorExam()
        Dim recRows As New DataTable
        Dim strSQL As String

        ClearDebtorExam()
        strSQL = "SELECT DebtorExams.* FROM DebtorExams WHERE AccountNumber = ?" & OnlineFilter() & ";"
        FillAccountTable(strSQL, recRows, OnlineValues(m_strAccountNumber))
        If recRows.Rows.Count > 0 Then
            txtFileDate.Text = Trim(recRows.Rows(0)("FileDate").ToString)
            txtServedDate.Text = DateText(recRows.Rows(0)("ServedDate"))
            txtExamDate.Text = DateText(recRows.Rows(0)("ExamDate"))
            txtExamTime.Text = Trim(recRows.Rows(0)("ExamTime").ToString)
        End If
        m_shoDebtorExamChanged = 0
    End Sub

    ''' <summary>
    ''' Writes the debtor exam fields to the account's DebtorExams row, adding the row the first time.
    ''' </summary>
    Private Sub SaveDebtorExam()
        Dim recRows As New DataTable
        Dim strSQL As String

        If m_shoIsLockedJ = 1 Then Exit Sub
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If

        strSQL = "SELECT AccountNumber FROM DebtorExams WHERE AccountNumber = ?" & OnlineFilter() & ";"
        FillAccountTable(strSQL, recRows, OnlineValues(m_strAccountNumber))
        If recRows.Rows.Count = 0 Then
            strSQL = "INSERT INTO DebtorExams (AccountNumber, OnlineID) VALUES (?, ?);"
            ExecuteAccountDB(strSQL, m_strAccountNumber, p_strOnlineID(p_shoDataBase) & "")
        End If
        strSQL = "UPDATE DebtorExams SET FileDate = ?, ServedDate = ?, ExamDate = ?, ExamTime = ?"
        strSQL = strSQL & " WHERE AccountNumber = ?" & OnlineFilter() & ";"
        ExecuteAccountDB(strSQL, OnlineValues(Trim(txtFileDate.Text), DateValue(txtServedDate.Text),
            DateValue(txtExamDate.Text), Trim(txtExamTime.Text), m_strAccountNumber))
        m_shoDebtorExamChanged = 0
    End Sub

    Private Sub ClearDebtorExam()
        txtFileDate.Text = ""
        txtServedDate.Text = ""
        txtExamDate.Text = ""
        txtExamTime.Text = ""
        chkExamDone.Checked = False
        m_shoDebtorExamChanged = 0
    End Sub

#End Region

#Region "Payments"

    ''' <summary>
    ''' Loads the account's Payment1 row into the payment grid: the inverse of SavePayment. Slot 5's
    ''' owed amounts (LastPrincipalOwed, LastInterestOwed, LastCourtOwed) and the interest each slot
    ''' took (AppInterest1-5) go back into the arrays UpdatePayments starts from. Runs on open while
    ''' m_shoOnShow and m_shoSkipPaymentUpdate are 1, so filling the boxes raises no change. The
    ''' Expenses row fills the expense and non-expense rows. An account without a Payment1 or an
    ''' Expenses row gets one, and the payment insert is pending (m_shoInsertPayment = 1).
    ''' </summary>
    Private Sub PopulatePayment()
        Dim recRows As New DataTable
        Dim recExpenses As New DataTable
        Dim strSQL As String
        Dim rowP As DataRow
        Dim shoCounter As Short
        Dim strValue As String

        ' The expense and non-expense rows, from the account's Expenses row (the inverse of SaveExpenses);
        ' a new account's row is made here, as its Payment1 row is below.
        strSQL = "SELECT Expenses.* FROM Expenses WHERE AccountNumber = ?" & OnlineFilter() & ";"
        FillAccountTable(strSQL, recExpenses, OnlineValues(m_strAccountNumber))
        If recExpenses.Rows.Count = 0 Then
            ExecuteAccountDB("INSERT INTO Expenses (AccountNumber, OnlineID) VALUES (?, ?);", m_strAccountNumber, p_strOnlineID(p_shoDataBase) & "")
        Else
            rowP = recExpenses.Rows(0)
            For shoCounter = 1 To 18
                PaymentBox("txtExpenseAmount", shoCounter).Text = MoneyText(rowP("ExpenseAmount" & shoCounter))
                PaymentBox("txtExpenseDate", shoCounter).Text = Trim(rowP("ExpenseDate" & shoCounter).ToString)
                PaymentBox("txtExpenseMemo", shoCounter).Text = Trim(rowP("ExpenseMemo" & shoCounter).ToString)
            Next
            For shoCounter = 1 To 14
                PaymentBox("txtNonExpenseAmount", shoCounter).Text = MoneyText(rowP("NonExpenseAmount" & shoCounter))
                PaymentBox("txtNonExpenseDate", shoCounter).Text = Trim(rowP("NonExpenseDate" & shoCounter).ToString)
                PaymentBox("txtNonExpenseMemo", shoCounter).Text = Trim(rowP("NonExpenseMemo" & shoCounter).ToString)
            Next
        End If

        strSQL = "SELECT Payment1.* FROM Payment1 WHERE AccountNumber = ?" & OnlineFilter() & ";"
        FillAccountTable(strSQL, recRows, OnlineValues(m_strAccountNumber))
        If recRows.Rows.Count = 0 Then
            ' A new account (the menu inserts only its Judgment row): its Payment1 row is made here.
            strSQL = "INSERT INTO Payment1 (AccountNumber, OnlineID) VALUES (?, ?);"
            ExecuteAccountDB(strSQL, m_strAccountNumber, p_strOnlineID(p_shoDataBase) & "")
            m_shoInsertPayment = 1
            Exit Sub
        End If
        rowP = recRows.Rows(0)

        For shoCounter = 1 To 5
            PaymentBox("txtDate", shoCounter).Text = DateText(rowP("LastDate" & shoCounter))
            PaymentBox("txtPayment", shoCounter).Text = MoneyText(rowP("LastPayment" & shoCounter))
            PaymentBox("txtRebate", shoCounter).Text = MoneyText(rowP("LastRebate" & shoCounter))
            PaymentBox("txtRecoveryFees", shoCounter).Text = MoneyText(rowP("LastRecoveryFees" & shoCounter))
            PaymentBox("txtCreditorFees", shoCounter).Text = MoneyText(rowP("LastCreditorFees" & shoCounter))
            PaymentBox("txtCourtCosts", shoCounter).Text = MoneyText(rowP("LastCourtCosts" & shoCounter))
            PaymentBox("txtAPR", shoCounter).Text = Trim(rowP("LastAPR" & shoCounter).ToString)
            PaymentBox("txtAccountType", shoCounter).Text = Trim(rowP("LastAccountType" & shoCounter).ToString)
            PaymentBox("txtPaidBy", shoCounter).Text = Trim(rowP("DebtorPay" & shoCounter).ToString)
            ChangeRateBox(shoCounter).Checked = (UCase(rowP("Lastchangerate" & shoCounter).ToString) = "TRUE")
            strValue = Trim(rowP("AppInterest" & shoCounter).ToString)
            m_decAppInterest(shoCounter) = If(strValue > "", CDec(strValue), 0)
        Next
        strValue = Trim(rowP("LastPrincipalOwed").ToString)
        m_decPrincipalOwed(5) = If(strValue > "", CDec(strValue), 0)
        strValue = Trim(rowP("LastInterestOwed").ToString)
        m_decInterestOwed(5) = If(strValue > "", CDec(strValue), 0)
        strValue = Trim(rowP("LastCourtOwed").ToString)
        m_decCourtOwed(5) = If(strValue > "", CDec(strValue), 0)

        For shoCounter = 1 To 12
            PaymentBox("txtAppPrincipal", shoCounter).Text = MoneyText(rowP("AppPrincipal" & shoCounter))
            PaymentBox("txtAppCreditorFees", shoCounter).Text = MoneyText(rowP("AppCreditorFees" & shoCounter))
            PaymentBox("txtAppCourtCosts", shoCounter).Text = MoneyText(rowP("AppCourtCosts" & shoCounter))
            If shoCounter > 1 Then
                PaymentBox("txtCreditorDate", shoCounter).Text = Trim(rowP("CreditorDate" & shoCounter).ToString)
                PaymentBox("txtAppDescription", shoCounter).Text = Trim(rowP("AppMemo" & shoCounter).ToString)
                strValue = Trim(rowP("CPaidTo" & shoCounter).ToString)
                If strValue > "" Then PaymentBox("cboCPaidTo", shoCounter).Text = strValue
            End If
        Next

        txtSavedPayments.Text = MoneyText(rowP("SavedPayments"))
        txtSavedRebates.Text = MoneyText(rowP("SavedRebates"))
        txtSavedRecoveryFees.Text = MoneyText(rowP("SavedRecoveryFees"))
        txtSavedCreditorFees.Text = MoneyText(rowP("SavedCreditorFees"))
        txtSavedCourtCosts.Text = MoneyText(rowP("SavedCourtCosts"))
        txtSavedInterest.Text = MoneyText(rowP("SavedInterest"))
        txtNoteToSelf.Text = Trim(rowP("NoteToSelf").ToString)
        strValue = Trim(rowP("StateName").ToString)
        If strValue > "" Then cboStateName.Text = strValue
        txtReviewInterest.Text = Trim(rowP("ReviewInterest").ToString)
        txtDateOwed.Text = DateText(rowP("DateOwed"))
        chkCollectionFee.Checked = (UCase(rowP("CollectionFee").ToString) = "TRUE")

    End Sub

    ''' <summary>
    ''' The payment grid's box strPrefix &amp; shoSlot (txtPayment3, txtAppPrincipal10, cboCPaidTo2).
    ''' </summary>
    Private Function PaymentBox(ByVal strPrefix As String, ByVal shoSlot As Short) As System.Windows.Forms.Control
        Return Me.GetType().GetProperty(strPrefix & shoSlot, System.Reflection.BindingFlags.Instance Or
            System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic).GetValue(Me, Nothing)
    End Function

    Private Function ChangeRateBox(ByVal shoSlot As Short) As System.Windows.Forms.CheckBox
        Return PaymentBox("chkChangeRate", shoSlot)
    End Function

    ''' <summary>
    ''' Records the payment typed in slot 1 (the newest row of the grid), right after UpdatePayments
    ''' has applied it: the payment goes into the account's Payment2 ledger, then the grid moves one
    ''' row toward slot 5 so slot 1 is free for the next payment. The oldest row, slot 5, leaves the
    ''' grid into the Saved totals, and the amounts owed after the row that takes its place become
    ''' slot 5's starting point, so the totals and balances stay the same. Nothing is recorded while
    ''' the form is being filled (m_shoOnShow = 1), when slot 1 holds no amount, or when the account
    ''' is open elsewhere. A recorded payment raises m_shoPaymentChanged so SavePayment runs.
    ''' </summary>
    Private Sub RecordPayment()
        Dim strSQL As String
        Dim shoCounter As Short
        Dim aryPrefix() As String = {"txtDate", "txtPayment", "txtRebate", "txtRecoveryFees",
            "txtCreditorFees", "txtCourtCosts", "txtAPR", "txtAccountType", "txtPaidBy"}

        If m_shoOnShow = 1 Then Exit Sub
        If m_shoIsLockedJ = 1 Then Exit Sub
        If m_shoSkipPaymentUpdate = 1 Or m_shoGotError = 1 Then Exit Sub
        If m_decPayment(1) = 0 And m_decRebate(1) = 0 Then Exit Sub
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If

        strSQL = "INSERT INTO Payment2 (AccountNumber, PaymentDate, Payment, Rebate, Recovery_Fees,"
        strSQL = strSQL & " OJC_Fees, Court_Costs, AppInterest, APR, Changerate, AccountType,"
        strSQL = strSQL & " StateName, Tagged, OnlineID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '', ?);"
        ExecuteAccountDB(strSQL, m_strAccountNumber, DateValue(txtDate1.Text), m_decPayment(1),
            m_decRebate(1), m_decAppRecovery(1), m_decAppOJC(1), m_decAppCourt(1),
            Math.Round(m_decAppInterest(1), 2), Trim(txtAPR1.Text), chkChangeRate1.Checked,
            Trim(txtAccountType1.Text), cboStateName.Text, p_strOnlineID(p_shoDataBase) & "")

        ' Slot 5 leaves the grid: its amounts join the Saved totals.
        txtSavedPayments.Text = FormatCurrency(CDec(txtSavedPayments.Text) + m_decPayment(5))
        txtSavedRebates.Text = FormatCurrency(CDec(txtSavedRebates.Text) + m_decRebate(5))
        txtSavedRecoveryFees.Text = FormatCurrency(CDec(txtSavedRecoveryFees.Text) + m_decAppRecovery(5))
        txtSavedCreditorFees.Text = FormatCurrency(CDec(txtSavedCreditorFees.Text) + m_decAppOJC(5))
        txtSavedCourtCosts.Text = FormatCurrency(CDec(txtSavedCourtCosts.Text) + m_decAppCourt(5))
        txtSavedInterest.Text = FormatCurrency(CDec(txtSavedInterest.Text) + m_decAppInterest(5))
        ' Slot 4 becomes the starting point: what was owed after it was applied.
        m_decPrincipalOwed(5) = m_decPrincipalOwed(4)
        m_decInterestOwed(5) = m_decInterestOwed(4)
        m_decCourtOwed(5) = m_decCourtOwed(4)

        For shoCounter = 5 To 2 Step -1
            For Each strPrefix As String In aryPrefix
                PaymentBox(strPrefix, shoCounter).Text = PaymentBox(strPrefix, shoCounter - 1).Text
            Next
            ChangeRateBox(shoCounter).Checked = ChangeRateBox(shoCounter - 1).Checked
            m_decAppInterest(shoCounter) = m_decAppInterest(shoCounter - 1)
        Next
        txtDate1.Text = ""
        txtPayment1.Text = "$0.00"
        txtRebate1.Text = "$0.00"
        txtRecoveryFees1.Text = "$0.00"
        txtCreditorFees1.Text = "$0.00"
        txtCourtCosts1.Text = "$0.00"
        txtPaidBy1.Text = ""
        chkChangeRate1.Checked = False
        m_decAppInterest(1) = 0

        m_shoPaymentChanged = 1
        UpdatePayments()
    End Sub

#End Region

#Region "Printing"

    ''' <summary>
    ''' Sets m_strHeaderName, with its own single quotes, to the letter header of the account's debt
    ''' pool (DebtPools.HeaderName); a pool without one prints under 'Main'.
    ''' </summary>
    Private Sub GetHeaderName()
        Dim recRows As New DataTable
        Dim strSQL As String
        Dim strName As String = ""

        strSQL = "SELECT HeaderName FROM DebtPools WHERE DebtPool = ?;"
        FillAccountTable(strSQL, recRows, m_strDebtPool & "")
        If recRows.Rows.Count > 0 Then
            strName = Trim(recRows.Rows(0)("HeaderName").ToString)
        End If
        If strName = "" Then strName = "Main"
        m_strHeaderName = "'" & Replace(strName, "'", "''") & "'"
    End Sub

    ''' <summary>
    ''' Copies the LetterHeaders row named by m_strHeaderName into the letterhead columns of the work
    ''' database's CompanyInfo row, which the statements print. 'rpsresetmain' puts the 'Main'
    ''' header back after printing.
    ''' </summary>
    Private Sub GetLetterHeader()
        Dim recRows As New DataTable
        Dim strSQL As String
        Dim strName As String = m_strHeaderName & ""
        Dim rowH As DataRow
        Dim objValues() As Object
        Dim recCompany As New DataTable

        If Microsoft.VisualBasic.Left(strName, 1) = "'" And Microsoft.VisualBasic.Right(strName, 1) = "'" And Len(strName) > 1 Then
            strName = Mid(strName, 2, Len(strName) - 2)
        End If
        strName = Replace(strName, "''", "'")
        If LCase(strName) = "rpsresetmain" Then strName = "Main"

        strSQL = "SELECT LetterHeaders.* FROM LetterHeaders WHERE HeaderName = ?" & OnlineFilter() & ";"
        FillAccountTable(strSQL, recRows, OnlineValues(strName))
        If recRows.Rows.Count = 0 Then Exit Sub
        rowH = recRows.Rows(0)
        objValues = New Object() {Trim(rowH("CoNameLH").ToString), Trim(rowH("ContactLH").ToString),
            Trim(rowH("Address1LH").ToString), Trim(rowH("Address2LH").ToString),
            Trim(rowH("PhoneLH").ToString), Trim(rowH("WebsiteLH").ToString),
            Trim(rowH("EnvelopeReturnName").ToString), strName}

        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_daDataAdapterW = New OleDb.OleDbDataAdapter("SELECT DefaultHeader FROM CompanyInfo;", m_ConnectionW)
        recCompany.Clear()
        m_daDataAdapterW.Fill(recCompany)
        If recCompany.Rows.Count = 0 Then
            strSQL = "INSERT INTO CompanyInfo (CoNameLH, ContactLH, Address1LH, Address2LH, PhoneLH,"
            strSQL = strSQL & " WebsiteLH, EnvelopeReturnName, DefaultHeader) VALUES (?, ?, ?, ?, ?, ?, ?, ?);"
        Else
            strSQL = "UPDATE CompanyInfo SET CoNameLH = ?, ContactLH = ?, Address1LH = ?, Address2LH = ?,"
            strSQL = strSQL & " PhoneLH = ?, WebsiteLH = ?, EnvelopeReturnName = ?, DefaultHeader = ?;"
        End If
        ExecuteCommandW(strSQL, objValues)
    End Sub

    ''' <summary>
    ''' Pay-as-you-go statement: stages creditor m_strCreditorID, the account m_strAccountNumber's
    ''' judgment and Payment1 row, and its Payment2 payment records in the work database.
    ''' </summary>
    Private Sub Populate4Query1()
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If
        CopyRowsToW("Creditors", "IDNumber", m_strCreditorID)
        CopyRowsToW("Judgment", "AccountNumber", m_strAccountNumber)
        CopyRowsToW("Payment1", "AccountNumber", m_strAccountNumber)
        CopyRowsToW("Payment2", "AccountNumber", m_strAccountNumber)
    End Sub

    ''' <summary>
    ''' Letters: stages the account m_strAccountNumber's judgment, its creditors and its Payment1 row
    ''' in the work database.
    ''' </summary>
    Private Sub Populate4Query2()
        Dim recRows As New DataTable
        Dim strSQL As String
        Dim strCreditor1 As String = ""
        Dim strCreditor2 As String = ""

        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If
        strSQL = "SELECT CreditorID, CreditorID2 FROM Judgment WHERE AccountNumber = ?" & OnlineFilter() & ";"
        FillAccountTable(strSQL, recRows, OnlineValues(m_strAccountNumber))
        If recRows.Rows.Count > 0 Then
            strCreditor1 = Trim(recRows.Rows(0)("CreditorID").ToString)
            strCreditor2 = Trim(recRows.Rows(0)("CreditorID2").ToString)
        End If
        If strCreditor1 > "" Then CopyRowsToW("Creditors", "IDNumber", strCreditor1)
        If strCreditor2 > "" Then CopyRowsToW("Creditors", "IDNumber", strCreditor2)
        CopyRowsToW("Judgment", "AccountNumber", m_strAccountNumber)
        CopyRowsToW("Payment1", "AccountNumber", m_strAccountNumber)
    End Sub

    ''' <summary>
    ''' JD statement of account: stages debtor m_strCreditorID and the account m_strAccountNumber's
    ''' judgment and Payment1 row (the caller stages Payment2).
    ''' </summary>
    Private Sub Populate4Query3()
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If
        CopyRowsToW("Debtors", "IDNumber", m_strCreditorID)
        CopyRowsToW("Judgment", "AccountNumber", m_strAccountNumber)
        CopyRowsToW("Payment1", "AccountNumber", m_strAccountNumber)
    End Sub

    ''' <summary>
    ''' Debtor receipt: stages debtor m_strCreditorID, its DebtorIndex link to the account, and the
    ''' account's judgment and Payment1 row.
    ''' </summary>
    Private Sub Populate4Query5()
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If
        CopyRowsToW("Debtors", "IDNumber", m_strCreditorID)
        CopyRowsToW("DebtorIndex", "IDNumber", m_strCreditorID)
        CopyRowsToW("Judgment", "AccountNumber", m_strAccountNumber)
        CopyRowsToW("Payment1", "AccountNumber", m_strAccountNumber)
    End Sub

    ''' <summary>
    ''' Copies the rows of strTable whose strKeyColumn is strKeyValue from the account's database into
    ''' the same table of the work database, column by column for the columns the work table has
    ''' (OnlineID always gets p_strOnlineID, an ...UpperCase column the upper case of its column).
    ''' </summary>
    Private Sub CopyRowsToW(ByVal strTable As String, ByVal strKeyColumn As String, ByVal strKeyValue As String)
        Dim strSQL As String
        Dim recSource As New DataTable
        Dim recTarget As New DataTable
        Dim lstColumns As New System.Collections.Generic.List(Of String)
        Dim lstValues As System.Collections.Generic.List(Of Object)
        Dim strColumn As String
        Dim strBase As String

        strSQL = "SELECT " & strTable & ".* FROM " & strTable & " WHERE " & strKeyColumn & " = ?" & OnlineFilter() & ";"
        FillAccountTable(strSQL, recSource, OnlineValues(strKeyValue))
        If recSource.Rows.Count = 0 Then Exit Sub

        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_daDataAdapterW = New OleDb.OleDbDataAdapter("SELECT " & strTable & ".* FROM " & strTable & " WHERE 1 = 0;", m_ConnectionW)
        m_daDataAdapterW.Fill(recTarget)
        For Each colTarget As DataColumn In recTarget.Columns
            strColumn = colTarget.ColumnName
            strBase = Microsoft.VisualBasic.Left(strColumn, Math.Max(0, Len(strColumn) - 9))
            If UCase(strColumn) = "ONLINEID" Or recSource.Columns.Contains(strColumn) Or
                (UCase(Microsoft.VisualBasic.Right(strColumn, 9)) = "UPPERCASE" And recSource.Columns.Contains(strBase)) Then
                lstColumns.Add(strColumn)
            End If
        Next

        For Each rowSource As DataRow In recSource.Rows
            lstValues = New System.Collections.Generic.List(Of Object)
            For Each strColumn In lstColumns
                strBase = Microsoft.VisualBasic.Left(strColumn, Math.Max(0, Len(strColumn) - 9))
                If UCase(strColumn) = "ONLINEID" Then
                    lstValues.Add(p_strOnlineID(p_shoDataBase) & "")
                ElseIf UCase(Microsoft.VisualBasic.Right(strColumn, 9)) = "UPPERCASE" And recSource.Columns.Contains(strBase) Then
                    lstValues.Add(UCase(rowSource(strBase).ToString))
                Else
                    lstValues.Add(rowSource(strColumn))
                End If
            Next
            strSQL = "INSERT INTO " & strTable & " (" & String.Join(", ", lstColumns.ToArray()) & ") VALUES (?"
            strSQL = strSQL & Replace(Space(lstColumns.Count - 1), " ", ", ?") & ");"
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            ExecuteCommandW(strSQL, lstValues.ToArray())
        Next
    End Sub

#End Region

#Region "Attached documents"

    ''' <summary>
    ''' Uploads m_strCompleteLocalPath to the document server of the preferences as
    ''' m_strFTPServer &amp; m_strOnlineDocName, with the FTP user and password of the preferences.
    ''' </summary>
    Private Sub uploadFileUsingFTP()
        Dim reqFTP As System.Net.FtpWebRequest
        Dim bytFile() As Byte

        Try
            bytFile = System.IO.File.ReadAllBytes(m_strCompleteLocalPath)
            reqFTP = CType(System.Net.WebRequest.Create(m_strFTPServer & m_strOnlineDocName), System.Net.FtpWebRequest)
            reqFTP.Method = System.Net.WebRequestMethods.Ftp.UploadFile
            reqFTP.Credentials = New System.Net.NetworkCredential(m_strFTPUsername, m_strFTPPassword)
            reqFTP.UseBinary = True
            reqFTP.UsePassive = True
            reqFTP.KeepAlive = False
            reqFTP.ContentLength = bytFile.Length
            Using stmRequest As System.IO.Stream = reqFTP.GetRequestStream()
                stmRequest.Write(bytFile, 0, bytFile.Length)
            End Using
            Using rspFTP As System.Net.FtpWebResponse = CType(reqFTP.GetResponse(), System.Net.FtpWebResponse)
            End Using
        Catch ex As Exception
            MsgBox("RecoveryPro - Account Screen - The document could not be uploaded: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Copies m_strCompleteLocalPath into the local document store as p_strDocsPath &amp;
    ''' m_strOnlineDocName, where cmdOpenLetter1 opens a "Local" document from.
    ''' </summary>
    Private Sub UploadDocToLocal()
        Try
            System.IO.File.Copy(m_strCompleteLocalPath, p_strDocsPath & m_strOnlineDocName, True)
        Catch ex As Exception
            MsgBox("RecoveryPro - Account Screen - The document could not be copied: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

End Class
