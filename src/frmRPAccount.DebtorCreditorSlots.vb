Imports System.Data.OleDb

' The debtor and creditor slots of the account screen, the judgment tab's look-up lists, the
' user-defined fields and the solicitation letters: loading, clearing, enabling and saving.
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Statements on the account's database"

    ''' <summary>
    ''' Runs one statement on the database p_shoDataBase names, and for the local database also on
    ''' the backup copy when p_shoUseBK = 1. Values bind to the "?" placeholders by position. A
    ''' busy or timed-out database is tried once more after a pause, as the form's other statements
    ''' are; any other error shows the form's run-time error message and returns False.
    ''' </summary>
    Private Function ExecuteCommandDebt(ByVal strSQL As String, ByVal ParamArray objValues() As Object) As Boolean
        ' objCommand is picked afresh on each pass, so one statement runs on the main database and
        ' then, when a backup is configured, on the backup copy, without the caller repeating
        ' anything.
        Dim objCommand As OleDbCommand
        Dim shoPass As Short

        ' Pass 1 always targets the database p_shoDataBase names. Pass 2 has a command only for
        ' the local database (1) with p_shoUseBK = 1, and that command is the backup's m_command1.
        ' On any other setting pass 2 finds no command and leaves the loop at once.
        For shoPass = 1 To 2
            ' Reset on every pass so that a pass with no matching case leaves objCommand at
            ' Nothing, which ends the loop instead of running the previous pass's command a second
            ' time.
            objCommand = Nothing
            Select Case p_shoDataBase
                Case 1
                    If shoPass = 1 Then
                        ' A closed or broken connection is reopened through GetConnection before
                        ' its command is used. An open connection is reused as it is, and
                        ' m_command is taken to be bound to m_Connection.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        objCommand = m_command
                    ElseIf p_shoUseBK = 1 Then
                        ' Pass 2 on the local database goes to the backup connection m_Connection1
                        ' and its command m_command1. So a statement that succeeded on the main
                        ' copy is repeated on the backup copy with the same text and values.
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                        objCommand = m_command1
                    End If
                Case 2
                    ' The online databases (2 to 5) have no backup, so only pass 1 gets a command
                    ' here, and pass 2 exits the loop through the Nothing check below.
                    If shoPass = 1 Then
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        objCommand = m_commandDB2
                    End If
                Case 3
                    If shoPass = 1 Then
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        objCommand = m_commandDB3
                    End If
                Case 4
                    If shoPass = 1 Then
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        objCommand = m_commandDB4
                    End If
                Case 5
                    If shoPass = 1 Then
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        objCommand = m_commandDB5
                    End If
            End Select
            ' Ends the loop when no command applies: on pass 2 without a backup, or on pass 1 when
            ' p_shoDataBase is outside 1 to 5. Either way the function reaches Return True without
            ' running anything further.
            If objCommand Is Nothing Then Exit For

            ' The shared form-level command objects are reused for each statement, so the text and
            ' the parameters are replaced here every time instead of a new command being built.
            objCommand.CommandText = strSQL
            ' Leftover parameters from an earlier statement on this shared command would shift the
            ' positional binding, so the collection is emptied before the new values go in.
            objCommand.Parameters.Clear()
            ' OLE DB binds by position, not by name, so every value is added under the name "?".
            ' The caller's values must be in the same order as the "?" marks in strSQL; one value
            ' too few or too many misaligns every later column.
            For Each objValue As Object In objValues
                objCommand.Parameters.AddWithValue("?", objValue)
            Next
            ' The outer Try turns any error that is left over after the retry into the error
            ' message and a False result. The inner Try only decides whether one retry is worth
            ' making.
            Try
                Try
                    objCommand.ExecuteNonQuery()
                Catch ex As Exception
                    ' Only these three message fragments, a network drop, a record lock and a
                    ' timeout, count as passing trouble worth a retry. The message is upper-cased
                    ' first, so the match ignores case. Any other message is rethrown to the outer
                    ' handler.
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        ' Thread.Sleep takes milliseconds, so the pause is seven times p_shoTimer.
                        ' With p_shoTimer = 100, for example, the statement waits 700 ms before
                        ' its single retry.
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        ' Exactly one retry is made. If it fails again, its exception leaves the
                        ' inner Catch and is handled by the outer Catch below, which reports it
                        ' and returns False.
                        objCommand.ExecuteNonQuery()
                    Else
                        ' A bare Throw rethrows the original exception with its stack trace, so
                        ' the outer handler reports where the error really arose.
                        Throw
                    End If
                End Try
            Catch ex As Exception
                ' The message joins the error number, the exception text, its stack trace and the
                ' statement text, so the failing SQL is visible. The values bound to the
                ' placeholders are not shown.
                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                ' A failure on pass 1 returns here before pass 2 runs, so the backup copy is never
                ' changed by a statement the main copy rejected. The callers in this file stop
                ' their remaining steps when they get False.
                Return False
            Finally
                ' Runs on success and on failure alike, including after Return False, so the
                ' shared command never keeps this statement's values for the next caller.
                objCommand.Parameters.Clear()
            End Try
        Next shoPass
        ' True means every pass that had a command succeeded. That is one statement for the online
        ' databases, and one or two for the local database depending on p_shoUseBK.
        Return True
    End Function

    ''' <summary>
    ''' Reads the rows of one query on the database p_shoDataBase names into a new table, its
    ''' values bound to the "?" placeholders by position.
    ''' </summary>
    Private Function FillTableDebt(ByVal strSQL As String, ByVal ParamArray objValues() As Object) As DataTable
        ' A new table is made for each call, so the caller owns the rows it gets back, and a later
        ' call cannot change them.
        Dim recSelect As New DataTable

        ' The same database choice as ExecuteCommandDebt, but reads never touch the backup copy:
        ' they always come from the database that p_shoDataBase names.
        Select Case p_shoDataBase
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                ' A new adapter replaces m_daDataAdapter on each call. Its SelectCommand starts
                ' with no parameters, so nothing from an earlier query is carried over.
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
        ' Values are added in the order given and bind to the "?" marks by position, as in
        ' ExecuteCommandDebt. A call with no values, as PopulatePool makes, sends the query text
        ' alone.
        For Each objValue As Object In objValues
            m_daDataAdapter.SelectCommand.Parameters.AddWithValue("?", objValue)
        Next
        ' Fill adds one DataRow for each row the query returns. An empty result gives a table with
        ' no rows rather than Nothing, which is why callers test Rows.Count.
        m_daDataAdapter.Fill(recSelect)
        ' Returns the filled table to the caller; the caller reads Rows(0) only after checking
        ' that at least one row came back.
        Return recSelect
    End Function

    ''' <summary>
    ''' The online databases hold every company's rows, so their statements also match OnlineID;
    ''' the local database is matched on the key alone, as the form's other statements do.
    ''' </summary>
    Private Sub AddOnlineFilter(ByRef strSQL As String, ByVal lstValues As List(Of Object))
        ' p_shoDataBase 1 is the local database; any higher number is an online one. Only those
        ' get the extra condition.
        If p_shoDataBase > 1 Then
            ' Appended at the end of the statement, so the caller must end the statement with its
            ' WHERE clause and must call this after adding all of its own values. Example: "UPDATE
            ' Creditors SET WhoOpened = '' WHERE IDNumber = ?" with values (ID) becomes "... WHERE
            ' IDNumber = ? AND OnlineID = ?" with values (ID, p_strOnlineID(p_shoDataBase)).
            strSQL = strSQL & " AND OnlineID = ?"
            lstValues.Add(p_strOnlineID(p_shoDataBase))
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote, for text the form's own statements put inside a SQL literal.
    ''' </summary>
    Private Function DoubleQuotesDebt(ByVal strText As String) As String
        ' Trims the text as well, so leading and trailing spaces are lost. Example: " O'Neil "
        ' becomes "O''Neil", which a SQL literal then reads back as O'Neil.
        Return Replace(Trim(strText), "'", "''")
    End Function

    ''' <summary>
    ''' Marks a debtor or creditor as opened by this user (or by nobody on the master copy), and for
    ''' online use queues the ID in RPSyncLockID as PopulateDebtor1 does.
    ''' </summary>
    Private Function LockRecordDebt(ByVal strTable As String, ByVal strIDNumber As String) As Boolean
        Dim strSQL As String
        Dim lstValues As New List(Of Object)

        ' With an online database and no connection nothing is written and the result is False,
        ' because none of the statements below could reach the database.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Return False

        ' The table name is joined into the text rather than bound, because a placeholder can
        ' stand only for a value. The callers in this file pass the fixed name "Creditors".
        strSQL = "UPDATE " & strTable & " SET WhoOpened = ? WHERE IDNumber = ?"
        ' The value order matches the placeholders: WhoOpened first, then IDNumber, and
        ' AddOnlineFilter adds OnlineID last. On the master copy WhoOpened is set to empty, so the
        ' record is left free instead of held by this user.
        If p_shoMaster = 1 Then lstValues.Add("") Else lstValues.Add(m_strUserId)
        lstValues.Add(strIDNumber)
        ' Adds "AND OnlineID = ?" on the online databases, so only this company's row is marked
        ' opened.
        AddOnlineFilter(strSQL, lstValues)
        ' Stops if the mark could not be written, so no sync entry is queued for a record whose
        ' WhoOpened did not change.
        If Not ExecuteCommandDebt(strSQL, lstValues.ToArray()) Then Return False

        ' The sync queue is kept when the local database takes part in online use (p_shoHasOnline
        ' = 1) or when the statement runs on an online database.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' Removing the untagged entry first keeps the queue to at most one pending entry for
            ' this ID and company. Entries with a non-empty Tagged value are left in place.
            If Not ExecuteCommandDebt("DELETE FROM RPSyncLockID WHERE IDNumber = ? AND OnlineID = ? AND Tagged = ''",
                                      strIDNumber, p_strOnlineID(p_shoDataBase)) Then Return False
            ' Queues the ID again. Without the delete above, each opening of the record would add
            ' another untagged row.
            If Not ExecuteCommandDebt("INSERT INTO RPSyncLockID (IDNumber, OnlineID) VALUES (?, ?)",
                                      strIDNumber, p_strOnlineID(p_shoDataBase)) Then Return False
        End If
        ' True only when the mark and, where used, both queue statements succeeded.
        Return True
    End Function

#End Region

#Region "Creditor slots"

    ''' <summary>
    ''' Unlocks creditor 1's fields.
    ''' </summary>
    Private Sub EnableCreditor1()
        ' EnableCreditor1 and DisableCreditor1 cover the same controls, so a control added to
        ' creditor 1's slot belongs in both. Enabled controls can still be read-only:
        ' PopulateCreditor1 sets ReadOnly separately from Enabled.
        txtC_CreditorsIDName1.Enabled = True
        txtC_PrimaryLastName1.Enabled = True
        txtC_PrimaryFirstName1.Enabled = True
        txtC_PrimaryMailname11.Enabled = True
        txtC_PrimaryMailname21.Enabled = True
        txtC_PrimaryEmail1.Enabled = True
        txtC_PrimaryPhone11.Enabled = True
        txtC_PrimaryPhone21.Enabled = True
        txtC_PrimaryAddress11.Enabled = True
        txtC_PrimaryAddress21.Enabled = True
        txtC_PrimaryCity1.Enabled = True
        txtC_PrimaryState1.Enabled = True
        txtC_PrimaryZip1.Enabled = True
        txtC_PrimarySSN1.Enabled = True
        txtC_PrimaryDOB1.Enabled = True
        txtCreditorOther1.Enabled = True
        txtPrincipalPerC1.Enabled = True
        txtOJCFeesPerC1.Enabled = True
        txtCostsPerC1.Enabled = True
        txtMaxPayC1.Enabled = True
        chkActiveCreditor1.Enabled = True
        chkCreditorMarked1.Enabled = True
        chkUpLowC1.Enabled = True
        rdoNoUpdates1.Enabled = True
        rdoMonthlyUpdates1.Enabled = True
        rdoQuarterlyUpdates1.Enabled = True
        rdoBiAnnualUpdates1.Enabled = True
        rdoAnnualUpdates1.Enabled = True
    End Sub

    ''' <summary>
    ''' Locks creditor 1's fields while the slot holds no creditor.
    ''' </summary>
    Private Sub DisableCreditor1()
        ' Mirrors EnableCreditor1 control for control; unlike ReadOnly, Enabled = False also greys
        ' the check boxes and radio buttons, which have no read-only mode.
        txtC_CreditorsIDName1.Enabled = False
        txtC_PrimaryLastName1.Enabled = False
        txtC_PrimaryFirstName1.Enabled = False
        txtC_PrimaryMailname11.Enabled = False
        txtC_PrimaryMailname21.Enabled = False
        txtC_PrimaryEmail1.Enabled = False
        txtC_PrimaryPhone11.Enabled = False
        txtC_PrimaryPhone21.Enabled = False
        txtC_PrimaryAddress11.Enabled = False
        txtC_PrimaryAddress21.Enabled = False
        txtC_PrimaryCity1.Enabled = False
        txtC_PrimaryState1.Enabled = False
        txtC_PrimaryZip1.Enabled = False
        txtC_PrimarySSN1.Enabled = False
        txtC_PrimaryDOB1.Enabled = False
        txtCreditorOther1.Enabled = False
        txtPrincipalPerC1.Enabled = False
        txtOJCFeesPerC1.Enabled = False
        txtCostsPerC1.Enabled = False
        txtMaxPayC1.Enabled = False
        chkActiveCreditor1.Enabled = False
        chkCreditorMarked1.Enabled = False
        chkUpLowC1.Enabled = False
        rdoNoUpdates1.Enabled = False
        rdoMonthlyUpdates1.Enabled = False
        rdoQuarterlyUpdates1.Enabled = False
        rdoBiAnnualUpdates1.Enabled = False
        rdoAnnualUpdates1.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlocks creditor 2's fields.
    ''' </summary>
    Private Sub EnableCreditor2()
        ' Slot 2's twin of EnableCreditor1. Its control list must match DisableCreditor2's.
        txtC_CreditorsIDName2.Enabled = True
        txtC_PrimaryLastName2.Enabled = True
        txtC_PrimaryFirstName2.Enabled = True
        txtC_PrimaryMailname12.Enabled = True
        txtC_PrimaryMailname22.Enabled = True
        txtC_PrimaryEmail2.Enabled = True
        txtC_PrimaryPhone12.Enabled = True
        txtC_PrimaryPhone22.Enabled = True
        txtC_PrimaryAddress12.Enabled = True
        txtC_PrimaryAddress22.Enabled = True
        txtC_PrimaryCity2.Enabled = True
        txtC_PrimaryState2.Enabled = True
        txtC_PrimaryZip2.Enabled = True
        txtC_PrimarySSN2.Enabled = True
        txtC_PrimaryDOB2.Enabled = True
        txtCreditorOther2.Enabled = True
        txtPrincipalPerC2.Enabled = True
        txtOJCFeesPerC2.Enabled = True
        txtCostsPerC2.Enabled = True
        txtMaxPayC2.Enabled = True
        chkActiveCreditor2.Enabled = True
        chkCreditorMarked2.Enabled = True
        chkUpLowC2.Enabled = True
        rdoNoUpdates2.Enabled = True
        rdoMonthlyUpdates2.Enabled = True
        rdoQuarterlyUpdates2.Enabled = True
        rdoBiAnnualUpdates2.Enabled = True
        rdoAnnualUpdates2.Enabled = True
    End Sub

    ''' <summary>
    ''' Locks creditor 2's fields while the slot holds no creditor.
    ''' </summary>
    Private Sub DisableCreditor2()
        ' Slot 2's twin of DisableCreditor1. Its control list must match EnableCreditor2's.
        txtC_CreditorsIDName2.Enabled = False
        txtC_PrimaryLastName2.Enabled = False
        txtC_PrimaryFirstName2.Enabled = False
        txtC_PrimaryMailname12.Enabled = False
        txtC_PrimaryMailname22.Enabled = False
        txtC_PrimaryEmail2.Enabled = False
        txtC_PrimaryPhone12.Enabled = False
        txtC_PrimaryPhone22.Enabled = False
        txtC_PrimaryAddress12.Enabled = False
        txtC_PrimaryAddress22.Enabled = False
        txtC_PrimaryCity2.Enabled = False
        txtC_PrimaryState2.Enabled = False
        txtC_PrimaryZip2.Enabled = False
        txtC_PrimarySSN2.Enabled = False
        txtC_PrimaryDOB2.Enabled = False
        txtCreditorOther2.Enabled = False
        txtPrincipalPerC2.Enabled = False
        txtOJCFeesPerC2.Enabled = False
        txtCostsPerC2.Enabled = False
        txtMaxPayC2.Enabled = False
        chkActiveCreditor2.Enabled = False
        chkCreditorMarked2.Enabled = False
        chkUpLowC2.Enabled = False
        rdoNoUpdates2.Enabled = False
        rdoMonthlyUpdates2.Enabled = False
        rdoQuarterlyUpdates2.Enabled = False
        rdoBiAnnualUpdates2.Enabled = False
        rdoAnnualUpdates2.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads creditor 1 (m_strCreditor1ID) into its slot. Another user's name in WhoOpened makes
    ''' the slot read-only and keeps SaveCreditor1 from writing it; otherwise the creditor is
    ''' marked as opened by this user. The address and names are kept as the baselines the save
    ''' compares against.
    ''' </summary>
    Private Sub PopulateCreditor1()
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim lstValues As New List(Of Object)

        ' The wait cursor is put back to the default on the normal end and when no row is found.
        Cursor.Current = Cursors.WaitCursor

        ' The online databases need a live connection. TimerInternet is stopped while
        ' CheckInternet decides, so the timer cannot run its own check at the same moment.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            ' With no connection the slot is left as it was and TimerInternet stays stopped, since
            ' the line that turns it on again is skipped.
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If

        ' Creditors.* brings back every column, and the lines below read them by name. A column
        ' renamed in the table therefore fails here when it is read, not when the query runs.
        strSQL = "SELECT Creditors.* FROM Creditors WHERE IDNumber = ?"
        lstValues.Add(m_strCreditor1ID)
        ' Adds the OnlineID condition on the online databases, so two companies sharing an
        ' IDNumber are not confused.
        AddOnlineFilter(strSQL, lstValues)
        ' The query is expected to return one row; only Rows(0) is read, and any further rows are
        ' ignored.
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())
        ' An ID with no matching row leaves the slot's boxes as they were, and the lock fields
        ' below are not touched.
        If recSelect.Rows.Count = 0 Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        With recSelect.Rows(0)
            ' The slot's ID box is filled from m_strCreditor1ID, not from the row, so it shows the
            ' ID the form asked for.
            txtCreditorID1.Text = m_strCreditor1ID
            txtC_CreditorsIDName1.Text = Trim(.Item("C_CreditorsIDName").ToString)
            txtC_PrimaryLastName1.Text = Trim(.Item("C_PrimaryLastName").ToString)
            txtC_PrimaryFirstName1.Text = Trim(.Item("C_PrimaryFirstName").ToString)
            txtC_PrimaryMailname11.Text = Trim(.Item("C_PrimaryMailname").ToString)
            txtC_PrimaryMailname21.Text = Trim(.Item("C_PrimaryMailname2").ToString)
            txtC_PrimaryEmail1.Text = Trim(.Item("C_PrimaryEmail").ToString)
            txtC_PrimaryPhone11.Text = Trim(.Item("C_PrimaryPhone1").ToString)
            txtC_PrimaryPhone21.Text = Trim(.Item("C_PrimaryPhone2").ToString)
            txtC_PrimaryAddress11.Text = Trim(.Item("C_PrimaryAddress1").ToString)
            txtC_PrimaryAddress21.Text = Trim(.Item("C_PrimaryAddress2").ToString)
            txtC_PrimaryCity1.Text = Trim(.Item("C_PrimaryCity").ToString)
            txtC_PrimaryState1.Text = Trim(.Item("C_PrimaryState").ToString)
            txtC_PrimaryZip1.Text = Trim(.Item("C_PrimaryZip").ToString)
            txtC_PrimarySSN1.Text = Trim(.Item("C_PrimarySSN").ToString)
            txtC_PrimaryDOB1.Text = Trim(.Item("C_PrimaryDOB").ToString)
            txtCreditorOther1.Text = Trim(.Item("Other").ToString)
            ' Booleans are read as text: a Boolean column gives "True", and a text column may hold
            ' "true". Upper-casing makes both match, while a null gives "" and so leaves the box
            ' unchecked.
            chkActiveCreditor1.Checked = (UCase(Trim(.Item("Active_Creditor").ToString)) = "TRUE")
            chkCreditorMarked1.Checked = (UCase(Trim(.Item("Marked").ToString)) = "TRUE")
            chkUpLowC1.Checked = (UCase(Trim(.Item("UpLow").ToString)) = "TRUE")
            ' "No updates" is checked first as the default, and each true flag below checks its
            ' own button. When the buttons share a group, a later true flag replaces an earlier
            ' one, so Annual wins if several flags are set.
            rdoNoUpdates1.Checked = True
            If UCase(Trim(.Item("MonthlyUpdates").ToString)) = "TRUE" Then rdoMonthlyUpdates1.Checked = True
            If UCase(Trim(.Item("QuarterlyUpdates").ToString)) = "TRUE" Then rdoQuarterlyUpdates1.Checked = True
            If UCase(Trim(.Item("BiAnnualUpdates").ToString)) = "TRUE" Then rdoBiAnnualUpdates1.Checked = True
            If UCase(Trim(.Item("AnnualUpdates").ToString)) = "TRUE" Then rdoAnnualUpdates1.Checked = True
            ' m_blnIsLead1 keeps the row's IsLead flag, which has no box in the slot.
            m_blnIsLead1 = (UCase(Trim(.Item("IsLead").ToString)) = "TRUE")
            m_strWhoOpenedC1 = UCase(Trim(.Item("WhoOpened").ToString))
        End With

        ' The names as loaded become the baselines that SaveCreditor1 compares against to tell
        ' whether the names were edited.
        m_strCreditor1LastNameChanged = txtC_PrimaryLastName1.Text
        m_strCreditor1FirstNameChanged = txtC_PrimaryFirstName1.Text
        ' The address baseline is the five boxes joined with ", ". Example: "12 Oak St", "",
        ' "Springfield", "IL", "62701" gives "12 Oak St, , Springfield, IL, 62701". A save
        ' compares against this exact text.
        m_strHistoryAddressC1 = txtC_PrimaryAddress11.Text & ", " & txtC_PrimaryAddress21.Text & ", " & txtC_PrimaryCity1.Text
        m_strHistoryAddressC1 = m_strHistoryAddressC1 & ", " & txtC_PrimaryState1.Text & ", " & txtC_PrimaryZip1.Text

        ' Reset for each load, so a lock left over from the slot's previous creditor does not
        ' carry over.
        m_shoIsLockedC1 = 0
        ' Locked only when someone has opened the record (the string is not empty) and that
        ' someone is not this user. An empty WhoOpened or this user's own ID leaves the slot
        ' editable.
        If m_strWhoOpenedC1 > "" And m_strWhoOpenedC1 <> m_strUserId Then m_shoIsLockedC1 = 1
        ' The text boxes become read-only rather than disabled, so a locked creditor's details can
        ' still be selected and copied.
        txtC_CreditorsIDName1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryLastName1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryFirstName1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryMailname11.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryMailname21.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryEmail1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryPhone11.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryPhone21.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryAddress11.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryAddress21.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryCity1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryState1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryZip1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimarySSN1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtC_PrimaryDOB1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtCreditorOther1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtPrincipalPerC1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtOJCFeesPerC1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtCostsPerC1.ReadOnly = (m_shoIsLockedC1 = 1)
        txtMaxPayC1.ReadOnly = (m_shoIsLockedC1 = 1)

        ' Only a creditor this user may edit is marked as opened. A locked creditor keeps the
        ' other user's name in WhoOpened.
        If m_shoIsLockedC1 = 0 Then LockRecordDebt("Creditors", m_strCreditor1ID)

        ' Cleared after the boxes are filled, so the load itself is not counted as an edit that
        ' needs saving.
        m_shoCreditor1Changed = 0
        ' Reached only on the full path; the early exits handle the cursor on their own.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads creditor 2 (m_strCreditor2ID) into its slot. Another user's name in WhoOpened makes
    ''' the slot read-only and keeps SaveCreditor2 from writing it; otherwise the creditor is
    ''' marked as opened by this user. The address and names are kept as the baselines the save
    ''' compares against.
    ''' </summary>
    Private Sub PopulateCreditor2()
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim lstValues As New List(Of Object)

        Cursor.Current = Cursors.WaitCursor

        ' Same connection guard as in PopulateCreditor1. With no connection the slot keeps its
        ' contents and TimerInternet stays stopped.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If

        ' The same query as slot 1, keyed on m_strCreditor2ID, with the OnlineID condition added
        ' for the online databases.
        strSQL = "SELECT Creditors.* FROM Creditors WHERE IDNumber = ?"
        lstValues.Add(m_strCreditor2ID)
        AddOnlineFilter(strSQL, lstValues)
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())
        ' No row leaves slot 2 untouched, with its previous lock state and baseline.
        If recSelect.Rows.Count = 0 Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        With recSelect.Rows(0)
            txtCreditorID2.Text = m_strCreditor2ID
            txtC_CreditorsIDName2.Text = Trim(.Item("C_CreditorsIDName").ToString)
            txtC_PrimaryLastName2.Text = Trim(.Item("C_PrimaryLastName").ToString)
            txtC_PrimaryFirstName2.Text = Trim(.Item("C_PrimaryFirstName").ToString)
            txtC_PrimaryMailname12.Text = Trim(.Item("C_PrimaryMailname").ToString)
            txtC_PrimaryMailname22.Text = Trim(.Item("C_PrimaryMailname2").ToString)
            txtC_PrimaryEmail2.Text = Trim(.Item("C_PrimaryEmail").ToString)
            txtC_PrimaryPhone12.Text = Trim(.Item("C_PrimaryPhone1").ToString)
            txtC_PrimaryPhone22.Text = Trim(.Item("C_PrimaryPhone2").ToString)
            txtC_PrimaryAddress12.Text = Trim(.Item("C_PrimaryAddress1").ToString)
            txtC_PrimaryAddress22.Text = Trim(.Item("C_PrimaryAddress2").ToString)
            txtC_PrimaryCity2.Text = Trim(.Item("C_PrimaryCity").ToString)
            txtC_PrimaryState2.Text = Trim(.Item("C_PrimaryState").ToString)
            txtC_PrimaryZip2.Text = Trim(.Item("C_PrimaryZip").ToString)
            txtC_PrimarySSN2.Text = Trim(.Item("C_PrimarySSN").ToString)
            txtC_PrimaryDOB2.Text = Trim(.Item("C_PrimaryDOB").ToString)
            txtCreditorOther2.Text = Trim(.Item("Other").ToString)
            chkActiveCreditor2.Checked = (UCase(Trim(.Item("Active_Creditor").ToString)) = "TRUE")
            chkCreditorMarked2.Checked = (UCase(Trim(.Item("Marked").ToString)) = "TRUE")
            chkUpLowC2.Checked = (UCase(Trim(.Item("UpLow").ToString)) = "TRUE")
            ' Same default-then-override order as slot 1: "No updates" first, and each true
            ' frequency flag after it.
            rdoNoUpdates2.Checked = True
            If UCase(Trim(.Item("MonthlyUpdates").ToString)) = "TRUE" Then rdoMonthlyUpdates2.Checked = True
            If UCase(Trim(.Item("QuarterlyUpdates").ToString)) = "TRUE" Then rdoQuarterlyUpdates2.Checked = True
            If UCase(Trim(.Item("BiAnnualUpdates").ToString)) = "TRUE" Then rdoBiAnnualUpdates2.Checked = True
            If UCase(Trim(.Item("AnnualUpdates").ToString)) = "TRUE" Then rdoAnnualUpdates2.Checked = True
            m_strWhoOpenedC2 = UCase(Trim(.Item("WhoOpened").ToString))
        End With

        ' The address baseline is built in the same ", "-joined form as slot 1's, from slot 2's
        ' five boxes.
        m_strHistoryAddressC2 = txtC_PrimaryAddress12.Text & ", " & txtC_PrimaryAddress22.Text & ", " & txtC_PrimaryCity2.Text
        m_strHistoryAddressC2 = m_strHistoryAddressC2 & ", " & txtC_PrimaryState2.Text & ", " & txtC_PrimaryZip2.Text

        m_shoIsLockedC2 = 0
        ' Another user's name in WhoOpened locks the slot; an empty value or this user's ID leaves
        ' it open.
        If m_strWhoOpenedC2 > "" And m_strWhoOpenedC2 <> m_strUserId Then m_shoIsLockedC2 = 1
        txtC_CreditorsIDName2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryLastName2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryFirstName2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryMailname12.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryMailname22.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryEmail2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryPhone12.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryPhone22.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryAddress12.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryAddress22.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryCity2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryState2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryZip2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimarySSN2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtC_PrimaryDOB2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtCreditorOther2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtPrincipalPerC2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtOJCFeesPerC2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtCostsPerC2.ReadOnly = (m_shoIsLockedC2 = 1)
        txtMaxPayC2.ReadOnly = (m_shoIsLockedC2 = 1)

        ' Marks creditor 2 as opened by this user only when nobody else holds it.
        If m_shoIsLockedC2 = 0 Then LockRecordDebt("Creditors", m_strCreditor2ID)

        ' Cleared last, so the values just loaded do not count as edits.
        m_shoCreditor2Changed = 0
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Slot 2's twin of ClearCreditor1.
    ''' </summary>
    Private Sub ClearCreditor2()
        ' Blanks only the boxes and flags of the slot. m_strCreditor2ID and m_shoIsLockedC2 are
        ' not touched here; NewCreditor2 resets them after calling this.
        txtCreditorID2.Text = ""
        chkActiveCreditor2.Checked = False
        ' Checking "No updates" clears the other frequency buttons when they share its group,
        ' which leaves the new creditor with no update schedule.
        rdoNoUpdates2.Checked = True
        chkCreditorMarked2.Checked = False
        ' A new creditor starts with UpLow checked, whereas ClearDebtor1 and ClearDebtor2 leave
        ' the debtor's UpLow unchecked.
        chkUpLowC2.Checked = True
        txtC_CreditorsIDName2.Text = ""
        txtC_PrimaryLastName2.Text = ""
        txtC_PrimaryFirstName2.Text = ""
        txtC_PrimaryMailname12.Text = ""
        txtC_PrimaryMailname22.Text = ""
        txtC_PrimaryEmail2.Text = ""
        txtC_PrimaryPhone12.Text = ""
        txtC_PrimaryPhone22.Text = ""
        txtC_PrimaryAddress12.Text = ""
        txtC_PrimaryAddress22.Text = ""
        txtC_PrimaryCity2.Text = ""
        txtC_PrimaryState2.Text = ""
        txtC_PrimaryZip2.Text = ""
        txtC_PrimarySSN2.Text = ""
        txtC_PrimaryDOB2.Text = ""
        txtCreditorOther2.Text = ""

        ' The three share boxes get the default fee of the account type. Example: with
        ' rdoCollection checked and m_shoJCCollectionFee = 33, Principal, fees and costs each show
        ' "33"; otherwise each shows m_shoJCJudgmentFee.
        If rdoCollection.Checked = True Then
            txtPrincipalPerC2.Text = Trim(CStr(m_shoJCCollectionFee))
            txtOJCFeesPerC2.Text = Trim(CStr(m_shoJCCollectionFee))
            txtCostsPerC2.Text = Trim(CStr(m_shoJCCollectionFee))
        Else
            txtPrincipalPerC2.Text = Trim(CStr(m_shoJCJudgmentFee))
            txtOJCFeesPerC2.Text = Trim(CStr(m_shoJCJudgmentFee))
            txtCostsPerC2.Text = Trim(CStr(m_shoJCJudgmentFee))
        End If
        ' The maximum payment starts at zero.
        txtMaxPayC2.Text = "0"
        ' The boxes are made editable again, since a creditor locked by another user had left them
        ' read-only.
        txtC_CreditorsIDName2.ReadOnly = False
        txtC_PrimaryLastName2.ReadOnly = False
        txtC_PrimaryFirstName2.ReadOnly = False
        txtC_PrimaryMailname12.ReadOnly = False
        txtC_PrimaryMailname22.ReadOnly = False
        txtC_PrimaryEmail2.ReadOnly = False
        txtC_PrimaryPhone12.ReadOnly = False
        txtC_PrimaryPhone22.ReadOnly = False
        txtC_PrimaryAddress12.ReadOnly = False
        txtC_PrimaryAddress22.ReadOnly = False
        txtC_PrimaryCity2.ReadOnly = False
        txtC_PrimaryState2.ReadOnly = False
        txtC_PrimaryZip2.ReadOnly = False
        txtC_PrimarySSN2.ReadOnly = False
        txtC_PrimaryDOB2.ReadOnly = False
        txtPrincipalPerC2.ReadOnly = False
        txtOJCFeesPerC2.ReadOnly = False
        txtCostsPerC2.ReadOnly = False
        txtMaxPayC2.ReadOnly = False
        txtCreditorOther2.ReadOnly = False
        ' The baseline is emptied, so the next comparison made for this slot treats any address as
        ' changed.
        m_strHistoryAddressC2 = ""
        m_strWhoOpenedC2 = ""
    End Sub

    ''' <summary>
    ''' Empties slot 1 for a new creditor, or for none when the slot's creditor is removed. The
    ''' creditor leaving the slot is released (WhoOpened), the slot's ID is blanked so that
    ''' SaveCreditor1 makes a new creditor, and the judgment is marked changed so that its
    ''' creditor ID is saved.
    ''' </summary>
    Private Sub NewCreditor1()
        Dim strSQL As String
        Dim lstValues As New List(Of Object)

        ' The outgoing creditor is released only when the slot held one, when this user held it
        ' (not locked by another), and when an online database can be reached. A creditor held by
        ' someone else keeps that user's mark.
        If m_strCreditor1ID > "" And m_shoIsLockedC1 = 0 And Not (p_shoDataBase > 1 And p_shoHasInternet = 0) Then
            ' Clears the mark that PopulateCreditor1 set through LockRecordDebt, so other users
            ' can edit the creditor again.
            strSQL = "UPDATE Creditors SET WhoOpened = '' WHERE IDNumber = ?"
            lstValues.Add(m_strCreditor1ID)
            AddOnlineFilter(strSQL, lstValues)
            ' The result is not checked: the slot is emptied below whether or not the release was
            ' written.
            ExecuteCommandDebt(strSQL, lstValues.ToArray())
        End If

        ' Runs after the release, which needs m_strCreditor1ID; the ID is blanked only after this
        ' call.
        ClearCreditor1()
        EnableCreditor1()
        ' An empty ID makes SaveCreditor1 treat the slot as a new creditor.
        m_strCreditor1ID = ""
        ' The judgment's link to creditor 1 is emptied with the slot, so a save stores no creditor
        ' for it until a new one is saved.
        txtJudgmentCreditor1ID.Text = ""
        ' The slot is now free for this user to fill, whatever lock the previous creditor had.
        m_shoIsLockedC1 = 0
        m_shoCreditor1Changed = 0
        ' Marks the judgment as changed, so its emptied or later refilled creditor ID is written
        ' when the account is saved.
        m_shoJudgmentChanged = 1
    End Sub

    ''' <summary>
    ''' Empties slot 2 for a new creditor, or for none when the slot's creditor is removed. The
    ''' creditor leaving the slot is released (WhoOpened), the slot's ID is blanked so that
    ''' SaveCreditor2 makes a new creditor, and the judgment is marked changed so that its
    ''' creditor ID is saved.
    ''' </summary>
    Private Sub NewCreditor2()
        Dim strSQL As String
        Dim lstValues As New List(Of Object)

        ' Same three conditions as NewCreditor1: the slot held a creditor, this user held it, and
        ' an online database can be reached.
        If m_strCreditor2ID > "" And m_shoIsLockedC2 = 0 And Not (p_shoDataBase > 1 And p_shoHasInternet = 0) Then
            strSQL = "UPDATE Creditors SET WhoOpened = '' WHERE IDNumber = ?"
            lstValues.Add(m_strCreditor2ID)
            AddOnlineFilter(strSQL, lstValues)
            ExecuteCommandDebt(strSQL, lstValues.ToArray())
        End If

        ' Clears before the ID is blanked; the release above needed m_strCreditor2ID.
        ClearCreditor2()
        EnableCreditor2()
        m_strCreditor2ID = ""
        txtJudgmentCreditor2ID.Text = ""
        m_shoIsLockedC2 = 0
        m_shoCreditor2Changed = 0
        ' The judgment is flagged so that the change to its creditor 2 link is saved.
        m_shoJudgmentChanged = 1
    End Sub

#End Region

#Region "Debtor slots"

    ''' <summary>
    ''' Blanks every debtor 1 field PopulateDebtor1 fills, makes the fields editable again (a
    ''' debtor locked by another user left them read-only) and resets the baselines the save
    ''' compares against.
    ''' </summary>
    Private Sub ClearDebtor1()
        ' Blanking the ID box matters: SaveDebtor1 takes its ID from this box when m_strDebtor1ID
        ' is empty, and an empty box makes it create a new debtor.
        txtIdNumber1.Text = ""
        chkActiveDebtor1.Checked = False
        chkMarkDebtor1.Checked = False
        ' A cleared slot starts with UpLow unchecked.
        chkUpLowD1.Checked = False
        txtD_LAST_NAME1.Text = ""
        txtD_FIRST_NAME1.Text = ""
        txtD_MAILNAME1.Text = ""
        txtD_ADDRESS1.Text = ""
        txtD_CITY1.Text = ""
        txtD_State1.Text = ""
        txtD_Zip1.Text = ""
        txtAddress_Date1.Text = ""
        txtAddress_Verified_Date1.Text = ""
        chkVerifiedAddress1.Checked = False
        txtLandlor1.Text = ""
        txtLandlor_Date1.Text = ""
        txtCountyResidence1.Text = ""
        txtD_PHONE11.Text = ""
        txtPhone1Date1.Text = ""
        txtD_PHONE21.Text = ""
        txtPhone2Date1.Text = ""
        txtD_SSN1.Text = ""
        txtD_DOB1.Text = ""
        txtSubPrimeDate11.Text = ""
        txtSubPrimeDate21.Text = ""
        txtSubSearchDate11.Text = ""
        txtSubSearchDate21.Text = ""
        txtESearchDate11.Text = ""
        txtESearchDate21.Text = ""
        txtESearchDate31.Text = ""
        txtESearchDate41.Text = ""
        txtEResultsDate11.Text = ""
        txtEResultsDate21.Text = ""
        txtEResultsDate31.Text = ""
        txtEResultsDate41.Text = ""
        txtD_EMAIL1.Text = ""
        txtD_GENDER1.Text = ""
        txtD_DL1.Text = ""
        txtD_DL_STATE1.Text = ""
        txtScore11.Text = ""
        txtScore21.Text = ""
        txtAKA1.Text = ""
        txtUserDefinedD11.Text = ""
        txtUserDefinedD12.Text = ""
        txtUserDefinedD13.Text = ""
        txtUserDefinedD14.Text = ""
        txtUserDefinedD15.Text = ""
        txtUserDefinedD16.Text = ""
        txtUserDefinedD17.Text = ""
        txtUserDefinedD18.Text = ""
        txtUserDefinedD19.Text = ""
        txtUserDefinedD110.Text = ""
        txtD_SPOUSE_NAME1.Text = ""
        txtD_SPOUSE_SSN1.Text = ""
        txtD_SPOUSE_DOB1.Text = ""
        txtD_SPOUSE_DL1.Text = ""
        txtD_SPOUSE_DL_STATE1.Text = ""
        txtENAME1.Text = ""
        txtEADDRESS1.Text = ""
        txtEPHONE1.Text = ""
        txtEDATE1.Text = ""
        txtEContact_Name1.Text = ""
        txtBANKNAME11.Text = ""
        txtBADDRESS11.Text = ""
        txtBankPhone11.Text = ""
        txtROUTINGNUMBER11.Text = ""
        txtACCOUNT11.Text = ""
        txtBANKDATE11.Text = ""
        txtBANKNAME21.Text = ""
        txtBADDRESS21.Text = ""
        txtBankPhone21.Text = ""
        txtROUTINGNUMBER21.Text = ""
        txtACCOUNT21.Text = ""
        txtBANKDATE21.Text = ""
        txtASSETS11.Text = ""
        txtASSETSDATE11.Text = ""
        txtASSETS21.Text = ""
        txtASSETSDATE21.Text = ""
        txtOTHER11.Text = ""
        txtOTHER21.Text = ""
        txtOTHER31.Text = ""
        txtOTHER41.Text = ""
        txtOtherDate11.Text = ""
        txtOtherDate21.Text = ""
        txtOtherDate31.Text = ""
        txtOtherDate41.Text = ""
        txtDebtorRemarks1.Text = ""
        chkDead_End1.Checked = False
        chkDoEmployment11.Checked = False
        chkDoEmployment21.Checked = False
        chkDoEmployment31.Checked = False
        chkDoEmployment41.Checked = False
        chkDoSubPrime11.Checked = False
        chkDoSubPrime21.Checked = False
        chkSSI1.Checked = False
        chkDoNotCall1.Checked = False
        chkSkiptrace_Needed1.Checked = False
        txtSkiptrace_Date1.Text = ""
        chkSearch02_Needed1.Checked = False
        txtSearch02_Date1.Text = ""
        chkSearch03_Needed1.Checked = False
        txtSearch03_Date1.Text = ""
        chkSearch04_Needed1.Checked = False
        txtSearch04_Date1.Text = ""
        chkSearch05_Needed1.Checked = False
        txtSearch05_Date1.Text = ""
        chkSearch06_Needed1.Checked = False
        txtSearch06_Date1.Text = ""
        chkSearch07_Needed1.Checked = False
        txtSearch07_Date1.Text = ""
        chkSearch08_Needed1.Checked = False
        txtSearch08_Date1.Text = ""
        chkSearch09_Needed1.Checked = False
        txtSearch09_Date1.Text = ""
        chkSearch10_Needed1.Checked = False
        txtSearch10_Date1.Text = ""
        chkSearch11_Needed1.Checked = False
        txtSearch11_Date1.Text = ""
        chkSearch12_Needed1.Checked = False
        txtSearch12_Date1.Text = ""
        chkSearch13_Needed1.Checked = False
        txtSearch13_Date1.Text = ""
        chkSearch14_Needed1.Checked = False
        txtSearch14_Date1.Text = ""
        chkSearch15_Needed1.Checked = False
        txtSearch15_Date1.Text = ""
        chkActivePayment1.Checked = False
        chkActiveExecution1.Checked = False
        chkPossExecution1.Checked = False
        chkIsJudgment1.Checked = False
        chkIsCollection1.Checked = False
        ' The last-result list keeps its items; only the shown text is emptied.
        cboLastResult1.Text = ""
        txtNewNotes1.Text = ""
        lblAge1.Text = ""
        ' The fields become editable again, since a debtor held by another user had left them
        ' read-only.
        txtD_LAST_NAME1.ReadOnly = False
        txtD_FIRST_NAME1.ReadOnly = False
        txtD_MAILNAME1.ReadOnly = False
        txtD_ADDRESS1.ReadOnly = False
        txtD_CITY1.ReadOnly = False
        txtD_State1.ReadOnly = False
        txtD_Zip1.ReadOnly = False
        txtAddress_Date1.ReadOnly = False
        txtAddress_Verified_Date1.ReadOnly = False
        txtLandlor1.ReadOnly = False
        txtLandlor_Date1.ReadOnly = False
        txtCountyResidence1.ReadOnly = False
        txtD_PHONE11.ReadOnly = False
        txtPhone1Date1.ReadOnly = False
        txtD_PHONE21.ReadOnly = False
        txtPhone2Date1.ReadOnly = False
        txtD_SSN1.ReadOnly = False
        txtD_DOB1.ReadOnly = False
        txtSubPrimeDate11.ReadOnly = False
        txtSubPrimeDate21.ReadOnly = False
        txtSubSearchDate11.ReadOnly = False
        txtSubSearchDate21.ReadOnly = False
        txtESearchDate11.ReadOnly = False
        txtESearchDate21.ReadOnly = False
        txtESearchDate31.ReadOnly = False
        txtESearchDate41.ReadOnly = False
        txtD_EMAIL1.ReadOnly = False
        txtD_GENDER1.ReadOnly = False
        txtD_DL1.ReadOnly = False
        txtD_DL_STATE1.ReadOnly = False
        txtScore11.ReadOnly = False
        txtScore21.ReadOnly = False
        txtAKA1.ReadOnly = False
        txtD_SPOUSE_NAME1.ReadOnly = False
        txtD_SPOUSE_SSN1.ReadOnly = False
        txtD_SPOUSE_DOB1.ReadOnly = False
        txtD_SPOUSE_DL1.ReadOnly = False
        txtD_SPOUSE_DL_STATE1.ReadOnly = False
        txtENAME1.ReadOnly = False
        txtEADDRESS1.ReadOnly = False
        txtEPHONE1.ReadOnly = False
        txtEDATE1.ReadOnly = False
        txtEContact_Name1.ReadOnly = False
        txtBANKNAME11.ReadOnly = False
        txtBADDRESS11.ReadOnly = False
        txtBankPhone11.ReadOnly = False
        txtROUTINGNUMBER11.ReadOnly = False
        txtACCOUNT11.ReadOnly = False
        txtBANKDATE11.ReadOnly = False
        txtBANKNAME21.ReadOnly = False
        txtBADDRESS21.ReadOnly = False
        txtBankPhone21.ReadOnly = False
        txtROUTINGNUMBER21.ReadOnly = False
        txtACCOUNT21.ReadOnly = False
        txtBANKDATE21.ReadOnly = False
        txtASSETS11.ReadOnly = False
        txtASSETS21.ReadOnly = False
        txtASSETSDATE11.ReadOnly = False
        txtASSETSDATE21.ReadOnly = False
        txtOTHER11.ReadOnly = False
        txtOTHER21.ReadOnly = False
        txtOTHER31.ReadOnly = False
        txtOTHER41.ReadOnly = False
        txtOtherDate11.ReadOnly = False
        txtOtherDate21.ReadOnly = False
        txtOtherDate31.ReadOnly = False
        txtOtherDate41.ReadOnly = False
        txtSkiptrace_Date1.ReadOnly = False
        txtSearch02_Date1.ReadOnly = False
        txtSearch03_Date1.ReadOnly = False
        txtSearch04_Date1.ReadOnly = False
        txtSearch05_Date1.ReadOnly = False
        txtSearch06_Date1.ReadOnly = False
        txtSearch07_Date1.ReadOnly = False
        txtSearch08_Date1.ReadOnly = False
        txtSearch09_Date1.ReadOnly = False
        txtSearch10_Date1.ReadOnly = False
        txtSearch11_Date1.ReadOnly = False
        txtSearch12_Date1.ReadOnly = False
        txtSearch13_Date1.ReadOnly = False
        txtSearch14_Date1.ReadOnly = False
        txtSearch15_Date1.ReadOnly = False
        txtLetterName1.ReadOnly = False
        txtNewNotes1.ReadOnly = False
        txtUserDefinedD11.ReadOnly = False
        txtUserDefinedD12.ReadOnly = False
        txtUserDefinedD13.ReadOnly = False
        txtUserDefinedD14.ReadOnly = False
        txtUserDefinedD15.ReadOnly = False
        txtUserDefinedD16.ReadOnly = False
        txtUserDefinedD17.ReadOnly = False
        txtUserDefinedD18.ReadOnly = False
        txtUserDefinedD19.ReadOnly = False
        txtUserDefinedD110.ReadOnly = False
        ' Remarks stay read-only even in a cleared slot. Text reaches them through the new-note
        ' box, which CheckDebtor1 moves into the remarks before a save.
        txtDebtorRemarks1.ReadOnly = True
        ' The slot's caption and its panel are hidden until a debtor is loaded.
        lblDebtor1.Text = ""
        pnlD1.Visible = False
        ' The address boxes take the colour of txtBackColor, which serves as the form's reference
        ' colour, undoing any highlight set while a debtor was shown.
        txtD_ADDRESS1.BackColor = txtBackColor.BackColor
        txtD_CITY1.BackColor = txtBackColor.BackColor
        txtD_State1.BackColor = txtBackColor.BackColor
        txtD_Zip1.BackColor = txtBackColor.BackColor
        ' With an empty baseline, the first save of the slot always writes an address history row.
        ' Even blank boxes join to ", , , ", which differs from "".
        m_strHistoryAddressD1 = ""
        m_strDebtor1Notes = ""
        m_strDebtor1LastNameChanged = ""
        m_strDebtor1FirstNameChanged = ""
        ' Clearing the holder and the lock flag lets SaveDebtor1 write the slot, since it exits
        ' while m_shoIsLockedD1 = 1.
        m_strWhoOpenedD1 = ""
        m_shoIsLockedD1 = 0
        ' The new-debtor and changed flags start at 0. SaveDebtor1 sets m_shoDebtor1New to 1 once
        ' it creates a debtor.
        m_shoDebtor1New = 0
        m_shoDebtor1Changed = 0
    End Sub

    ''' <summary>
    ''' Blanks every debtor 2 field PopulateDebtor2 fills, makes the fields editable again (a
    ''' debtor locked by another user left them read-only) and resets the baselines the save
    ''' compares against.
    ''' </summary>
    Private Sub ClearDebtor2()
        ' The empty ID box makes SaveDebtor2 create a new debtor, as with slot 1.
        txtIdNumber2.Text = ""
        chkActiveDebtor2.Checked = False
        chkMarkDebtor2.Checked = False
        chkUpLowD2.Checked = False
        txtD_LAST_NAME2.Text = ""
        txtD_FIRST_NAME2.Text = ""
        txtD_MAILNAME2.Text = ""
        txtD_ADDRESS2.Text = ""
        txtD_CITY2.Text = ""
        txtD_State2.Text = ""
        txtD_Zip2.Text = ""
        txtAddress_Date2.Text = ""
        txtAddress_Verified_Date2.Text = ""
        chkVerifiedAddress2.Checked = False
        txtLandlor2.Text = ""
        txtLandlor_Date2.Text = ""
        txtCountyResidence2.Text = ""
        txtD_PHONE12.Text = ""
        txtPhone1Date2.Text = ""
        txtD_PHONE22.Text = ""
        txtPhone2Date2.Text = ""
        txtD_SSN2.Text = ""
        txtD_DOB2.Text = ""
        txtSubPrimeDate12.Text = ""
        txtSubPrimeDate22.Text = ""
        txtSubSearchDate12.Text = ""
        txtSubSearchDate22.Text = ""
        txtESearchDate12.Text = ""
        txtESearchDate22.Text = ""
        txtESearchDate32.Text = ""
        txtESearchDate42.Text = ""
        txtEResultsDate12.Text = ""
        txtEResultsDate22.Text = ""
        txtEResultsDate32.Text = ""
        txtEResultsDate42.Text = ""
        txtD_EMAIL2.Text = ""
        txtD_GENDER2.Text = ""
        txtD_DL2.Text = ""
        txtD_DL_STATE2.Text = ""
        txtScore12.Text = ""
        txtScore22.Text = ""
        txtAKA2.Text = ""
        txtUserDefinedD21.Text = ""
        txtUserDefinedD22.Text = ""
        txtUserDefinedD23.Text = ""
        txtUserDefinedD24.Text = ""
        txtUserDefinedD25.Text = ""
        txtUserDefinedD26.Text = ""
        txtUserDefinedD27.Text = ""
        txtUserDefinedD28.Text = ""
        txtUserDefinedD29.Text = ""
        txtUserDefinedD210.Text = ""
        txtD_SPOUSE_NAME2.Text = ""
        txtD_SPOUSE_SSN2.Text = ""
        txtD_SPOUSE_DOB2.Text = ""
        txtD_SPOUSE_DL2.Text = ""
        txtD_SPOUSE_DL_STATE2.Text = ""
        txtENAME2.Text = ""
        txtEADDRESS2.Text = ""
        txtEPHONE2.Text = ""
        txtEDATE2.Text = ""
        txtEContact_Name2.Text = ""
        txtBANKNAME12.Text = ""
        txtBADDRESS12.Text = ""
        txtBankPhone12.Text = ""
        txtROUTINGNUMBER12.Text = ""
        txtACCOUNT12.Text = ""
        txtBANKDATE12.Text = ""
        txtBANKNAME22.Text = ""
        txtBADDRESS22.Text = ""
        txtBankPhone22.Text = ""
        txtROUTINGNUMBER22.Text = ""
        txtACCOUNT22.Text = ""
        txtBANKDATE22.Text = ""
        txtASSETS12.Text = ""
        txtASSETSDATE12.Text = ""
        txtASSETS22.Text = ""
        txtASSETSDATE22.Text = ""
        txtOTHER12.Text = ""
        txtOTHER22.Text = ""
        txtOTHER32.Text = ""
        txtOTHER42.Text = ""
        txtOtherDate12.Text = ""
        txtOtherDate22.Text = ""
        txtOtherDate32.Text = ""
        txtOtherDate42.Text = ""
        txtDebtorRemarks2.Text = ""
        chkDead_End2.Checked = False
        chkDoEmployment12.Checked = False
        chkDoEmployment22.Checked = False
        chkDoEmployment32.Checked = False
        chkDoEmployment42.Checked = False
        chkDoSubPrime12.Checked = False
        chkDoSubPrime22.Checked = False
        chkSSI2.Checked = False
        chkDoNotCall2.Checked = False
        chkSkiptrace_Needed2.Checked = False
        txtSkiptrace_Date2.Text = ""
        chkSearch02_Needed2.Checked = False
        txtSearch02_Date2.Text = ""
        chkSearch03_Needed2.Checked = False
        txtSearch03_Date2.Text = ""
        chkSearch04_Needed2.Checked = False
        txtSearch04_Date2.Text = ""
        chkSearch05_Needed2.Checked = False
        txtSearch05_Date2.Text = ""
        chkSearch06_Needed2.Checked = False
        txtSearch06_Date2.Text = ""
        chkSearch07_Needed2.Checked = False
        txtSearch07_Date2.Text = ""
        chkSearch08_Needed2.Checked = False
        txtSearch08_Date2.Text = ""
        chkSearch09_Needed2.Checked = False
        txtSearch09_Date2.Text = ""
        chkSearch10_Needed2.Checked = False
        txtSearch10_Date2.Text = ""
        chkSearch11_Needed2.Checked = False
        txtSearch11_Date2.Text = ""
        chkSearch12_Needed2.Checked = False
        txtSearch12_Date2.Text = ""
        chkSearch13_Needed2.Checked = False
        txtSearch13_Date2.Text = ""
        chkSearch14_Needed2.Checked = False
        txtSearch14_Date2.Text = ""
        chkSearch15_Needed2.Checked = False
        txtSearch15_Date2.Text = ""
        chkActivePayment2.Checked = False
        chkActiveExecution2.Checked = False
        chkPossExecution2.Checked = False
        chkIsJudgment2.Checked = False
        chkIsCollection2.Checked = False
        cboLastResult2.Text = ""
        txtNewNotes2.Text = ""
        lblAge2.Text = ""
        txtD_LAST_NAME2.ReadOnly = False
        txtD_FIRST_NAME2.ReadOnly = False
        txtD_MAILNAME2.ReadOnly = False
        txtD_ADDRESS2.ReadOnly = False
        txtD_CITY2.ReadOnly = False
        txtD_State2.ReadOnly = False
        txtD_Zip2.ReadOnly = False
        txtAddress_Date2.ReadOnly = False
        txtAddress_Verified_Date2.ReadOnly = False
        txtLandlor2.ReadOnly = False
        txtLandlor_Date2.ReadOnly = False
        txtCountyResidence2.ReadOnly = False
        txtD_PHONE12.ReadOnly = False
        txtPhone1Date2.ReadOnly = False
        txtD_PHONE22.ReadOnly = False
        txtPhone2Date2.ReadOnly = False
        txtD_SSN2.ReadOnly = False
        txtD_DOB2.ReadOnly = False
        txtSubPrimeDate12.ReadOnly = False
        txtSubPrimeDate22.ReadOnly = False
        txtSubSearchDate12.ReadOnly = False
        txtSubSearchDate22.ReadOnly = False
        txtESearchDate12.ReadOnly = False
        txtESearchDate22.ReadOnly = False
        txtESearchDate32.ReadOnly = False
        txtESearchDate42.ReadOnly = False
        txtD_EMAIL2.ReadOnly = False
        txtD_GENDER2.ReadOnly = False
        txtD_DL2.ReadOnly = False
        txtD_DL_STATE2.ReadOnly = False
        txtScore12.ReadOnly = False
        txtScore22.ReadOnly = False
        txtAKA2.ReadOnly = False
        txtD_SPOUSE_NAME2.ReadOnly = False
        txtD_SPOUSE_SSN2.ReadOnly = False
        txtD_SPOUSE_DOB2.ReadOnly = False
        txtD_SPOUSE_DL2.ReadOnly = False
        txtD_SPOUSE_DL_STATE2.ReadOnly = False
        txtENAME2.ReadOnly = False
        txtEADDRESS2.ReadOnly = False
        txtEPHONE2.ReadOnly = False
        txtEDATE2.ReadOnly = False
        txtEContact_Name2.ReadOnly = False
        txtBANKNAME12.ReadOnly = False
        txtBankPhone12.ReadOnly = False
        txtBADDRESS12.ReadOnly = False
        txtROUTINGNUMBER12.ReadOnly = False
        txtACCOUNT12.ReadOnly = False
        txtBANKDATE12.ReadOnly = False
        txtBANKNAME22.ReadOnly = False
        txtBankPhone22.ReadOnly = False
        txtBADDRESS22.ReadOnly = False
        txtROUTINGNUMBER22.ReadOnly = False
        txtACCOUNT22.ReadOnly = False
        txtBANKDATE22.ReadOnly = False
        txtASSETS12.ReadOnly = False
        txtASSETS22.ReadOnly = False
        txtASSETSDATE12.ReadOnly = False
        txtASSETSDATE22.ReadOnly = False
        txtOTHER12.ReadOnly = False
        txtOTHER22.ReadOnly = False
        txtOTHER32.ReadOnly = False
        txtOTHER42.ReadOnly = False
        txtOtherDate12.ReadOnly = False
        txtOtherDate22.ReadOnly = False
        txtOtherDate32.ReadOnly = False
        txtOtherDate42.ReadOnly = False
        txtSkiptrace_Date2.ReadOnly = False
        txtSearch02_Date2.ReadOnly = False
        txtSearch03_Date2.ReadOnly = False
        txtSearch04_Date2.ReadOnly = False
        txtSearch05_Date2.ReadOnly = False
        txtSearch06_Date2.ReadOnly = False
        txtSearch07_Date2.ReadOnly = False
        txtSearch08_Date2.ReadOnly = False
        txtSearch09_Date2.ReadOnly = False
        txtSearch10_Date2.ReadOnly = False
        txtSearch11_Date2.ReadOnly = False
        txtSearch12_Date2.ReadOnly = False
        txtSearch13_Date2.ReadOnly = False
        txtSearch14_Date2.ReadOnly = False
        txtSearch15_Date2.ReadOnly = False
        txtNewNotes2.ReadOnly = False
        txtUserDefinedD21.ReadOnly = False
        txtUserDefinedD22.ReadOnly = False
        txtUserDefinedD23.ReadOnly = False
        txtUserDefinedD24.ReadOnly = False
        txtUserDefinedD25.ReadOnly = False
        txtUserDefinedD26.ReadOnly = False
        txtUserDefinedD27.ReadOnly = False
        txtUserDefinedD28.ReadOnly = False
        txtUserDefinedD29.ReadOnly = False
        txtUserDefinedD210.ReadOnly = False
        ' Remarks stay read-only, as in slot 1; new notes reach them through CheckDebtor2.
        txtDebtorRemarks2.ReadOnly = True
        lblDebtor2.Text = ""
        PnlD2.Visible = False
        txtD_ADDRESS2.BackColor = txtBackColor.BackColor
        txtD_CITY2.BackColor = txtBackColor.BackColor
        txtD_State2.BackColor = txtBackColor.BackColor
        txtD_Zip2.BackColor = txtBackColor.BackColor
        ' The address baseline is emptied, so the slot's first save logs an address history row.
        m_strHistoryAddressD2 = ""
        m_strDebtor2Notes = ""
        m_strDebtor2LastNameChanged = ""
        m_strDebtor2FirstNameChanged = ""
        m_strWhoOpenedD2 = ""
        m_shoIsLockedD2 = 0
        ' m_shoIsLockedD2 is back to 0, so SaveDebtor2 may write the slot again.
        m_shoDebtor2New = 0
        m_shoDebtor2Changed = 0
    End Sub

    ''' <summary>
    ''' Writes debtor 1. CheckDebtor1 runs first and has already moved a new note into the
    ''' remarks. A slot without an ID is a new debtor: it gets a new ID, its Debtors row and the
    ''' DebtorIndex row that ties it to the account, and joins the debtor list. Before the update the
    ''' row is copied to DebtorsH (local database); a changed address or changed remarks go to
    ''' HistoryD, and for online use the ID is queued in RPSyncD. Nothing is written while another
    ''' user holds the debtor.
    ''' </summary>
    Private Sub SaveDebtor1()
        Dim strSQL As String
        Dim lstValues As New List(Of Object)
        Dim strNewAddress As String
        Dim strName As String
        ' Taken once in UTC for the HistoryDate stamp. The HistoryD rows below use local Now() as
        ' text instead, so the two times differ by the machine's offset from UTC.
        Dim datHistoryDate As Date = DateTime.UtcNow

        ' A debtor held by another user is never written, and neither history nor the sync queue
        ' is touched.
        If m_shoIsLockedD1 = 1 Then Exit Sub

        ' The online databases need a live connection. The timer is paused during the check, as in
        ' PopulateCreditor1.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                ' Panel8 is hidden and the save is dropped. The edits stay on the screen, and
                ' m_shoDebtor1Changed keeps its value.
                Panel8.Visible = False
                Exit Sub
            End If
            ' Turned on again only when the check found a connection.
            TimerInternet.Enabled = True
        End If
        ' The wait cursor is set only after the early exits, which therefore leave the cursor
        ' alone.
        Cursor.Current = Cursors.WaitCursor

        ' Picks up an ID shown in the box when the field is still empty, so an existing debtor is
        ' updated rather than added twice.
        If m_strDebtor1ID = "" Then m_strDebtor1ID = txtIdNumber1.Text
        ' Still empty means a new debtor: it is inserted first, and then the shared UPDATE below
        ' fills every other column.
        If m_strDebtor1ID = "" Then
            ' NewIDNumber leaves the new ID in m_strNewIDNumber, which is read on the next line.
            NewIDNumber()
            m_strDebtor1ID = m_strNewIDNumber
            ' Only the key, the active flag and OnlineID are inserted. The UPDATE below fills the
            ' rest, so new and existing debtors share one write path.
            If Not ExecuteCommandDebt("INSERT INTO Debtors (IDNumber, Active_Debtor, OnlineID) VALUES (?, ?, ?)",
                                      m_strDebtor1ID, True, p_strOnlineID(p_shoDataBase)) Then Exit Sub
            ' The DebtorIndex row ties the new debtor to this account. PopulateDebtorList finds
            ' the account's debtors through this table.
            If Not ExecuteCommandDebt("INSERT INTO DebtorIndex (AccountNumber, IDNumber, OnlineID) VALUES (?, ?, ?)",
                                      m_strAccountNumber, m_strDebtor1ID, p_strOnlineID(p_shoDataBase)) Then Exit Sub
            ' Showing the new ID means a later save finds it in the box and updates rather than
            ' inserting again.
            txtIdNumber1.Text = m_strDebtor1ID
            ' Records that the debtor was created in this save.
            m_shoDebtor1New = 1
            strName = Trim(txtD_LAST_NAME1.Text)
            If Trim(txtD_FIRST_NAME1.Text) > "" Then strName = strName & ", " & Trim(txtD_FIRST_NAME1.Text)
            ' The item has the same form PopulateDebtorList builds. Example: "Doe, Jane" plus 100
            ' spaces plus "#" plus the ID. The spaces push the ID out of view, and the text after
            ' the last "#" gives the ID back.
            lstDebtorList.Items.Add(strName & Space(100) & "#" & m_strDebtor1ID)
        Else
            ' Values in placeholder order: the stamp, then the ID, and AddOnlineFilter adds
            ' OnlineID last.
            lstValues.Add(datHistoryDate)
            lstValues.Add(m_strDebtor1ID)
            ' The stamp is written before the row is copied below, so the DebtorsH copy carries
            ' the time of this save along with the values as they stood before the update.
            strSQL = "UPDATE Debtors SET HistoryDate = ? WHERE IDNumber = ?"
            AddOnlineFilter(strSQL, lstValues)
            If Not ExecuteCommandDebt(strSQL, lstValues.ToArray()) Then Exit Sub
            ' DebtorsH is filled only on the local database. The online databases get the stamp
            ' but no copy.
            If p_shoDataBase = 1 Then
                ' SELECT Debtors.* copies every column in table order, so DebtorsH must have the
                ' same columns in the same order as Debtors. The copy is matched on IDNumber
                ' alone.
                If Not ExecuteCommandDebt("INSERT INTO DebtorsH SELECT Debtors.* FROM Debtors WHERE IDNumber = ?", m_strDebtor1ID) Then Exit Sub
            End If
        End If

        ' The list still holds the stamp statement's values, and it must be emptied before the big
        ' UPDATE's values are added.
        lstValues.Clear()
        ' Each clause below is paired on the same line with the value it binds. Adding, removing
        ' or reordering a column means changing the text and the value together, or every later
        ' value lands in the wrong column.
        strSQL = "UPDATE Debtors SET Active_Debtor = ?"
        lstValues.Add(chkActiveDebtor1.Checked)
        ' Check boxes are bound as Booleans, and text boxes as trimmed strings, including date and
        ' number fields.
        strSQL = strSQL & ", Marked = ?" : lstValues.Add(chkMarkDebtor1.Checked)
        strSQL = strSQL & ", UpLow = ?" : lstValues.Add(chkUpLowD1.Checked)
        strSQL = strSQL & ", D_LAST_NAME = ?" : lstValues.Add(Trim(txtD_LAST_NAME1.Text))
        strSQL = strSQL & ", D_FIRST_NAME = ?" : lstValues.Add(Trim(txtD_FIRST_NAME1.Text))
        strSQL = strSQL & ", D_MAILNAME = ?" : lstValues.Add(Trim(txtD_MAILNAME1.Text))
        strSQL = strSQL & ", D_ADDRESS = ?" : lstValues.Add(Trim(txtD_ADDRESS1.Text))
        strSQL = strSQL & ", D_CITY = ?" : lstValues.Add(Trim(txtD_CITY1.Text))
        strSQL = strSQL & ", D_State = ?" : lstValues.Add(Trim(txtD_State1.Text))
        strSQL = strSQL & ", D_Zip = ?" : lstValues.Add(Trim(txtD_Zip1.Text))
        strSQL = strSQL & ", Address_Date = ?" : lstValues.Add(Trim(txtAddress_Date1.Text))
        strSQL = strSQL & ", Address_Verified_Date = ?" : lstValues.Add(Trim(txtAddress_Verified_Date1.Text))
        ' VerifiedAddress comes from the check box, while the two address dates beside it are
        ' stored as the text typed.
        strSQL = strSQL & ", VerifiedAddress = ?" : lstValues.Add(chkVerifiedAddress1.Checked)
        strSQL = strSQL & ", Landlord = ?" : lstValues.Add(Trim(txtLandlor1.Text))
        strSQL = strSQL & ", Landlord_Date = ?" : lstValues.Add(Trim(txtLandlor_Date1.Text))
        strSQL = strSQL & ", CountyResidence = ?" : lstValues.Add(Trim(txtCountyResidence1.Text))
        strSQL = strSQL & ", D_PHONE1 = ?" : lstValues.Add(Trim(txtD_PHONE11.Text))
        strSQL = strSQL & ", Phone1Date = ?" : lstValues.Add(Trim(txtPhone1Date1.Text))
        strSQL = strSQL & ", D_PHONE2 = ?" : lstValues.Add(Trim(txtD_PHONE21.Text))
        strSQL = strSQL & ", Phone2Date = ?" : lstValues.Add(Trim(txtPhone2Date1.Text))
        strSQL = strSQL & ", D_SSN = ?" : lstValues.Add(Trim(txtD_SSN1.Text))
        strSQL = strSQL & ", D_DOB = ?" : lstValues.Add(Trim(txtD_DOB1.Text))
        strSQL = strSQL & ", SubPrimeDate = ?" : lstValues.Add(Trim(txtSubPrimeDate11.Text))
        strSQL = strSQL & ", SubPrimeDate2 = ?" : lstValues.Add(Trim(txtSubPrimeDate21.Text))
        strSQL = strSQL & ", SubSearchDate = ?" : lstValues.Add(Trim(txtSubSearchDate11.Text))
        strSQL = strSQL & ", SubSearchDate2 = ?" : lstValues.Add(Trim(txtSubSearchDate21.Text))
        strSQL = strSQL & ", ESearchDate1 = ?" : lstValues.Add(Trim(txtESearchDate11.Text))
        strSQL = strSQL & ", ESearchDate2 = ?" : lstValues.Add(Trim(txtESearchDate21.Text))
        strSQL = strSQL & ", ESearchDate3 = ?" : lstValues.Add(Trim(txtESearchDate31.Text))
        strSQL = strSQL & ", ESearchDate4 = ?" : lstValues.Add(Trim(txtESearchDate41.Text))
        strSQL = strSQL & ", EResultsDate1 = ?" : lstValues.Add(Trim(txtEResultsDate11.Text))
        strSQL = strSQL & ", EResultsDate2 = ?" : lstValues.Add(Trim(txtEResultsDate21.Text))
        strSQL = strSQL & ", EResultsDate3 = ?" : lstValues.Add(Trim(txtEResultsDate31.Text))
        strSQL = strSQL & ", EResultsDate4 = ?" : lstValues.Add(Trim(txtEResultsDate41.Text))
        strSQL = strSQL & ", D_EMAIL = ?" : lstValues.Add(Trim(txtD_EMAIL1.Text))
        strSQL = strSQL & ", D_GENDER = ?" : lstValues.Add(Trim(txtD_GENDER1.Text))
        strSQL = strSQL & ", D_DL = ?" : lstValues.Add(Trim(txtD_DL1.Text))
        strSQL = strSQL & ", D_DL_STATE = ?" : lstValues.Add(Trim(txtD_DL_STATE1.Text))
        strSQL = strSQL & ", Score1 = ?" : lstValues.Add(Trim(txtScore11.Text))
        strSQL = strSQL & ", Score2 = ?" : lstValues.Add(Trim(txtScore21.Text))
        strSQL = strSQL & ", AKA = ?" : lstValues.Add(Trim(txtAKA1.Text))
        strSQL = strSQL & ", UserDefinedD1 = ?" : lstValues.Add(Trim(txtUserDefinedD11.Text))
        strSQL = strSQL & ", UserDefinedD2 = ?" : lstValues.Add(Trim(txtUserDefinedD12.Text))
        strSQL = strSQL & ", UserDefinedD3 = ?" : lstValues.Add(Trim(txtUserDefinedD13.Text))
        strSQL = strSQL & ", UserDefinedD4 = ?" : lstValues.Add(Trim(txtUserDefinedD14.Text))
        strSQL = strSQL & ", UserDefinedD5 = ?" : lstValues.Add(Trim(txtUserDefinedD15.Text))
        strSQL = strSQL & ", UserDefinedD6 = ?" : lstValues.Add(Trim(txtUserDefinedD16.Text))
        strSQL = strSQL & ", UserDefinedD7 = ?" : lstValues.Add(Trim(txtUserDefinedD17.Text))
        strSQL = strSQL & ", UserDefinedD8 = ?" : lstValues.Add(Trim(txtUserDefinedD18.Text))
        strSQL = strSQL & ", UserDefinedD9 = ?" : lstValues.Add(Trim(txtUserDefinedD19.Text))
        strSQL = strSQL & ", UserDefinedD10 = ?" : lstValues.Add(Trim(txtUserDefinedD110.Text))
        strSQL = strSQL & ", D_SPOUSE_NAME = ?" : lstValues.Add(Trim(txtD_SPOUSE_NAME1.Text))
        strSQL = strSQL & ", D_SPOUSE_SSN = ?" : lstValues.Add(Trim(txtD_SPOUSE_SSN1.Text))
        strSQL = strSQL & ", D_SPOUSE_DOB = ?" : lstValues.Add(Trim(txtD_SPOUSE_DOB1.Text))
        strSQL = strSQL & ", D_SPOUSE_DL = ?" : lstValues.Add(Trim(txtD_SPOUSE_DL1.Text))
        strSQL = strSQL & ", D_SPOUSE_DL_STATE = ?" : lstValues.Add(Trim(txtD_SPOUSE_DL_STATE1.Text))
        strSQL = strSQL & ", ENAME = ?" : lstValues.Add(Trim(txtENAME1.Text))
        strSQL = strSQL & ", EADDRESS = ?" : lstValues.Add(Trim(txtEADDRESS1.Text))
        strSQL = strSQL & ", EPHONE = ?" : lstValues.Add(Trim(txtEPHONE1.Text))
        strSQL = strSQL & ", EDATE = ?" : lstValues.Add(Trim(txtEDATE1.Text))
        strSQL = strSQL & ", EContact_Name = ?" : lstValues.Add(Trim(txtEContact_Name1.Text))
        strSQL = strSQL & ", BANKNAME = ?" : lstValues.Add(Trim(txtBANKNAME11.Text))
        strSQL = strSQL & ", BADDRESS = ?" : lstValues.Add(Trim(txtBADDRESS11.Text))
        strSQL = strSQL & ", BankPhone = ?" : lstValues.Add(Trim(txtBankPhone11.Text))
        strSQL = strSQL & ", ROUTINGNUMBER = ?" : lstValues.Add(Trim(txtROUTINGNUMBER11.Text))
        strSQL = strSQL & ", ACCOUNT = ?" : lstValues.Add(Trim(txtACCOUNT11.Text))
        strSQL = strSQL & ", BANKDATE = ?" : lstValues.Add(Trim(txtBANKDATE11.Text))
        strSQL = strSQL & ", BANKNAME2 = ?" : lstValues.Add(Trim(txtBANKNAME21.Text))
        strSQL = strSQL & ", BADDRESS2 = ?" : lstValues.Add(Trim(txtBADDRESS21.Text))
        strSQL = strSQL & ", BankPhone2 = ?" : lstValues.Add(Trim(txtBankPhone21.Text))
        strSQL = strSQL & ", ROUTINGNUMBER2 = ?" : lstValues.Add(Trim(txtROUTINGNUMBER21.Text))
        strSQL = strSQL & ", ACCOUNT2 = ?" : lstValues.Add(Trim(txtACCOUNT21.Text))
        strSQL = strSQL & ", BANKDATE2 = ?" : lstValues.Add(Trim(txtBANKDATE21.Text))
        strSQL = strSQL & ", ASSETS = ?" : lstValues.Add(Trim(txtASSETS11.Text))
        strSQL = strSQL & ", ASSETSDATE = ?" : lstValues.Add(Trim(txtASSETSDATE11.Text))
        strSQL = strSQL & ", ASSET2 = ?" : lstValues.Add(Trim(txtASSETS21.Text))
        strSQL = strSQL & ", ASSET2DATE = ?" : lstValues.Add(Trim(txtASSETSDATE21.Text))
        strSQL = strSQL & ", OTHER1 = ?" : lstValues.Add(Trim(txtOTHER11.Text))
        strSQL = strSQL & ", OTHER2 = ?" : lstValues.Add(Trim(txtOTHER21.Text))
        strSQL = strSQL & ", OTHER3 = ?" : lstValues.Add(Trim(txtOTHER31.Text))
        strSQL = strSQL & ", OTHER4 = ?" : lstValues.Add(Trim(txtOTHER41.Text))
        strSQL = strSQL & ", Other1Date = ?" : lstValues.Add(Trim(txtOtherDate11.Text))
        strSQL = strSQL & ", Other2Date = ?" : lstValues.Add(Trim(txtOtherDate21.Text))
        strSQL = strSQL & ", Other3Date = ?" : lstValues.Add(Trim(txtOtherDate31.Text))
        strSQL = strSQL & ", Other4Date = ?" : lstValues.Add(Trim(txtOtherDate41.Text))
        ' The remarks are saved as shown, and CheckDebtor1 has already appended any new note to
        ' them. The history row for changed remarks is written further down.
        strSQL = strSQL & ", Remarks = ?" : lstValues.Add(Trim(txtDebtorRemarks1.Text))
        strSQL = strSQL & ", Dead_End = ?" : lstValues.Add(chkDead_End1.Checked)
        strSQL = strSQL & ", DoEmployment1 = ?" : lstValues.Add(chkDoEmployment11.Checked)
        strSQL = strSQL & ", DoEmployment2 = ?" : lstValues.Add(chkDoEmployment21.Checked)
        strSQL = strSQL & ", DoEmployment3 = ?" : lstValues.Add(chkDoEmployment31.Checked)
        strSQL = strSQL & ", DoEmployment4 = ?" : lstValues.Add(chkDoEmployment41.Checked)
        strSQL = strSQL & ", DoSubPrime = ?" : lstValues.Add(chkDoSubPrime11.Checked)
        strSQL = strSQL & ", DoSubPrime2 = ?" : lstValues.Add(chkDoSubPrime21.Checked)
        strSQL = strSQL & ", SSI = ?" : lstValues.Add(chkSSI1.Checked)
        ' DoNotCall is stored as the text "1" or "0" rather than as a Boolean like the other
        ' flags.
        strSQL = strSQL & ", DoNotCall = ?" : lstValues.Add(IIf(chkDoNotCall1.Checked, "1", "0"))
        strSQL = strSQL & ", Skiptrace_Needed = ?" : lstValues.Add(chkSkiptrace_Needed1.Checked)
        strSQL = strSQL & ", Skiptrace_Date = ?" : lstValues.Add(Trim(txtSkiptrace_Date1.Text))
        strSQL = strSQL & ", Search02_Needed = ?" : lstValues.Add(chkSearch02_Needed1.Checked)
        strSQL = strSQL & ", Search02_Date = ?" : lstValues.Add(Trim(txtSearch02_Date1.Text))
        strSQL = strSQL & ", Search03_Needed = ?" : lstValues.Add(chkSearch03_Needed1.Checked)
        strSQL = strSQL & ", Search03_Date = ?" : lstValues.Add(Trim(txtSearch03_Date1.Text))
        strSQL = strSQL & ", Search04_Needed = ?" : lstValues.Add(chkSearch04_Needed1.Checked)
        strSQL = strSQL & ", Search04_Date = ?" : lstValues.Add(Trim(txtSearch04_Date1.Text))
        strSQL = strSQL & ", Search05_Needed = ?" : lstValues.Add(chkSearch05_Needed1.Checked)
        strSQL = strSQL & ", Search05_Date = ?" : lstValues.Add(Trim(txtSearch05_Date1.Text))
        strSQL = strSQL & ", Search06_Needed = ?" : lstValues.Add(chkSearch06_Needed1.Checked)
        strSQL = strSQL & ", Search06_Date = ?" : lstValues.Add(Trim(txtSearch06_Date1.Text))
        strSQL = strSQL & ", Search07_Needed = ?" : lstValues.Add(chkSearch07_Needed1.Checked)
        strSQL = strSQL & ", Search07_Date = ?" : lstValues.Add(Trim(txtSearch07_Date1.Text))
        strSQL = strSQL & ", Search08_Needed = ?" : lstValues.Add(chkSearch08_Needed1.Checked)
        strSQL = strSQL & ", Search08_Date = ?" : lstValues.Add(Trim(txtSearch08_Date1.Text))
        strSQL = strSQL & ", Search09_Needed = ?" : lstValues.Add(chkSearch09_Needed1.Checked)
        strSQL = strSQL & ", Search09_Date = ?" : lstValues.Add(Trim(txtSearch09_Date1.Text))
        strSQL = strSQL & ", Search10_Needed = ?" : lstValues.Add(chkSearch10_Needed1.Checked)
        strSQL = strSQL & ", Search10_Date = ?" : lstValues.Add(Trim(txtSearch10_Date1.Text))
        strSQL = strSQL & ", Search11_Needed = ?" : lstValues.Add(chkSearch11_Needed1.Checked)
        strSQL = strSQL & ", Search11_Date = ?" : lstValues.Add(Trim(txtSearch11_Date1.Text))
        strSQL = strSQL & ", Search12_Needed = ?" : lstValues.Add(chkSearch12_Needed1.Checked)
        strSQL = strSQL & ", Search12_Date = ?" : lstValues.Add(Trim(txtSearch12_Date1.Text))
        strSQL = strSQL & ", Search13_Needed = ?" : lstValues.Add(chkSearch13_Needed1.Checked)
        strSQL = strSQL & ", Search13_Date = ?" : lstValues.Add(Trim(txtSearch13_Date1.Text))
        strSQL = strSQL & ", Search14_Needed = ?" : lstValues.Add(chkSearch14_Needed1.Checked)
        strSQL = strSQL & ", Search14_Date = ?" : lstValues.Add(Trim(txtSearch14_Date1.Text))
        strSQL = strSQL & ", Search15_Needed = ?" : lstValues.Add(chkSearch15_Needed1.Checked)
        strSQL = strSQL & ", Search15_Date = ?" : lstValues.Add(Trim(txtSearch15_Date1.Text))
        strSQL = strSQL & ", Active_Payment = ?" : lstValues.Add(chkActivePayment1.Checked)
        strSQL = strSQL & ", Active_Execution = ?" : lstValues.Add(chkActiveExecution1.Checked)
        strSQL = strSQL & ", Poss_Execution = ?" : lstValues.Add(chkPossExecution1.Checked)
        strSQL = strSQL & ", Judgment = ?" : lstValues.Add(chkIsJudgment1.Checked)
        strSQL = strSQL & ", Collection = ?" : lstValues.Add(chkIsCollection1.Checked)
        ' The combo's text is saved, so a typed result that is not in the list is stored too.
        strSQL = strSQL & ", LastResult = ?" : lstValues.Add(Trim(cboLastResult1.Text))
        ' Saving releases the debtor: WhoOpened is written as an empty literal, which takes no
        ' placeholder and so no value in the list.
        strSQL = strSQL & ", WhoOpened = ''"
        ' The ID condition closes the statement. AddOnlineFilter then appends OnlineID after it.
        strSQL = strSQL & " WHERE IDNumber = ?"
        ' The ID is added after all the SET values, matching the position of its "?".
        lstValues.Add(m_strDebtor1ID)
        ' Adds "AND OnlineID = ?" and its value on the online databases.
        AddOnlineFilter(strSQL, lstValues)
        ' If the update fails, no history or sync rows are written and the changed flag stays set.
        If Not ExecuteCommandDebt(strSQL, lstValues.ToArray()) Then Exit Sub

        ' Built the same way as the baseline, from untrimmed box text joined with ", ". Example:
        ' "5 Elm Rd", "Dover", "DE", "19901" gives "5 Elm Rd, Dover, DE, 19901".
        strNewAddress = txtD_ADDRESS1.Text & ", " & txtD_CITY1.Text
        strNewAddress = strNewAddress & ", " & txtD_State1.Text
        strNewAddress = strNewAddress & ", " & txtD_Zip1.Text
        ' Any difference from the baseline, even in spaces or case, counts as a new address and is
        ' logged.
        If m_strHistoryAddressD1 <> strNewAddress Then
            ' HistoryType "2" rows carry the address and no notes. The date is stored as the text
            ' of the local time, and NotesID records the user.
            If Not ExecuteCommandDebt("INSERT INTO HistoryD (IDNumber, NotesDate, NotesID, Address, HistoryType, OnlineID) VALUES (?, ?, ?, ?, ?, ?)",
                                      m_strDebtor1ID, CStr(Now()), m_strUserId, strNewAddress, "2", p_strOnlineID(p_shoDataBase)) Then Exit Sub
            ' Moving the baseline up means a second save without edits does not log the same
            ' address again.
            m_strHistoryAddressD1 = strNewAddress
        End If
        ' Compares the untrimmed remarks with the baseline, so a note moved into the remarks by
        ' CheckDebtor1 makes this true.
        If m_strDebtor1Notes <> txtDebtorRemarks1.Text Then
            ' HistoryType "1" rows carry the trimmed remarks as notes.
            If Not ExecuteCommandDebt("INSERT INTO HistoryD (IDNumber, NotesDate, NotesID, Notes, HistoryType, OnlineID) VALUES (?, ?, ?, ?, ?, ?)",
                                      m_strDebtor1ID, CStr(Now()), m_strUserId, Trim(txtDebtorRemarks1.Text), "1", p_strOnlineID(p_shoDataBase)) Then Exit Sub
            ' The new baseline is the untrimmed text, the same form the comparison above uses.
            m_strDebtor1Notes = txtDebtorRemarks1.Text
        End If

        ' The same condition as in LockRecordDebt: online use of the local database, or an online
        ' database.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' Deleting the untagged entry first keeps one pending RPSyncD entry for this debtor
            ' and company. Tagged entries stay.
            If Not ExecuteCommandDebt("DELETE FROM RPSyncD WHERE IDNumber = ? AND OnlineID = ? AND Tagged = ''",
                                      m_strDebtor1ID, p_strOnlineID(p_shoDataBase)) Then Exit Sub
            ' Queues the debtor's ID for syncing after every successful save.
            If Not ExecuteCommandDebt("INSERT INTO RPSyncD (IDNumber, OnlineID) VALUES (?, ?)",
                                      m_strDebtor1ID, p_strOnlineID(p_shoDataBase)) Then Exit Sub
        End If

        ' Moved up only after every statement succeeded, so a failed save keeps the old name
        ' baselines.
        m_strDebtor1LastNameChanged = Trim(txtD_LAST_NAME1.Text)
        m_strDebtor1FirstNameChanged = Trim(txtD_FIRST_NAME1.Text)
        ' Cleared last; any failure above exits first and leaves the debtor marked as changed.
        m_shoDebtor1Changed = 0
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes debtor 2. CheckDebtor2 runs first and has already moved a new note into the
    ''' remarks. A slot without an ID is a new debtor: it gets a new ID, its Debtors row and the
    ''' DebtorIndex row that ties it to the account, and joins the debtor list. Before the update the
    ''' row is copied to DebtorsH (local database); a changed address or changed remarks go to
    ''' HistoryD, and for online use the ID is queued in RPSyncD. Nothing is written while another
    ''' user holds the debtor.
    ''' </summary>
    Private Sub SaveDebtor2()
        Dim strSQL As String
        Dim lstValues As New List(Of Object)
        Dim strNewAddress As String
        Dim strName As String
        Dim datHistoryDate As Date = DateTime.UtcNow

        ' The same guard as slot 1: nothing is written while another user holds debtor 2.
        If m_shoIsLockedD2 = 1 Then Exit Sub

        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            TimerInternet.Enabled = True
        End If
        Cursor.Current = Cursors.WaitCursor

        ' Takes the shown ID when the field is empty, so an existing debtor is not inserted again.
        If m_strDebtor2ID = "" Then m_strDebtor2ID = txtIdNumber2.Text
        ' No ID means a new debtor, inserted with its key and then filled by the shared UPDATE, as
        ' for slot 1.
        If m_strDebtor2ID = "" Then
            NewIDNumber()
            m_strDebtor2ID = m_strNewIDNumber
            If Not ExecuteCommandDebt("INSERT INTO Debtors (IDNumber, Active_Debtor, OnlineID) VALUES (?, ?, ?)",
                                      m_strDebtor2ID, True, p_strOnlineID(p_shoDataBase)) Then Exit Sub
            If Not ExecuteCommandDebt("INSERT INTO DebtorIndex (AccountNumber, IDNumber, OnlineID) VALUES (?, ?, ?)",
                                      m_strAccountNumber, m_strDebtor2ID, p_strOnlineID(p_shoDataBase)) Then Exit Sub
            txtIdNumber2.Text = m_strDebtor2ID
            m_shoDebtor2New = 1
            strName = Trim(txtD_LAST_NAME2.Text)
            If Trim(txtD_FIRST_NAME2.Text) > "" Then strName = strName & ", " & Trim(txtD_FIRST_NAME2.Text)
            lstDebtorList.Items.Add(strName & Space(100) & "#" & m_strDebtor2ID)
        Else
            ' Stamp first, then the ID, with OnlineID appended by AddOnlineFilter, in placeholder
            ' order.
            lstValues.Add(datHistoryDate)
            lstValues.Add(m_strDebtor2ID)
            strSQL = "UPDATE Debtors SET HistoryDate = ? WHERE IDNumber = ?"
            AddOnlineFilter(strSQL, lstValues)
            If Not ExecuteCommandDebt(strSQL, lstValues.ToArray()) Then Exit Sub
            ' The DebtorsH copy is made only on the local database, after the stamp and before the
            ' update.
            If p_shoDataBase = 1 Then
                If Not ExecuteCommandDebt("INSERT INTO DebtorsH SELECT Debtors.* FROM Debtors WHERE IDNumber = ?", m_strDebtor2ID) Then Exit Sub
            End If
        End If

        ' Empties the stamp statement's values before the UPDATE's values are added.
        lstValues.Clear()
        strSQL = "UPDATE Debtors SET Active_Debtor = ?"
        lstValues.Add(chkActiveDebtor2.Checked)
        strSQL = strSQL & ", Marked = ?" : lstValues.Add(chkMarkDebtor2.Checked)
        strSQL = strSQL & ", UpLow = ?" : lstValues.Add(chkUpLowD2.Checked)
        strSQL = strSQL & ", D_LAST_NAME = ?" : lstValues.Add(Trim(txtD_LAST_NAME2.Text))
        strSQL = strSQL & ", D_FIRST_NAME = ?" : lstValues.Add(Trim(txtD_FIRST_NAME2.Text))
        strSQL = strSQL & ", D_MAILNAME = ?" : lstValues.Add(Trim(txtD_MAILNAME2.Text))
        strSQL = strSQL & ", D_ADDRESS = ?" : lstValues.Add(Trim(txtD_ADDRESS2.Text))
        strSQL = strSQL & ", D_CITY = ?" : lstValues.Add(Trim(txtD_CITY2.Text))
        strSQL = strSQL & ", D_State = ?" : lstValues.Add(Trim(txtD_State2.Text))
        strSQL = strSQL & ", D_Zip = ?" : lstValues.Add(Trim(txtD_Zip2.Text))
        strSQL = strSQL & ", Address_Date = ?" : lstValues.Add(Trim(txtAddress_Date2.Text))
        strSQL = strSQL & ", Address_Verified_Date = ?" : lstValues.Add(Trim(txtAddress_Verified_Date2.Text))
        strSQL = strSQL & ", VerifiedAddress = ?" : lstValues.Add(chkVerifiedAddress2.Checked)
        strSQL = strSQL & ", Landlord = ?" : lstValues.Add(Trim(txtLandlor2.Text))
        strSQL = strSQL & ", Landlord_Date = ?" : lstValues.Add(Trim(txtLandlor_Date2.Text))
        strSQL = strSQL & ", CountyResidence = ?" : lstValues.Add(Trim(txtCountyResidence2.Text))
        strSQL = strSQL & ", D_PHONE1 = ?" : lstValues.Add(Trim(txtD_PHONE12.Text))
        strSQL = strSQL & ", Phone1Date = ?" : lstValues.Add(Trim(txtPhone1Date2.Text))
        strSQL = strSQL & ", D_PHONE2 = ?" : lstValues.Add(Trim(txtD_PHONE22.Text))
        strSQL = strSQL & ", Phone2Date = ?" : lstValues.Add(Trim(txtPhone2Date2.Text))
        strSQL = strSQL & ", D_SSN = ?" : lstValues.Add(Trim(txtD_SSN2.Text))
        strSQL = strSQL & ", D_DOB = ?" : lstValues.Add(Trim(txtD_DOB2.Text))
        strSQL = strSQL & ", SubPrimeDate = ?" : lstValues.Add(Trim(txtSubPrimeDate12.Text))
        strSQL = strSQL & ", SubPrimeDate2 = ?" : lstValues.Add(Trim(txtSubPrimeDate22.Text))
        strSQL = strSQL & ", SubSearchDate = ?" : lstValues.Add(Trim(txtSubSearchDate12.Text))
        strSQL = strSQL & ", SubSearchDate2 = ?" : lstValues.Add(Trim(txtSubSearchDate22.Text))
        strSQL = strSQL & ", ESearchDate1 = ?" : lstValues.Add(Trim(txtESearchDate12.Text))
        strSQL = strSQL & ", ESearchDate2 = ?" : lstValues.Add(Trim(txtESearchDate22.Text))
        strSQL = strSQL & ", ESearchDate3 = ?" : lstValues.Add(Trim(txtESearchDate32.Text))
        strSQL = strSQL & ", ESearchDate4 = ?" : lstValues.Add(Trim(txtESearchDate42.Text))
        strSQL = strSQL & ", EResultsDate1 = ?" : lstValues.Add(Trim(txtEResultsDate12.Text))
        strSQL = strSQL & ", EResultsDate2 = ?" : lstValues.Add(Trim(txtEResultsDate22.Text))
        strSQL = strSQL & ", EResultsDate3 = ?" : lstValues.Add(Trim(txtEResultsDate32.Text))
        strSQL = strSQL & ", EResultsDate4 = ?" : lstValues.Add(Trim(txtEResultsDate42.Text))
        strSQL = strSQL & ", D_EMAIL = ?" : lstValues.Add(Trim(txtD_EMAIL2.Text))
        strSQL = strSQL & ", D_GENDER = ?" : lstValues.Add(Trim(txtD_GENDER2.Text))
        strSQL = strSQL & ", D_DL = ?" : lstValues.Add(Trim(txtD_DL2.Text))
        strSQL = strSQL & ", D_DL_STATE = ?" : lstValues.Add(Trim(txtD_DL_STATE2.Text))
        strSQL = strSQL & ", Score1 = ?" : lstValues.Add(Trim(txtScore12.Text))
        strSQL = strSQL & ", Score2 = ?" : lstValues.Add(Trim(txtScore22.Text))
        strSQL = strSQL & ", AKA = ?" : lstValues.Add(Trim(txtAKA2.Text))
        strSQL = strSQL & ", UserDefinedD1 = ?" : lstValues.Add(Trim(txtUserDefinedD21.Text))
        strSQL = strSQL & ", UserDefinedD2 = ?" : lstValues.Add(Trim(txtUserDefinedD22.Text))
        strSQL = strSQL & ", UserDefinedD3 = ?" : lstValues.Add(Trim(txtUserDefinedD23.Text))
        strSQL = strSQL & ", UserDefinedD4 = ?" : lstValues.Add(Trim(txtUserDefinedD24.Text))
        strSQL = strSQL & ", UserDefinedD5 = ?" : lstValues.Add(Trim(txtUserDefinedD25.Text))
        strSQL = strSQL & ", UserDefinedD6 = ?" : lstValues.Add(Trim(txtUserDefinedD26.Text))
        strSQL = strSQL & ", UserDefinedD7 = ?" : lstValues.Add(Trim(txtUserDefinedD27.Text))
        strSQL = strSQL & ", UserDefinedD8 = ?" : lstValues.Add(Trim(txtUserDefinedD28.Text))
        strSQL = strSQL & ", UserDefinedD9 = ?" : lstValues.Add(Trim(txtUserDefinedD29.Text))
        strSQL = strSQL & ", UserDefinedD10 = ?" : lstValues.Add(Trim(txtUserDefinedD210.Text))
        strSQL = strSQL & ", D_SPOUSE_NAME = ?" : lstValues.Add(Trim(txtD_SPOUSE_NAME2.Text))
        strSQL = strSQL & ", D_SPOUSE_SSN = ?" : lstValues.Add(Trim(txtD_SPOUSE_SSN2.Text))
        strSQL = strSQL & ", D_SPOUSE_DOB = ?" : lstValues.Add(Trim(txtD_SPOUSE_DOB2.Text))
        strSQL = strSQL & ", D_SPOUSE_DL = ?" : lstValues.Add(Trim(txtD_SPOUSE_DL2.Text))
        strSQL = strSQL & ", D_SPOUSE_DL_STATE = ?" : lstValues.Add(Trim(txtD_SPOUSE_DL_STATE2.Text))
        strSQL = strSQL & ", ENAME = ?" : lstValues.Add(Trim(txtENAME2.Text))
        strSQL = strSQL & ", EADDRESS = ?" : lstValues.Add(Trim(txtEADDRESS2.Text))
        strSQL = strSQL & ", EPHONE = ?" : lstValues.Add(Trim(txtEPHONE2.Text))
        strSQL = strSQL & ", EDATE = ?" : lstValues.Add(Trim(txtEDATE2.Text))
        strSQL = strSQL & ", EContact_Name = ?" : lstValues.Add(Trim(txtEContact_Name2.Text))
        strSQL = strSQL & ", BANKNAME = ?" : lstValues.Add(Trim(txtBANKNAME12.Text))
        strSQL = strSQL & ", BADDRESS = ?" : lstValues.Add(Trim(txtBADDRESS12.Text))
        strSQL = strSQL & ", BankPhone = ?" : lstValues.Add(Trim(txtBankPhone12.Text))
        strSQL = strSQL & ", ROUTINGNUMBER = ?" : lstValues.Add(Trim(txtROUTINGNUMBER12.Text))
        strSQL = strSQL & ", ACCOUNT = ?" : lstValues.Add(Trim(txtACCOUNT12.Text))
        strSQL = strSQL & ", BANKDATE = ?" : lstValues.Add(Trim(txtBANKDATE12.Text))
        strSQL = strSQL & ", BANKNAME2 = ?" : lstValues.Add(Trim(txtBANKNAME22.Text))
        strSQL = strSQL & ", BADDRESS2 = ?" : lstValues.Add(Trim(txtBADDRESS22.Text))
        strSQL = strSQL & ", BankPhone2 = ?" : lstValues.Add(Trim(txtBankPhone22.Text))
        strSQL = strSQL & ", ROUTINGNUMBER2 = ?" : lstValues.Add(Trim(txtROUTINGNUMBER22.Text))
        strSQL = strSQL & ", ACCOUNT2 = ?" : lstValues.Add(Trim(txtACCOUNT22.Text))
        strSQL = strSQL & ", BANKDATE2 = ?" : lstValues.Add(Trim(txtBANKDATE22.Text))
        strSQL = strSQL & ", ASSETS = ?" : lstValues.Add(Trim(txtASSETS12.Text))
        strSQL = strSQL & ", ASSETSDATE = ?" : lstValues.Add(Trim(txtASSETSDATE12.Text))
        strSQL = strSQL & ", ASSET2 = ?" : lstValues.Add(Trim(txtASSETS22.Text))
        strSQL = strSQL & ", ASSET2DATE = ?" : lstValues.Add(Trim(txtASSETSDATE22.Text))
        strSQL = strSQL & ", OTHER1 = ?" : lstValues.Add(Trim(txtOTHER12.Text))
        strSQL = strSQL & ", OTHER2 = ?" : lstValues.Add(Trim(txtOTHER22.Text))
        strSQL = strSQL & ", OTHER3 = ?" : lstValues.Add(Trim(txtOTHER32.Text))
        strSQL = strSQL & ", OTHER4 = ?" : lstValues.Add(Trim(txtOTHER42.Text))
        strSQL = strSQL & ", Other1Date = ?" : lstValues.Add(Trim(txtOtherDate12.Text))
        strSQL = strSQL & ", Other2Date = ?" : lstValues.Add(Trim(txtOtherDate22.Text))
        strSQL = strSQL & ", Other3Date = ?" : lstValues.Add(Trim(txtOtherDate32.Text))
        strSQL = strSQL & ", Other4Date = ?" : lstValues.Add(Trim(txtOtherDate42.Text))
        strSQL = strSQL & ", Remarks = ?" : lstValues.Add(Trim(txtDebtorRemarks2.Text))
        strSQL = strSQL & ", Dead_End = ?" : lstValues.Add(chkDead_End2.Checked)
        strSQL = strSQL & ", DoEmployment1 = ?" : lstValues.Add(chkDoEmployment12.Checked)
        strSQL = strSQL & ", DoEmployment2 = ?" : lstValues.Add(chkDoEmployment22.Checked)
        strSQL = strSQL & ", DoEmployment3 = ?" : lstValues.Add(chkDoEmployment32.Checked)
        strSQL = strSQL & ", DoEmployment4 = ?" : lstValues.Add(chkDoEmployment42.Checked)
        strSQL = strSQL & ", DoSubPrime = ?" : lstValues.Add(chkDoSubPrime12.Checked)
        strSQL = strSQL & ", DoSubPrime2 = ?" : lstValues.Add(chkDoSubPrime22.Checked)
        strSQL = strSQL & ", SSI = ?" : lstValues.Add(chkSSI2.Checked)
        ' Stored as "1" or "0" text, as for debtor 1.
        strSQL = strSQL & ", DoNotCall = ?" : lstValues.Add(IIf(chkDoNotCall2.Checked, "1", "0"))
        strSQL = strSQL & ", Skiptrace_Needed = ?" : lstValues.Add(chkSkiptrace_Needed2.Checked)
        strSQL = strSQL & ", Skiptrace_Date = ?" : lstValues.Add(Trim(txtSkiptrace_Date2.Text))
        strSQL = strSQL & ", Search02_Needed = ?" : lstValues.Add(chkSearch02_Needed2.Checked)
        strSQL = strSQL & ", Search02_Date = ?" : lstValues.Add(Trim(txtSearch02_Date2.Text))
        strSQL = strSQL & ", Search03_Needed = ?" : lstValues.Add(chkSearch03_Needed2.Checked)
        strSQL = strSQL & ", Search03_Date = ?" : lstValues.Add(Trim(txtSearch03_Date2.Text))
        strSQL = strSQL & ", Search04_Needed = ?" : lstValues.Add(chkSearch04_Needed2.Checked)
        strSQL = strSQL & ", Search04_Date = ?" : lstValues.Add(Trim(txtSearch04_Date2.Text))
        strSQL = strSQL & ", Search05_Needed = ?" : lstValues.Add(chkSearch05_Needed2.Checked)
        strSQL = strSQL & ", Search05_Date = ?" : lstValues.Add(Trim(txtSearch05_Date2.Text))
        strSQL = strSQL & ", Search06_Needed = ?" : lstValues.Add(chkSearch06_Needed2.Checked)
        strSQL = strSQL & ", Search06_Date = ?" : lstValues.Add(Trim(txtSearch06_Date2.Text))
        strSQL = strSQL & ", Search07_Needed = ?" : lstValues.Add(chkSearch07_Needed2.Checked)
        strSQL = strSQL & ", Search07_Date = ?" : lstValues.Add(Trim(txtSearch07_Date2.Text))
        strSQL = strSQL & ", Search08_Needed = ?" : lstValues.Add(chkSearch08_Needed2.Checked)
        strSQL = strSQL & ", Search08_Date = ?" : lstValues.Add(Trim(txtSearch08_Date2.Text))
        strSQL = strSQL & ", Search09_Needed = ?" : lstValues.Add(chkSearch09_Needed2.Checked)
        strSQL = strSQL & ", Search09_Date = ?" : lstValues.Add(Trim(txtSearch09_Date2.Text))
        strSQL = strSQL & ", Search10_Needed = ?" : lstValues.Add(chkSearch10_Needed2.Checked)
        strSQL = strSQL & ", Search10_Date = ?" : lstValues.Add(Trim(txtSearch10_Date2.Text))
        strSQL = strSQL & ", Search11_Needed = ?" : lstValues.Add(chkSearch11_Needed2.Checked)
        strSQL = strSQL & ", Search11_Date = ?" : lstValues.Add(Trim(txtSearch11_Date2.Text))
        strSQL = strSQL & ", Search12_Needed = ?" : lstValues.Add(chkSearch12_Needed2.Checked)
        strSQL = strSQL & ", Search12_Date = ?" : lstValues.Add(Trim(txtSearch12_Date2.Text))
        strSQL = strSQL & ", Search13_Needed = ?" : lstValues.Add(chkSearch13_Needed2.Checked)
        strSQL = strSQL & ", Search13_Date = ?" : lstValues.Add(Trim(txtSearch13_Date2.Text))
        strSQL = strSQL & ", Search14_Needed = ?" : lstValues.Add(chkSearch14_Needed2.Checked)
        strSQL = strSQL & ", Search14_Date = ?" : lstValues.Add(Trim(txtSearch14_Date2.Text))
        strSQL = strSQL & ", Search15_Needed = ?" : lstValues.Add(chkSearch15_Needed2.Checked)
        strSQL = strSQL & ", Search15_Date = ?" : lstValues.Add(Trim(txtSearch15_Date2.Text))
        strSQL = strSQL & ", Active_Payment = ?" : lstValues.Add(chkActivePayment2.Checked)
        strSQL = strSQL & ", Active_Execution = ?" : lstValues.Add(chkActiveExecution2.Checked)
        strSQL = strSQL & ", Poss_Execution = ?" : lstValues.Add(chkPossExecution2.Checked)
        strSQL = strSQL & ", Judgment = ?" : lstValues.Add(chkIsJudgment2.Checked)
        strSQL = strSQL & ", Collection = ?" : lstValues.Add(chkIsCollection2.Checked)
        strSQL = strSQL & ", LastResult = ?" : lstValues.Add(Trim(cboLastResult2.Text))
        ' Saving releases debtor 2 by emptying WhoOpened through a literal with no bound value.
        strSQL = strSQL & ", WhoOpened = ''"
        strSQL = strSQL & " WHERE IDNumber = ?"
        lstValues.Add(m_strDebtor2ID)
        ' The ID was added just before this call, so OnlineID lands in the last position.
        AddOnlineFilter(strSQL, lstValues)
        If Not ExecuteCommandDebt(strSQL, lstValues.ToArray()) Then Exit Sub

        strNewAddress = txtD_ADDRESS2.Text & ", " & txtD_CITY2.Text
        strNewAddress = strNewAddress & ", " & txtD_State2.Text
        strNewAddress = strNewAddress & ", " & txtD_Zip2.Text
        ' A changed address, compared as untrimmed text joined with ", ", is logged as a
        ' HistoryType "2" row.
        If m_strHistoryAddressD2 <> strNewAddress Then
            If Not ExecuteCommandDebt("INSERT INTO HistoryD (IDNumber, NotesDate, NotesID, Address, HistoryType, OnlineID) VALUES (?, ?, ?, ?, ?, ?)",
                                      m_strDebtor2ID, CStr(Now()), m_strUserId, strNewAddress, "2", p_strOnlineID(p_shoDataBase)) Then Exit Sub
            m_strHistoryAddressD2 = strNewAddress
        End If
        ' Changed remarks are logged as a HistoryType "1" row with the trimmed text.
        If m_strDebtor2Notes <> txtDebtorRemarks2.Text Then
            If Not ExecuteCommandDebt("INSERT INTO HistoryD (IDNumber, NotesDate, NotesID, Notes, HistoryType, OnlineID) VALUES (?, ?, ?, ?, ?, ?)",
                                      m_strDebtor2ID, CStr(Now()), m_strUserId, Trim(txtDebtorRemarks2.Text), "1", p_strOnlineID(p_shoDataBase)) Then Exit Sub
            m_strDebtor2Notes = txtDebtorRemarks2.Text
        End If

        ' Re-queues debtor 2 in RPSyncD for online use, deleting the untagged entry first.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            If Not ExecuteCommandDebt("DELETE FROM RPSyncD WHERE IDNumber = ? AND OnlineID = ? AND Tagged = ''",
                                      m_strDebtor2ID, p_strOnlineID(p_shoDataBase)) Then Exit Sub
            If Not ExecuteCommandDebt("INSERT INTO RPSyncD (IDNumber, OnlineID) VALUES (?, ?)",
                                      m_strDebtor2ID, p_strOnlineID(p_shoDataBase)) Then Exit Sub
        End If

        ' Baselines move only after a fully successful save.
        m_strDebtor2LastNameChanged = Trim(txtD_LAST_NAME2.Text)
        m_strDebtor2FirstNameChanged = Trim(txtD_FIRST_NAME2.Text)
        m_shoDebtor2Changed = 0
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Debtor 1's twin of ClearDebtor2Letters.
    ''' </summary>
    Private Sub ClearDebtor1Letters()
        ' The account and ID boxes double as a "row exists" mark. Empty ones tell
        ' SaveDebtor1Letters to insert a new DebtorLetters row.
        txtAccountNumber1Letters.Text = ""
        txtIDNumber1Letters.Text = ""
        chkNeither1.Checked = False

        ' A cleared schedule leaves the percent option available and the dollar option disabled,
        ' with neither checked.
        rdoSettlePer1.Enabled = True
        rdoSettleDollar1.Enabled = False
        rdoSettlePer1.Checked = False
        rdoSettleDollar1.Checked = False
        rdoDays1.Checked = False
        ' Monthly is the default schedule, and PopulateDebtor1Letters leaves it checked unless the
        ' row says otherwise.
        rdoMonthly1.Checked = True
        txtNumberofDays1.Text = ""
        txtPaymentAmount1.Text = ""
        txtLetterSettlePer1.Text = ""
        txtLetterSettle1.Text = ""
        txtNotes1.Text = ""
        ' The letter panel is hidden until something shows it again.
        PanelLetter1.Visible = False

        txtPaymentStartDate1.Text = ""
        txtLetterReviewDate1.Text = ""

        chkLetter011.Checked = False
        chkLetter021.Checked = False
        chkLetter031.Checked = False
        chkLetter041.Checked = False
        chkLetter051.Checked = False
        chkLetter061.Checked = False
        chkLetter071.Checked = False
        chkLetter081.Checked = False
        chkLetter091.Checked = False
        chkLetter101.Checked = False
        chkLetter111.Checked = False
        chkLetter121.Checked = False
        chkPayroll011.Checked = False
        chkPayroll021.Checked = False
        chkPayroll031.Checked = False
        chkPayroll041.Checked = False
        chkPayroll051.Checked = False
        chkPayroll061.Checked = False
        chkPayroll071.Checked = False
        chkPayroll081.Checked = False
        chkPayroll091.Checked = False
        chkPayroll101.Checked = False
        chkPayroll111.Checked = False
        chkPayroll121.Checked = False

        lblPrintedDate011.Text = ""
        lblPrintedDate021.Text = ""
        lblPrintedDate031.Text = ""
        lblPrintedDate041.Text = ""
        lblPrintedDate051.Text = ""
        lblPrintedDate061.Text = ""
        lblPrintedDate071.Text = ""
        lblPrintedDate081.Text = ""
        lblPrintedDate091.Text = ""
        lblPrintedDate101.Text = ""
        lblPrintedDate111.Text = ""
        lblPrintedDate121.Text = ""

        txtToPrintDate011.Text = ""
        txtToPrintDate021.Text = ""
        txtToPrintDate031.Text = ""
        txtToPrintDate041.Text = ""
        txtToPrintDate051.Text = ""
        txtToPrintDate061.Text = ""
        txtToPrintDate071.Text = ""
        txtToPrintDate081.Text = ""
        txtToPrintDate091.Text = ""
        txtToPrintDate101.Text = ""
        txtToPrintDate111.Text = ""
        txtToPrintDate121.Text = ""

        txtDueDate011.Text = ""
        txtDueDate021.Text = ""
        txtDueDate031.Text = ""
        txtDueDate041.Text = ""
        txtDueDate051.Text = ""
        txtDueDate061.Text = ""
        txtDueDate071.Text = ""
        txtDueDate081.Text = ""
        txtDueDate091.Text = ""
        txtDueDate101.Text = ""
        txtDueDate111.Text = ""
        txtDueDate121.Text = ""

        txtLastDueDate1.Text = ""

        txtPayrollPrint011.Text = ""
        txtPayrollPrint021.Text = ""
        txtPayrollPrint031.Text = ""
        txtPayrollPrint041.Text = ""
        txtPayrollPrint051.Text = ""
        txtPayrollPrint061.Text = ""
        txtPayrollPrint071.Text = ""
        txtPayrollPrint081.Text = ""
        txtPayrollPrint091.Text = ""
        txtPayrollPrint101.Text = ""
        txtPayrollPrint111.Text = ""
        txtPayrollPrint121.Text = ""

        txtPayrollDue011.Text = ""
        txtPayrollDue021.Text = ""
        txtPayrollDue031.Text = ""
        txtPayrollDue041.Text = ""
        txtPayrollDue051.Text = ""
        txtPayrollDue061.Text = ""
        txtPayrollDue071.Text = ""
        txtPayrollDue081.Text = ""
        txtPayrollDue091.Text = ""
        txtPayrollDue101.Text = ""
        txtPayrollDue111.Text = ""
        txtPayrollDue121.Text = ""

        ' The boxes are made editable, undoing read-only settings left by a locked debtor.
        ' EnableDebtor1Letters then decides which controls are enabled.
        txtNumberofDays1.ReadOnly = False
        txtPaymentAmount1.ReadOnly = False
        txtLetterSettlePer1.ReadOnly = False
        txtLetterSettle1.ReadOnly = False
        txtNotes1.ReadOnly = False
        txtPaymentStartDate1.ReadOnly = False
        txtLetterReviewDate1.ReadOnly = False
        txtToPrintDate011.ReadOnly = False
        txtToPrintDate021.ReadOnly = False
        txtToPrintDate031.ReadOnly = False
        txtToPrintDate041.ReadOnly = False
        txtToPrintDate051.ReadOnly = False
        txtToPrintDate061.ReadOnly = False
        txtToPrintDate071.ReadOnly = False
        txtToPrintDate081.ReadOnly = False
        txtToPrintDate091.ReadOnly = False
        txtToPrintDate101.ReadOnly = False
        txtToPrintDate111.ReadOnly = False
        txtToPrintDate121.ReadOnly = False
        txtDueDate011.ReadOnly = False
        txtDueDate021.ReadOnly = False
        txtDueDate031.ReadOnly = False
        txtDueDate041.ReadOnly = False
        txtDueDate051.ReadOnly = False
        txtDueDate061.ReadOnly = False
        txtDueDate071.ReadOnly = False
        txtDueDate081.ReadOnly = False
        txtDueDate091.ReadOnly = False
        txtDueDate101.ReadOnly = False
        txtDueDate111.ReadOnly = False
        txtDueDate121.ReadOnly = False
        txtLastDueDate1.ReadOnly = False
        ' Cleared last, so emptying the boxes is not counted as an edit.
        m_shoDebtor1LettersChanged = 0

    End Sub

    ''' <summary>
    ''' Loads debtor 1's letter schedule (the account's DebtorLetters row for the debtor). With no
    ''' row txtAccountNumber1Letters stays empty, so SaveDebtor1Letters adds one. The letter
    ''' fields are opened for editing unless another user holds the debtor.
    ''' </summary>
    Private Sub PopulateDebtor1Letters()
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim strActive As String
        Dim lstValues As New List(Of Object)

        ' Clearing first means a debtor with no letter row shows empty fields, not the previous
        ' debtor's schedule.
        ClearDebtor1Letters()
        ' A slot without a debtor has no schedule to load, and its fields stay cleared and not
        ' enabled.
        If m_strDebtor1ID = "" Then Exit Sub
        ' An unreachable online database also leaves the cleared fields in place.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub

        ' The schedule is keyed by account and debtor together, so the same debtor on another
        ' account has its own row.
        strSQL = "SELECT DebtorLetters.* FROM DebtorLetters WHERE AccountNumber = ? AND IDNumber = ?"
        lstValues.Add(m_strAccountNumber)
        lstValues.Add(m_strDebtor1ID)
        ' Adds the OnlineID condition last on the online databases, after the account and ID
        ' values.
        AddOnlineFilter(strSQL, lstValues)
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())

        ' With no row the cleared boxes stay empty, which makes the next save insert a row.
        If recSelect.Rows.Count > 0 Then
            With recSelect.Rows(0)
                ' Filling this box from the row marks that a DebtorLetters row exists.
                txtAccountNumber1Letters.Text = Trim(.Item("AccountNumber").ToString)
                txtIDNumber1Letters.Text = Trim(.Item("IdNumber").ToString)
                ' Each of the twelve letters has a letter flag with due, to-print and printed
                ' dates, and a payroll flag with due and print dates, read in the same pattern for
                ' letters 1 to 12.
                chkLetter011.Checked = (UCase(Trim(.Item("Letter1").ToString)) = "TRUE")
                txtDueDate011.Text = Trim(.Item("DueDateLetter1").ToString)
                txtToPrintDate011.Text = Trim(.Item("ToPrintDateLetter1").ToString)
                lblPrintedDate011.Text = Trim(.Item("PrintedDateLetter1").ToString)
                chkPayroll011.Checked = (UCase(Trim(.Item("Payroll1").ToString)) = "TRUE")
                txtPayrollDue011.Text = Trim(.Item("PayrollDue1").ToString)
                txtPayrollPrint011.Text = Trim(.Item("PayrollPrint1").ToString)
                chkLetter021.Checked = (UCase(Trim(.Item("Letter2").ToString)) = "TRUE")
                txtDueDate021.Text = Trim(.Item("DueDateLetter2").ToString)
                txtToPrintDate021.Text = Trim(.Item("ToPrintDateLetter2").ToString)
                lblPrintedDate021.Text = Trim(.Item("PrintedDateLetter2").ToString)
                chkPayroll021.Checked = (UCase(Trim(.Item("Payroll2").ToString)) = "TRUE")
                txtPayrollDue021.Text = Trim(.Item("PayrollDue2").ToString)
                txtPayrollPrint021.Text = Trim(.Item("PayrollPrint2").ToString)
                chkLetter031.Checked = (UCase(Trim(.Item("Letter3").ToString)) = "TRUE")
                txtDueDate031.Text = Trim(.Item("DueDateLetter3").ToString)
                txtToPrintDate031.Text = Trim(.Item("ToPrintDateLetter3").ToString)
                lblPrintedDate031.Text = Trim(.Item("PrintedDateLetter3").ToString)
                chkPayroll031.Checked = (UCase(Trim(.Item("Payroll3").ToString)) = "TRUE")
                txtPayrollDue031.Text = Trim(.Item("PayrollDue3").ToString)
                txtPayrollPrint031.Text = Trim(.Item("PayrollPrint3").ToString)
                chkLetter041.Checked = (UCase(Trim(.Item("Letter4").ToString)) = "TRUE")
                txtDueDate041.Text = Trim(.Item("DueDateLetter4").ToString)
                txtToPrintDate041.Text = Trim(.Item("ToPrintDateLetter4").ToString)
                lblPrintedDate041.Text = Trim(.Item("PrintedDateLetter4").ToString)
                chkPayroll041.Checked = (UCase(Trim(.Item("Payroll4").ToString)) = "TRUE")
                txtPayrollDue041.Text = Trim(.Item("PayrollDue4").ToString)
                txtPayrollPrint041.Text = Trim(.Item("PayrollPrint4").ToString)
                chkLetter051.Checked = (UCase(Trim(.Item("Letter5").ToString)) = "TRUE")
                txtDueDate051.Text = Trim(.Item("DueDateLetter5").ToString)
                txtToPrintDate051.Text = Trim(.Item("ToPrintDateLetter5").ToString)
                lblPrintedDate051.Text = Trim(.Item("PrintedDateLetter5").ToString)
                chkPayroll051.Checked = (UCase(Trim(.Item("Payroll5").ToString)) = "TRUE")
                txtPayrollDue051.Text = Trim(.Item("PayrollDue5").ToString)
                txtPayrollPrint051.Text = Trim(.Item("PayrollPrint5").ToString)
                chkLetter061.Checked = (UCase(Trim(.Item("Letter6").ToString)) = "TRUE")
                txtDueDate061.Text = Trim(.Item("DueDateLetter6").ToString)
                txtToPrintDate061.Text = Trim(.Item("ToPrintDateLetter6").ToString)
                lblPrintedDate061.Text = Trim(.Item("PrintedDateLetter6").ToString)
                chkPayroll061.Checked = (UCase(Trim(.Item("Payroll6").ToString)) = "TRUE")
                txtPayrollDue061.Text = Trim(.Item("PayrollDue6").ToString)
                txtPayrollPrint061.Text = Trim(.Item("PayrollPrint6").ToString)
                chkLetter071.Checked = (UCase(Trim(.Item("Letter7").ToString)) = "TRUE")
                txtDueDate071.Text = Trim(.Item("DueDateLetter7").ToString)
                txtToPrintDate071.Text = Trim(.Item("ToPrintDateLetter7").ToString)
                lblPrintedDate071.Text = Trim(.Item("PrintedDateLetter7").ToString)
                chkPayroll071.Checked = (UCase(Trim(.Item("Payroll7").ToString)) = "TRUE")
                txtPayrollDue071.Text = Trim(.Item("PayrollDue7").ToString)
                txtPayrollPrint071.Text = Trim(.Item("PayrollPrint7").ToString)
                chkLetter081.Checked = (UCase(Trim(.Item("Letter8").ToString)) = "TRUE")
                txtDueDate081.Text = Trim(.Item("DueDateLetter8").ToString)
                txtToPrintDate081.Text = Trim(.Item("ToPrintDateLetter8").ToString)
                lblPrintedDate081.Text = Trim(.Item("PrintedDateLetter8").ToString)
                chkPayroll081.Checked = (UCase(Trim(.Item("Payroll8").ToString)) = "TRUE")
                txtPayrollDue081.Text = Trim(.Item("PayrollDue8").ToString)
                txtPayrollPrint081.Text = Trim(.Item("PayrollPrint8").ToString)
                chkLetter091.Checked = (UCase(Trim(.Item("Letter9").ToString)) = "TRUE")
                txtDueDate091.Text = Trim(.Item("DueDateLetter9").ToString)
                txtToPrintDate091.Text = Trim(.Item("ToPrintDateLetter9").ToString)
                lblPrintedDate091.Text = Trim(.Item("PrintedDateLetter9").ToString)
                chkPayroll091.Checked = (UCase(Trim(.Item("Payroll9").ToString)) = "TRUE")
                txtPayrollDue091.Text = Trim(.Item("PayrollDue9").ToString)
                txtPayrollPrint091.Text = Trim(.Item("PayrollPrint9").ToString)
                chkLetter101.Checked = (UCase(Trim(.Item("Letter10").ToString)) = "TRUE")
                txtDueDate101.Text = Trim(.Item("DueDateLetter10").ToString)
                txtToPrintDate101.Text = Trim(.Item("ToPrintDateLetter10").ToString)
                lblPrintedDate101.Text = Trim(.Item("PrintedDateLetter10").ToString)
                chkPayroll101.Checked = (UCase(Trim(.Item("Payroll10").ToString)) = "TRUE")
                txtPayrollDue101.Text = Trim(.Item("PayrollDue10").ToString)
                txtPayrollPrint101.Text = Trim(.Item("PayrollPrint10").ToString)
                chkLetter111.Checked = (UCase(Trim(.Item("Letter11").ToString)) = "TRUE")
                txtDueDate111.Text = Trim(.Item("DueDateLetter11").ToString)
                txtToPrintDate111.Text = Trim(.Item("ToPrintDateLetter11").ToString)
                lblPrintedDate111.Text = Trim(.Item("PrintedDateLetter11").ToString)
                chkPayroll111.Checked = (UCase(Trim(.Item("Payroll11").ToString)) = "TRUE")
                txtPayrollDue111.Text = Trim(.Item("PayrollDue11").ToString)
                txtPayrollPrint111.Text = Trim(.Item("PayrollPrint11").ToString)
                chkLetter121.Checked = (UCase(Trim(.Item("Letter12").ToString)) = "TRUE")
                txtDueDate121.Text = Trim(.Item("DueDateLetter12").ToString)
                txtToPrintDate121.Text = Trim(.Item("ToPrintDateLetter12").ToString)
                lblPrintedDate121.Text = Trim(.Item("PrintedDateLetter12").ToString)
                chkPayroll121.Checked = (UCase(Trim(.Item("Payroll12").ToString)) = "TRUE")
                txtPayrollDue121.Text = Trim(.Item("PayrollDue12").ToString)
                txtPayrollPrint121.Text = Trim(.Item("PayrollPrint12").ToString)
                txtLastDueDate1.Text = Trim(.Item("LastDueDate").ToString)
                chkNeither1.Checked = (UCase(Trim(.Item("Neither").ToString)) = "TRUE")
                ' Options are only ever checked here, never unchecked, so when both flags are
                ' false the cleared defaults stay: no settle option, and Monthly checked.
                If UCase(Trim(.Item("rdoSettlePer").ToString)) = "TRUE" Then rdoSettlePer1.Checked = True
                If UCase(Trim(.Item("rdoSettleDollar").ToString)) = "TRUE" Then rdoSettleDollar1.Checked = True
                ' With both LetterDays and LetterMonthly true, Monthly is checked last and,
                ' sharing a group with Days, wins.
                If UCase(Trim(.Item("LetterDays").ToString)) = "TRUE" Then rdoDays1.Checked = True
                If UCase(Trim(.Item("LetterMonthly").ToString)) = "TRUE" Then rdoMonthly1.Checked = True
                txtNumberofDays1.Text = Trim(.Item("NumberofDays").ToString)
                ' strActive holds each optional value, so an empty column is skipped rather than
                ' formatted.
                strActive = Trim(.Item("PaymentAmount").ToString)
                ' FormatCurrency uses the machine's regional settings. Example: "150" shows as
                ' "$150.00" under US settings. A value that is not numeric raises an exception
                ' here.
                If strActive > "" Then txtPaymentAmount1.Text = FormatCurrency(strActive)
                txtLetterSettlePer1.Text = Trim(.Item("LetterSettlePer").ToString)
                txtLetterSettle1.Text = Trim(.Item("LetterSettle").ToString)
                txtNotes1.Text = Trim(.Item("Notes").ToString)
                ' The start date is passed through CDate, which reads the stored text in regional
                ' date format. Assigning the result to Text shows it in the machine's short date
                ' form.
                strActive = Trim(.Item("PaymentStartDate").ToString)
                ' Text CDate cannot read as a date raises an exception, which ends the load at
                ' this point.
                If strActive > "" Then txtPaymentStartDate1.Text = CDate(strActive)
                txtLetterReviewDate1.Text = Trim(.Item("LetterReviewDate").ToString)
            End With
        End If

        ' The fields are enabled only when this user may edit the debtor; a locked debtor's
        ' schedule stays visible but not enabled.
        If m_shoIsLockedD1 = 0 Then EnableDebtor1Letters()
        ' Cleared after loading, so the values just shown do not count as edits.
        m_shoDebtor1LettersChanged = 0
    End Sub

    ''' <summary>
    ''' Loads debtor 2's letter schedule (the account's DebtorLetters row for the debtor). With no
    ''' row txtAccountNumber2Letters stays empty, so SaveDebtor2Letters adds one. The letter
    ''' fields are opened for editing unless another user holds the debtor.
    ''' </summary>
    Private Sub PopulateDebtor2Letters()
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim strActive As String
        Dim lstValues As New List(Of Object)

        ' Clears slot 2's schedule first, so a debtor without a row shows blank fields.
        ClearDebtor2Letters()
        If m_strDebtor2ID = "" Then Exit Sub
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub

        strSQL = "SELECT DebtorLetters.* FROM DebtorLetters WHERE AccountNumber = ? AND IDNumber = ?"
        lstValues.Add(m_strAccountNumber)
        lstValues.Add(m_strDebtor2ID)
        AddOnlineFilter(strSQL, lstValues)
        ' Keyed on the account and debtor 2's ID, with OnlineID added on the online databases.
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())

        If recSelect.Rows.Count > 0 Then
            With recSelect.Rows(0)
                ' A filled account box marks that the row exists, so SaveDebtor2Letters updates it
                ' rather than inserting a new one.
                txtAccountNumber2Letters.Text = Trim(.Item("AccountNumber").ToString)
                txtIDNumber2Letters.Text = Trim(.Item("IdNumber").ToString)
                chkLetter012.Checked = (UCase(Trim(.Item("Letter1").ToString)) = "TRUE")
                txtDueDate012.Text = Trim(.Item("DueDateLetter1").ToString)
                txtToPrintDate012.Text = Trim(.Item("ToPrintDateLetter1").ToString)
                lblPrintedDate012.Text = Trim(.Item("PrintedDateLetter1").ToString)
                chkPayroll012.Checked = (UCase(Trim(.Item("Payroll1").ToString)) = "TRUE")
                txtPayrollDue012.Text = Trim(.Item("PayrollDue1").ToString)
                txtPayrollPrint012.Text = Trim(.Item("PayrollPrint1").ToString)
                chkLetter022.Checked = (UCase(Trim(.Item("Letter2").ToString)) = "TRUE")
                txtDueDate022.Text = Trim(.Item("DueDateLetter2").ToString)
                txtToPrintDate022.Text = Trim(.Item("ToPrintDateLetter2").ToString)
                lblPrintedDate022.Text = Trim(.Item("PrintedDateLetter2").ToString)
                chkPayroll022.Checked = (UCase(Trim(.Item("Payroll2").ToString)) = "TRUE")
                txtPayrollDue022.Text = Trim(.Item("PayrollDue2").ToString)
                txtPayrollPrint022.Text = Trim(.Item("PayrollPrint2").ToString)
                chkLetter032.Checked = (UCase(Trim(.Item("Letter3").ToString)) = "TRUE")
                txtDueDate032.Text = Trim(.Item("DueDateLetter3").ToString)
                txtToPrintDate032.Text = Trim(.Item("ToPrintDateLetter3").ToString)
                lblPrintedDate032.Text = Trim(.Item("PrintedDateLetter3").ToString)
                chkPayroll032.Checked = (UCase(Trim(.Item("Payroll3").ToString)) = "TRUE")
                txtPayrollDue032.Text = Trim(.Item("PayrollDue3").ToString)
                txtPayrollPrint032.Text = Trim(.Item("PayrollPrint3").ToString)
                chkLetter042.Checked = (UCase(Trim(.Item("Letter4").ToString)) = "TRUE")
                txtDueDate042.Text = Trim(.Item("DueDateLetter4").ToString)
                txtToPrintDate042.Text = Trim(.Item("ToPrintDateLetter4").ToString)
                lblPrintedDate042.Text = Trim(.Item("PrintedDateLetter4").ToString)
                chkPayroll042.Checked = (UCase(Trim(.Item("Payroll4").ToString)) = "TRUE")
                txtPayrollDue042.Text = Trim(.Item("PayrollDue4").ToString)
                txtPayrollPrint042.Text = Trim(.Item("PayrollPrint4").ToString)
                chkLetter052.Checked = (UCase(Trim(.Item("Letter5").ToString)) = "TRUE")
                txtDueDate052.Text = Trim(.Item("DueDateLetter5").ToString)
                txtToPrintDate052.Text = Trim(.Item("ToPrintDateLetter5").ToString)
                lblPrintedDate052.Text = Trim(.Item("PrintedDateLetter5").ToString)
                chkPayroll052.Checked = (UCase(Trim(.Item("Payroll5").ToString)) = "TRUE")
                txtPayrollDue052.Text = Trim(.Item("PayrollDue5").ToString)
                txtPayrollPrint052.Text = Trim(.Item("PayrollPrint5").ToString)
                chkLetter062.Checked = (UCase(Trim(.Item("Letter6").ToString)) = "TRUE")
                txtDueDate062.Text = Trim(.Item("DueDateLetter6").ToString)
                txtToPrintDate062.Text = Trim(.Item("ToPrintDateLetter6").ToString)
                lblPrintedDate062.Text = Trim(.Item("PrintedDateLetter6").ToString)
                chkPayroll062.Checked = (UCase(Trim(.Item("Payroll6").ToString)) = "TRUE")
                txtPayrollDue062.Text = Trim(.Item("PayrollDue6").ToString)
                txtPayrollPrint062.Text = Trim(.Item("PayrollPrint6").ToString)
                chkLetter072.Checked = (UCase(Trim(.Item("Letter7").ToString)) = "TRUE")
                txtDueDate072.Text = Trim(.Item("DueDateLetter7").ToString)
                txtToPrintDate072.Text = Trim(.Item("ToPrintDateLetter7").ToString)
                lblPrintedDate072.Text = Trim(.Item("PrintedDateLetter7").ToString)
                chkPayroll072.Checked = (UCase(Trim(.Item("Payroll7").ToString)) = "TRUE")
                txtPayrollDue072.Text = Trim(.Item("PayrollDue7").ToString)
                txtPayrollPrint072.Text = Trim(.Item("PayrollPrint7").ToString)
                chkLetter082.Checked = (UCase(Trim(.Item("Letter8").ToString)) = "TRUE")
                txtDueDate082.Text = Trim(.Item("DueDateLetter8").ToString)
                txtToPrintDate082.Text = Trim(.Item("ToPrintDateLetter8").ToString)
                lblPrintedDate082.Text = Trim(.Item("PrintedDateLetter8").ToString)
                chkPayroll082.Checked = (UCase(Trim(.Item("Payroll8").ToString)) = "TRUE")
                txtPayrollDue082.Text = Trim(.Item("PayrollDue8").ToString)
                txtPayrollPrint082.Text = Trim(.Item("PayrollPrint8").ToString)
                chkLetter092.Checked = (UCase(Trim(.Item("Letter9").ToString)) = "TRUE")
                txtDueDate092.Text = Trim(.Item("DueDateLetter9").ToString)
                txtToPrintDate092.Text = Trim(.Item("ToPrintDateLetter9").ToString)
                lblPrintedDate092.Text = Trim(.Item("PrintedDateLetter9").ToString)
                chkPayroll092.Checked = (UCase(Trim(.Item("Payroll9").ToString)) = "TRUE")
                txtPayrollDue092.Text = Trim(.Item("PayrollDue9").ToString)
                txtPayrollPrint092.Text = Trim(.Item("PayrollPrint9").ToString)
                chkLetter102.Checked = (UCase(Trim(.Item("Letter10").ToString)) = "TRUE")
                txtDueDate102.Text = Trim(.Item("DueDateLetter10").ToString)
                txtToPrintDate102.Text = Trim(.Item("ToPrintDateLetter10").ToString)
                lblPrintedDate102.Text = Trim(.Item("PrintedDateLetter10").ToString)
                chkPayroll102.Checked = (UCase(Trim(.Item("Payroll10").ToString)) = "TRUE")
                txtPayrollDue102.Text = Trim(.Item("PayrollDue10").ToString)
                txtPayrollPrint102.Text = Trim(.Item("PayrollPrint10").ToString)
                chkLetter112.Checked = (UCase(Trim(.Item("Letter11").ToString)) = "TRUE")
                txtDueDate112.Text = Trim(.Item("DueDateLetter11").ToString)
                txtToPrintDate112.Text = Trim(.Item("ToPrintDateLetter11").ToString)
                lblPrintedDate112.Text = Trim(.Item("PrintedDateLetter11").ToString)
                chkPayroll112.Checked = (UCase(Trim(.Item("Payroll11").ToString)) = "TRUE")
                txtPayrollDue112.Text = Trim(.Item("PayrollDue11").ToString)
                txtPayrollPrint112.Text = Trim(.Item("PayrollPrint11").ToString)
                chkLetter122.Checked = (UCase(Trim(.Item("Letter12").ToString)) = "TRUE")
                txtDueDate122.Text = Trim(.Item("DueDateLetter12").ToString)
                txtToPrintDate122.Text = Trim(.Item("ToPrintDateLetter12").ToString)
                lblPrintedDate122.Text = Trim(.Item("PrintedDateLetter12").ToString)
                chkPayroll122.Checked = (UCase(Trim(.Item("Payroll12").ToString)) = "TRUE")
                txtPayrollDue122.Text = Trim(.Item("PayrollDue12").ToString)
                txtPayrollPrint122.Text = Trim(.Item("PayrollPrint12").ToString)
                txtLastDueDate2.Text = Trim(.Item("LastDueDate").ToString)
                chkNeither2.Checked = (UCase(Trim(.Item("Neither").ToString)) = "TRUE")
                ' As in slot 1, options are only switched on, so the cleared defaults remain where
                ' both flags are false.
                If UCase(Trim(.Item("rdoSettlePer").ToString)) = "TRUE" Then rdoSettlePer2.Checked = True
                If UCase(Trim(.Item("rdoSettleDollar").ToString)) = "TRUE" Then rdoSettleDollar2.Checked = True
                If UCase(Trim(.Item("LetterDays").ToString)) = "TRUE" Then rdoDays2.Checked = True
                If UCase(Trim(.Item("LetterMonthly").ToString)) = "TRUE" Then rdoMonthly2.Checked = True
                txtNumberofDays2.Text = Trim(.Item("NumberofDays").ToString)
                strActive = Trim(.Item("PaymentAmount").ToString)
                ' Formatted with the machine's currency settings. An empty value is skipped, and
                ' one that is not numeric raises an exception.
                If strActive > "" Then txtPaymentAmount2.Text = FormatCurrency(strActive)
                txtLetterSettlePer2.Text = Trim(.Item("LetterSettlePer").ToString)
                txtLetterSettle2.Text = Trim(.Item("LetterSettle").ToString)
                txtNotes2.Text = Trim(.Item("Notes").ToString)
                strActive = Trim(.Item("PaymentStartDate").ToString)
                If strActive > "" Then txtPaymentStartDate2.Text = CDate(strActive)
                txtLetterReviewDate2.Text = Trim(.Item("LetterReviewDate").ToString)
            End With
        End If

        ' Enabled only when debtor 2 is not held by another user.
        If m_shoIsLockedD2 = 0 Then EnableDebtor2Letters()
        m_shoDebtor2LettersChanged = 0
    End Sub

    ''' <summary>
    ''' Prepares debtor 1's letter note for SaveDebtor1Letters, which puts it inside a SQL literal.
    ''' </summary>
    Private Sub CheckLetter1()
        ' The escaped and trimmed note is kept in m_strTxtNotes1, and the box itself keeps the
        ' text as typed.
        m_strTxtNotes1 = DoubleQuotesDebt(txtNotes1.Text)
    End Sub

    ''' <summary>
    ''' Prepares debtor 2's letter note for SaveDebtor2Letters, which puts it inside a SQL literal.
    ''' </summary>
    Private Sub CheckLetter2()
        ' Keeps the escaped and trimmed note in m_strTxtNotes2; txtNotes2 is left unchanged.
        m_strTxtNotes2 = DoubleQuotesDebt(txtNotes2.Text)
    End Sub

    ''' <summary>
    ''' Fills lstDebtorList with the account's debtors (DebtorIndex), each item "Last, First" padded
    ''' and ending in "#" and the debtor's ID, which the form reads back after the last "#". The
    ''' payment tab's payer lists are refilled from it.
    ''' </summary>
    Private Sub PopulateDebtorList()
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim strName As String
        Dim strFirst As String
        Dim lngCount As Integer
        Dim lstValues As New List(Of Object)

        ' Emptied first, so an unreachable online database leaves an empty list instead of the
        ' previous account's debtors.
        lstDebtorList.Items.Clear()
        ' With no connection the payer lists are not refilled, since the exit comes before
        ' PopulateDebtorPayCombos.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub

        ' Only the two name columns and the ID are read, enough to build each list item.
        strSQL = "SELECT Debtors.D_LAST_NAME, Debtors.D_FIRST_NAME, Debtors.IDNumber"
        ' The join matches on OnlineID as well as IDNumber, so on an online database a debtor is
        ' paired only with its own company's index row.
        strSQL = strSQL & " FROM DebtorIndex INNER JOIN Debtors ON (DebtorIndex.IDNumber = Debtors.IDNumber)"
        strSQL = strSQL & " AND (DebtorIndex.OnlineID = Debtors.OnlineID)"
        strSQL = strSQL & " WHERE DebtorIndex.AccountNumber = ?"
        lstValues.Add(m_strAccountNumber)
        ' The online databases also filter on the company's OnlineID. The local database filters
        ' on the account alone.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND DebtorIndex.OnlineID = ?"
            lstValues.Add(p_strOnlineID(p_shoDataBase))
        End If
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())

        ' Rows come in the order the database returns them, since the query has no ORDER BY.
        For lngCount = 0 To recSelect.Rows.Count - 1
            strName = Trim(recSelect.Rows(lngCount)("D_LAST_NAME").ToString)
            strFirst = Trim(recSelect.Rows(lngCount)("D_FIRST_NAME").ToString)
            ' A blank first name leaves just the last name, with no trailing comma. Example: "Doe"
            ' and "Jane" give "Doe, Jane", while "Doe" and "" give "Doe".
            If strFirst > "" Then strName = strName & ", " & strFirst
            ' Same item form as SaveDebtor1: the name, 100 spaces, "#" and the trimmed ID, which
            ' is read back after the last "#".
            lstDebtorList.Items.Add(strName & Space(100) & "#" & Trim(recSelect.Rows(lngCount)("IDNumber").ToString))
        Next

        ' Keeps the payer lists in step with the debtor list just built.
        PopulateDebtorPayCombos()
    End Sub

    ''' <summary>
    ''' Refills the payer lists of the payment tab with the debtors of lstDebtorList. A payer
    ''' already chosen keeps its text.
    ''' </summary>
    Private Sub PopulateDebtorPayCombos()
        Dim cboPayer As ComboBox
        Dim strText As String

        ' Covers the five payer lists and cboPaidID, each given the same items as lstDebtorList.
        For Each cboPayer In New ComboBox() {cboDebtorPay1, cboDebtorPay2, cboDebtorPay3, cboDebtorPay4, cboDebtorPay5, cboPaidID}
            ' Clearing the items can reset the selection and the shown text, so the text is saved
            ' first.
            strText = cboPayer.Text
            ' The old items are removed, so a debtor no longer on the account drops out of the
            ' list.
            cboPayer.Items.Clear()
            For Each objItem As Object In lstDebtorList.Items
                cboPayer.Items.Add(objItem)
            Next
            ' Puts back the saved text, even when it no longer matches any item.
            cboPayer.Text = strText
        Next
    End Sub

    ''' <summary>
    ''' Offers the names of debtor 1 and debtor 2 in the judgment's defendant name lines and the
    ''' garnishment's debtor names. Text already in a box stays.
    ''' </summary>
    Private Sub PopDebtorPullName()
        ' Collects the distinct non-empty names once, and the same set is then given to every box.
        Dim lstNames As New List(Of String)
        Dim strName As String
        Dim strText As String
        Dim cboName As ComboBox

        ' Four candidates in order: debtor 1's mail name, debtor 1's "First Last", then the same
        ' two for debtor 2. Example: first "Jane" and last "Doe" give "Jane Doe", and a blank
        ' first name gives just "Doe" after the trim.
        For Each strName In New String() {Trim(txtD_MAILNAME1.Text), Trim(txtD_FIRST_NAME1.Text & " " & txtD_LAST_NAME1.Text),
                                          Trim(txtD_MAILNAME2.Text), Trim(txtD_FIRST_NAME2.Text & " " & txtD_LAST_NAME2.Text)}
            ' Empty names and repeats are skipped. Contains compares case-sensitively, so "Jane
            ' Doe" and "JANE DOE" both stay.
            If strName > "" And Not lstNames.Contains(strName) Then lstNames.Add(strName)
        Next

        ' The three defendant name lines and the four garnishment name boxes all get the same
        ' list.
        For Each cboName In New ComboBox() {cboDNameLine1, cboDNameLine2, cboDNameLine3, cboDebtorName1, cboDebtorName2, cboDebtorName3, cboDebtorName4}
            strText = cboName.Text
            cboName.Items.Clear()
            For Each strName In lstNames
                cboName.Items.Add(strName)
            Next
            ' Restores the text typed or chosen before the refill.
            cboName.Text = strText
        Next
    End Sub

    ''' <summary>
    ''' Offers the address lines of debtor 1 and debtor 2 (street, then "City, State Zip") in the
    ''' judgment's defendant address lines. Text already in a box stays.
    ''' </summary>
    Private Sub PopDebtorPullAddress()
        ' Collects the distinct non-empty address lines, in slot order, for the three defendant
        ' address boxes.
        Dim lstLines As New List(Of String)
        Dim strLine As String
        Dim strText As String
        Dim cboAddress As ComboBox

        ' Each debtor gives a street line and a "City, State Zip" line. Example: "Dover", "DE",
        ' "19901" gives "Dover, DE 19901". With all three boxes blank the joined text ",  " trims
        ' to ",".
        For Each strLine In New String() {Trim(txtD_ADDRESS1.Text), Trim(Trim(txtD_CITY1.Text) & ", " & Trim(txtD_State1.Text) & " " & Trim(txtD_Zip1.Text)),
                                          Trim(txtD_ADDRESS2.Text), Trim(Trim(txtD_CITY2.Text) & ", " & Trim(txtD_State2.Text) & " " & Trim(txtD_Zip2.Text))}
            ' A bare "," comes only from blank city, state and zip, and it is dropped here. A
            ' partly blank line such as ",  19901" is kept.
            If strLine = "," Then strLine = ""
            ' Empty lines and exact repeats are skipped, so two debtors at the same address show
            ' it once.
            If strLine > "" And Not lstLines.Contains(strLine) Then lstLines.Add(strLine)
        Next

        ' The three defendant address boxes each get the same lines, and their current text is
        ' kept.
        For Each cboAddress In New ComboBox() {cboDef1Address, cboDef2Address, cboDef3Address}
            strText = cboAddress.Text
            cboAddress.Items.Clear()
            For Each strLine In lstLines
                cboAddress.Items.Add(strLine)
            Next
            cboAddress.Text = strText
        Next
    End Sub

    ''' <summary>
    ''' Capitalises each word of m_strSender in place; the Leave handlers put the lower-cased text
    ''' there and read it back ("mary ann o'neil" gives "Mary Ann O'neil").
    ''' </summary>
    Private Sub UpLow()
        ' ProperCase also lowers the letters after the first of each word, so "McDONALD" becomes
        ' "Mcdonald".
        m_strSender = StrConv(m_strSender, VbStrConv.ProperCase)
    End Sub

#End Region

#Region "Judgment tab look-ups, user-defined fields and solicitation letters"

    ''' <summary>
    ''' Fills the court list of the judgment tab with the courts kept in Courts_Sheriffs.
    ''' </summary>
    Private Sub PopulateCourt()
        ' The court list is read fresh each time, so courts added elsewhere appear on the next
        ' call.
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim strText As String
        Dim lngCount As Integer
        Dim lstValues As New List(Of Object)

        ' With an unreachable online database the list keeps its current items.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub

        ' Only ListName is needed, and the sheriffs' details in the same table are not read.
        strSQL = "SELECT ListName FROM Courts_Sheriffs"
        ' On an online database only the company's own courts are listed; the local database lists
        ' every row.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " WHERE OnlineID = ?"
            lstValues.Add(p_strOnlineID(p_shoDataBase))
        End If
        ' ORDER BY comes after any WHERE, so the court list is alphabetical in both cases.
        strSQL = strSQL & " ORDER BY ListName"
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())

        ' Saved before the items are cleared, since clearing them can reset the shown court.
        strText = cboCourt.Text
        cboCourt.Items.Clear()
        For lngCount = 0 To recSelect.Rows.Count - 1
            ' Blank names are skipped, and each name is trimmed once for the test and again for
            ' the item.
            If Trim(recSelect.Rows(lngCount)("ListName").ToString) > "" Then cboCourt.Items.Add(Trim(recSelect.Rows(lngCount)("ListName").ToString))
        Next
        ' Puts back the court shown before, even if it is not in the refreshed list.
        cboCourt.Text = strText
    End Sub

    ''' <summary>
    ''' Fills the debt pool list with the pools kept in DebtPools.
    ''' </summary>
    Private Sub PopulatePool()
        ' Pools are read fresh each time, and the current text is kept across the refill.
        Dim recSelect As DataTable
        Dim strText As String
        Dim lngCount As Integer

        ' An unreachable online database leaves the pool list as it is.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub

        ' The query has no OnlineID condition, so on an online database every row of DebtPools is
        ' listed, in alphabetical order.
        recSelect = FillTableDebt("SELECT DebtPool FROM DebtPools ORDER BY DebtPool")

        strText = cboDebtPool.Text
        cboDebtPool.Items.Clear()
        ' Blank pool names are left out of the list.
        For lngCount = 0 To recSelect.Rows.Count - 1
            If Trim(recSelect.Rows(lngCount)("DebtPool").ToString) > "" Then cboDebtPool.Items.Add(Trim(recSelect.Rows(lngCount)("DebtPool").ToString))
        Next
        cboDebtPool.Text = strText
    End Sub

    ''' <summary>
    ''' Loads the account's user-defined fields (DefinedFields), the inverse of SaveUserDefined.
    ''' </summary>
    Private Sub PopulateUserDefined()
        ' Fills the thirty user-defined boxes from the account's DefinedFields row, matching each
        ' box to its column by position.
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim lstValues As New List(Of Object)
        Dim txtField As TextBox
        Dim shoField As Short

        ' Clearing first means an account without a row shows empty boxes, not the previous
        ' account's values.
        ClearUserDefined()
        ' With no connection to an online database the cleared boxes stay empty.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub

        ' DefinedFields holds one row for each account, and only Rows(0) is read below.
        strSQL = "SELECT DefinedFields.* FROM DefinedFields WHERE AccountNumber = ?"
        lstValues.Add(m_strAccountNumber)
        AddOnlineFilter(strSQL, lstValues)
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())

        ' With no row the boxes stay cleared.
        If recSelect.Rows.Count > 0 Then
            shoField = 0
            ' The array order sets which column fills each box, and it must keep txtUserDefined1
            ' to 30 in sequence.
            For Each txtField In New TextBox() {txtUserDefined1, txtUserDefined2, txtUserDefined3, txtUserDefined4, txtUserDefined5,
                                                txtUserDefined6, txtUserDefined7, txtUserDefined8, txtUserDefined9, txtUserDefined10,
                                                txtUserDefined11, txtUserDefined12, txtUserDefined13, txtUserDefined14, txtUserDefined15,
                                                txtUserDefined16, txtUserDefined17, txtUserDefined18, txtUserDefined19, txtUserDefined20,
                                                txtUserDefined21, txtUserDefined22, txtUserDefined23, txtUserDefined24, txtUserDefined25,
                                                txtUserDefined26, txtUserDefined27, txtUserDefined28, txtUserDefined29, txtUserDefined30}
                ' Counted before use, so the first box reads column 1, not 0.
                shoField = shoField + 1
                ' The column name is built from the count. Example: the seventh box reads
                ' "UserDefinedDF7". A null column shows as empty.
                txtField.Text = Trim(recSelect.Rows(0)("UserDefinedDF" & shoField).ToString)
            Next
        End If
        ' Cleared after loading, so the filled boxes are not counted as edits.
        m_shoUserDefinedChanged = 0
    End Sub

    ''' <summary>
    ''' Loads the account's solicitation letters (the DebtorLetters row "solicitation1"). With no
    ''' row txtCaseNumberLetters stays empty, so SaveSolicitationLetters adds one.
    ''' </summary>
    Private Sub PopulateSolicitationLetters()
        ' The solicitation schedule lives in DebtorLetters as well, under a fixed ID in place of a
        ' debtor's.
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim strActive As String
        Dim lstValues As New List(Of Object)

        ' Clearing first means an account without a solicitation row shows empty fields.
        ClearSolicitationLetters()
        ' An unreachable online database leaves the cleared fields.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub

        ' The fixed IDNumber 'solicitation1' sets the account's solicitation row apart from its
        ' debtors' letter rows. Only the account number is bound.
        strSQL = "SELECT DebtorLetters.* FROM DebtorLetters WHERE AccountNumber = ? AND IDNumber = 'solicitation1'"
        lstValues.Add(m_strAccountNumber)
        ' Adds OnlineID after the account number on the online databases.
        AddOnlineFilter(strSQL, lstValues)
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())

        ' With no row the fields stay cleared, which tells SaveSolicitationLetters to insert one.
        If recSelect.Rows.Count > 0 Then
            With recSelect.Rows(0)
                ' A filled case box marks that the row exists.
                txtCaseNumberLetters.Text = Trim(.Item("AccountNumber").ToString)
                txtIDNumberSolicit.Text = Trim(.Item("IdNumber").ToString)
                ' Only letters 2 to 11 of the row are loaded here, each with its flag, printed
                ' date and to-print date.
                chkLetter02.Checked = (UCase(Trim(.Item("Letter2").ToString)) = "TRUE")
                lblPrintedDate02.Text = Trim(.Item("PrintedDateLetter2").ToString)
                txtToPrintDate02.Text = Trim(.Item("ToPrintDateLetter2").ToString)
                chkLetter03.Checked = (UCase(Trim(.Item("Letter3").ToString)) = "TRUE")
                lblPrintedDate03.Text = Trim(.Item("PrintedDateLetter3").ToString)
                txtToPrintDate03.Text = Trim(.Item("ToPrintDateLetter3").ToString)
                chkLetter04.Checked = (UCase(Trim(.Item("Letter4").ToString)) = "TRUE")
                lblPrintedDate04.Text = Trim(.Item("PrintedDateLetter4").ToString)
                txtToPrintDate04.Text = Trim(.Item("ToPrintDateLetter4").ToString)
                chkLetter05.Checked = (UCase(Trim(.Item("Letter5").ToString)) = "TRUE")
                lblPrintedDate05.Text = Trim(.Item("PrintedDateLetter5").ToString)
                txtToPrintDate05.Text = Trim(.Item("ToPrintDateLetter5").ToString)
                chkLetter06.Checked = (UCase(Trim(.Item("Letter6").ToString)) = "TRUE")
                lblPrintedDate06.Text = Trim(.Item("PrintedDateLetter6").ToString)
                txtToPrintDate06.Text = Trim(.Item("ToPrintDateLetter6").ToString)
                chkLetter07.Checked = (UCase(Trim(.Item("Letter7").ToString)) = "TRUE")
                lblPrintedDate07.Text = Trim(.Item("PrintedDateLetter7").ToString)
                txtToPrintDate07.Text = Trim(.Item("ToPrintDateLetter7").ToString)
                chkLetter08.Checked = (UCase(Trim(.Item("Letter8").ToString)) = "TRUE")
                lblPrintedDate08.Text = Trim(.Item("PrintedDateLetter8").ToString)
                txtToPrintDate08.Text = Trim(.Item("ToPrintDateLetter8").ToString)
                chkLetter09.Checked = (UCase(Trim(.Item("Letter9").ToString)) = "TRUE")
                lblPrintedDate09.Text = Trim(.Item("PrintedDateLetter9").ToString)
                txtToPrintDate09.Text = Trim(.Item("ToPrintDateLetter9").ToString)
                chkLetter10.Checked = (UCase(Trim(.Item("Letter10").ToString)) = "TRUE")
                lblPrintedDate10.Text = Trim(.Item("PrintedDateLetter10").ToString)
                txtToPrintDate10.Text = Trim(.Item("ToPrintDateLetter10").ToString)
                chkLetter11.Checked = (UCase(Trim(.Item("Letter11").ToString)) = "TRUE")
                lblPrintedDate11.Text = Trim(.Item("PrintedDateLetter11").ToString)
                txtToPrintDate11.Text = Trim(.Item("ToPrintDateLetter11").ToString)
                ' Days and Monthly are only switched on, never off, so with both flags false the
                ' cleared state remains.
                If UCase(Trim(.Item("LetterDays").ToString)) = "TRUE" Then rdoDays.Checked = True
                If UCase(Trim(.Item("LetterMonthly").ToString)) = "TRUE" Then rdoMonthly.Checked = True
                txtNumberofDays.Text = Trim(.Item("NumberofDays").ToString)
                strActive = Trim(.Item("PaymentStartDate").ToString)
                ' Read through CDate and shown in the machine's short date form. An unreadable
                ' date raises an exception.
                If strActive > "" Then txtPaymentStartDate.Text = CDate(strActive)
                txtReviewDate.Text = Trim(.Item("LetterReviewDate").ToString)
            End With
        End If
        ' Cleared after loading, so the filled fields are not counted as edits.
        m_shoSolicitationLettersChanged = 0
    End Sub

    ''' <summary>
    ''' Prepares the judgment tab's court and agreement fields for SaveLetterTable, which puts them
    ''' inside SQL literals.
    ''' </summary>
    Private Sub CheckLetterTable()
        ' Each value is trimmed and has its single quotes doubled, and is kept in its m_strTxt
        ' field for SaveLetterTable. The boxes themselves keep the text as typed.
        m_strTxtCourt1 = DoubleQuotesDebt(cboCourt.Text)
        m_strTxtCourtAddress1 = DoubleQuotesDebt(txtCourtAddress.Text)
        m_strTxtCounty1 = DoubleQuotesDebt(txtCounty.Text)
        m_strTxtState1 = DoubleQuotesDebt(txtState.Text)
        m_strTxtJCAgreementName1 = DoubleQuotesDebt(txtJCAgreementName.Text)
        m_strTxtJDAgreementName1 = DoubleQuotesDebt(txtJDAgreementName.Text)
    End Sub

#End Region

End Class
