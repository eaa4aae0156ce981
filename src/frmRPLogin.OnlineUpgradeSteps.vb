Imports System.Data.OleDb

Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    ' UpdateOnline calls UpdateOnline1 to 5 while their DBChanges marker is missing and never adds
    ' that marker itself, so each of them adds its own marker last. A failure leaves the Sub before
    ' the marker, and the step runs again at the next login.

    Private Sub UpdateOnline1()
        ' The marker column is the only statement here, so once it exists UpdateOnline stops
        ' calling this Sub. The one-character column holds no data that this Sub writes; only its
        ' presence counts.
        m_strSQL = "ALTER TABLE DBChanges ADD UpdateDone20101230 varchar(1);"
        WriteOnline()
    End Sub

    ''' <summary>
    ''' This has the same form as UpdateOnline1, with its own dated marker. ALTER TABLE ADD fails on
    ''' SQL Server when the column already exists, so the statement can only succeed once.
    ''' </summary>
    Private Sub UpdateOnline2()
        m_strSQL = "ALTER TABLE DBChanges ADD UpdateDone20110220 varchar(1);"
        WriteOnline()
    End Sub

    Private Sub UpdateOnline3()
        m_strSQL = "ALTER TABLE DBChanges ADD UpdateDone20110325 varchar(1);"
        WriteOnline()
    End Sub

    Private Sub UpdateOnline4()
        m_strSQL = "ALTER TABLE DBChanges ADD UpdateDone20110421 varchar(1);"
        WriteOnline()
    End Sub

    Private Sub UpdateOnline5()
        m_strSQL = "ALTER TABLE DBChanges ADD UpdateDone20110516 varchar(1);"
        WriteOnline()
    End Sub

    ''' <summary>
    ''' The online twin of UpdateMainData3 (07/14/2011), run while DBChanges.UpdateDone20110726 is
    ''' missing: the same steps and markers, in the SQL Server syntax of UpdateOnline7. Payment1's
    ''' step is left to the local CorrectPayment1, and the PreferencesOther IDNUMBERS drop to
    ''' UpdateOnline7. UpdateOnline adds the 20110726 markers after it.
    ''' </summary>
    Private Sub UpdateOnline6()
        ' Precondition: m_shoUpdateOnline is 1 to 5. For any other value cmdOnline stays Nothing,
        ' and the first step that adds parameters throws.
        Dim cmdOnline As OleDbCommand = Nothing
        ' The three arrays run in parallel. Index 0 is not used, and rows 1 to 35 each pair a
        ' table and column with the marker that records that row's change.
        Dim aryTable(35) As String
        Dim aryColumn(35) As String
        Dim aryMarker(35) As String
        Dim shoRow As Short
        Dim intCount1 As Integer
        Dim intCount2 As Short
        Dim strSSN As String
        Dim strFullName As String
        Dim strAddress1 As String
        Dim strAddress2 As String
        Dim strIdNumber As String
        Dim strActive As String
        ' Slots 1 to 4 hold the four DebtorSSN columns of one garnishment, and slot 0 is not used.
        Dim strDSSNI(4) As String

        ' The command of the database being updated, for the statements that carry parameters.
        Select Case m_shoUpdateOnline
            Case (1)
                cmdOnline = m_commandDB1
            Case (2)
                cmdOnline = m_commandDB2
            Case (3)
                cmdOnline = m_commandDB3
            Case (4)
                cmdOnline = m_commandDB4
            Case (5)
                cmdOnline = m_commandDB5
        End Select

        ' Key columns widened to 25 characters, each under its own marker (20110630 and 20110707).
        aryTable(1) = "Courts_Sheriffs" : aryColumn(1) = "IdNumber" : aryMarker(1) = "UpdateCourtsID20110630"
        aryTable(2) = "DebtorIndex" : aryColumn(2) = "IdNumber" : aryMarker(2) = "UpdateDebtorIndexID20110630"
        aryTable(3) = "DebtorLetters" : aryColumn(3) = "IdNumber" : aryMarker(3) = "UpdateDebtorLettersID20110630"
        aryTable(4) = "Debtors" : aryColumn(4) = "IdNumber" : aryMarker(4) = "UpdateDebtorsID20110630"
        aryTable(5) = "Garnishees" : aryColumn(5) = "IdNumber" : aryMarker(5) = "UpdateGarnisheesID20110630"
        aryTable(6) = "HistoryC" : aryColumn(6) = "IdNumber" : aryMarker(6) = "UpdateHistoryCID20110630"
        aryTable(7) = "HistoryD" : aryColumn(7) = "IdNumber" : aryMarker(7) = "UpdateHistoryDID20110630"
        aryTable(8) = "LetterTable" : aryColumn(8) = "IdNumber" : aryMarker(8) = "UpdateLetterTableID20110630"
        aryTable(9) = "LoanMod" : aryColumn(9) = "IdNumber" : aryMarker(9) = "UpdateLoanModID20110630"
        aryTable(10) = "MainMenu" : aryColumn(10) = "IdNumber" : aryMarker(10) = "UpdateMainMenuID20110630"
        aryTable(11) = "MonthlyDetailTable" : aryColumn(11) = "IdNumber" : aryMarker(11) = "UpdateMonthlyDetailID20110630"
        aryTable(12) = "OtherAddresses" : aryColumn(12) = "IdNumber" : aryMarker(12) = "UpdateOtherAddressesID20110630"
        aryTable(13) = "Payment2" : aryColumn(13) = "IdNumber" : aryMarker(13) = "UpdatePayment2ID20110630"
        aryTable(14) = "Score" : aryColumn(14) = "IdNumber" : aryMarker(14) = "UpdateScoreID20110630"
        ' Rows 15 to 23 widen columns other than IdNumber, so aryColumn differs from row to row
        ' here.
        aryTable(15) = "Expenses" : aryColumn(15) = "CreditorID" : aryMarker(15) = "UpdateExpensesID20110630"
        aryTable(16) = "HistoryA" : aryColumn(16) = "NotesID" : aryMarker(16) = "UpdateHistoryAID20110630"
        ' HistoryC and HistoryD appear a second time, for NotesID. Their markers carry a 1 so they
        ' stay distinct from the markers of rows 6 and 7.
        aryTable(17) = "HistoryC" : aryColumn(17) = "NotesID" : aryMarker(17) = "UpdateHistoryC1ID20110630"
        aryTable(18) = "HistoryD" : aryColumn(18) = "NotesID" : aryMarker(18) = "UpdateHistoryD1ID20110630"
        ' The marker is the column number run into the date. For example, "UpdatePayment11" and
        ' "20110630" give UpdatePayment1120110630 for DebtorPay1.
        aryTable(19) = "Payment1" : aryColumn(19) = "DebtorPay1" : aryMarker(19) = "UpdatePayment1120110630"
        aryTable(20) = "Payment1" : aryColumn(20) = "DebtorPay2" : aryMarker(20) = "UpdatePayment1220110630"
        aryTable(21) = "Payment1" : aryColumn(21) = "DebtorPay3" : aryMarker(21) = "UpdatePayment1320110630"
        aryTable(22) = "Payment1" : aryColumn(22) = "DebtorPay4" : aryMarker(22) = "UpdatePayment1420110630"
        aryTable(23) = "Payment1" : aryColumn(23) = "DebtorPay5" : aryMarker(23) = "UpdatePayment1520110630"
        aryTable(24) = "RPSyncMD"
        aryTable(25) = "RPSyncMC"
        aryTable(26) = "RPSyncC"
        aryTable(27) = "RPSyncCourts"
        aryTable(28) = "RPSyncD"
        aryTable(29) = "RPSyncDeleteC"
        aryTable(30) = "RPSyncDeleteCourts"
        aryTable(31) = "RPSyncDeleteD"
        aryTable(32) = "RPSyncDeleteGarnishees"
        aryTable(33) = "RPSyncDeleteLoanMod"
        aryTable(34) = "RPSyncGarnishees"
        aryTable(35) = "RPSyncLoanMod"
        ' Rows 24 to 35 all widen IdNumber. Each marker is the table name plus the date, so row 24
        ' gets RPSyncMD20110707.
        For shoRow = 24 To 35
            aryColumn(shoRow) = "IdNumber"
            aryMarker(shoRow) = aryTable(shoRow) & "20110707"
        Next

        ' For each row, the probe succeeds when the marker already exists and the row is skipped.
        ' Otherwise the column is widened first and the marker added second, so a failed widen
        ' leaves no marker. An exception inside the Catch is not caught here and ends the whole
        ' Sub.
        For shoRow = 1 To 35
            Try
                m_strSQL = "SELECT " & aryMarker(shoRow) & " FROM DBChanges;"
                ' The probe works only if ReadOnline7 raises an error when the marker column is
                ' missing from DBChanges.
                ReadOnline7()
            Catch ex As Exception
                ' Table, column and marker names come only from the lists above.
                m_strSQL = "ALTER TABLE " & aryTable(shoRow) & " ALTER COLUMN " & aryColumn(shoRow) & " varchar(25);"
                WriteOnline()
                m_strSQL = "ALTER TABLE DBChanges ADD " & aryMarker(shoRow) & " varchar(1);"
                WriteOnline()
            End Try

            ' This is the progress tick after each row. The counter wraps to 0 once it passes
            ' m_shoBarMax, so Value never exceeds it. For example, with a maximum of 100, the
            ' value 100 becomes 101 and then 0. DoEvents keeps the form painting during the long
            ' run.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next

        ' Garnishments get the IdNumber of the garnishee whose list or full name and address they
        ' carry.
        Try
            ' This step's marker is UpdateGar20110707. Its presence skips the whole garnishment
            ' matching.
            m_strSQL = "SELECT UpdateGar20110707 FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            ' Every garnishee is read, and each one's IdNumber is then written to every
            ' garnishment that matches it.
            m_strSQL = "SELECT ListName, FullName, Address1, Address2, IdNumber FROM Garnishees;"
            ReadOnline7()
            ' With no garnishees nothing is updated, but the marker below is still added.
            If m_recSelectOnline7.Rows.Count > 0 Then
                For intCount1 = 0 To m_recSelectOnline7.Rows.Count - 1
                    ' In this step strSSN carries the garnishee's ListName.
                    strSSN = Trim(m_recSelectOnline7.Rows(intCount1).Item("ListName").ToString())
                    strFullName = Trim(m_recSelectOnline7.Rows(intCount1).Item("FullName").ToString())
                    strAddress1 = Trim(m_recSelectOnline7.Rows(intCount1).Item("Address1").ToString())
                    strAddress2 = Trim(m_recSelectOnline7.Rows(intCount1).Item("Address2").ToString())
                    strIdNumber = Trim(m_recSelectOnline7.Rows(intCount1).Item("IdNumber").ToString())

                    ' A garnishment matches when GarnisheeName equals either the list name or the
                    ' full name, and both address lines are equal. If two garnishees match the
                    ' same garnishment, the one read later writes last and its IdNumber stays.
                    m_strSQL = "UPDATE Garnishments SET GarnisheeIdNumber = ?"
                    m_strSQL = m_strSQL & " WHERE (GarnisheeName = ? OR GarnisheeName = ?)"
                    m_strSQL = m_strSQL & " AND GarnisheeAddress1 = ? AND GarnisheeAddress2 = ?;"
                    ' OLE DB binds the ? placeholders by position, in this order.
                    cmdOnline.Parameters.Clear()
                    cmdOnline.Parameters.AddWithValue("GarnisheeIdNumber", strIdNumber)
                    cmdOnline.Parameters.AddWithValue("FullName", strFullName)
                    cmdOnline.Parameters.AddWithValue("ListName", strSSN)
                    cmdOnline.Parameters.AddWithValue("Address1", strAddress1)
                    cmdOnline.Parameters.AddWithValue("Address2", strAddress2)
                    WriteOnline()
                    ' Clearing after the write keeps these values off the statements without
                    ' parameters that later run through WriteOnline.
                    cmdOnline.Parameters.Clear()
                Next
            End If

            ' The marker is written only after every garnishee has been processed. A failure in
            ' the loop leaves it missing, so the whole matching runs again.
            m_strSQL = "ALTER TABLE DBChanges ADD UpdateGar20110707 varchar(1);"
            WriteOnline()
            ' The older marker of this step may not exist; its drop is allowed to fail.
            m_strSQL = "ALTER TABLE DBChanges DROP COLUMN UpdateGar20110701;"
            Try
                WriteOnline()
            Catch ex2 As Exception
            End Try
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' UserDefined1 to 30 become UserDefinedDF1 to 30 in DefinedFields and UserDefinedDL1 to 30
        ' in DefinedLabels: add, copy, drop. Once the old column is gone the probe throws and the
        ' rename is skipped.
        For shoRow = 1 To 30
            Try
                ' The probe reads the old column. It throws once the rename is done, and the Catch
                ' then skips the remaining three statements for this number.
                m_strSQL = "SELECT UserDefined" & Trim(CStr(shoRow)) & " FROM DefinedFields;"
                ReadOnline7()
                ' DefinedFields gets width 60, while DefinedLabels below gets width 20.
                m_strSQL = "ALTER TABLE DefinedFields ADD UserDefinedDF" & Trim(CStr(shoRow)) & " varchar(60);"
                WriteOnline()
                ' The copy runs before the drop so the values survive. Any failure among the four
                ' statements is swallowed, and the loop goes on to the next number.
                m_strSQL = "UPDATE DefinedFields SET UserDefinedDF" & Trim(CStr(shoRow)) & " = UserDefined" & Trim(CStr(shoRow)) & ";"
                WriteOnline()
                m_strSQL = "ALTER TABLE DefinedFields DROP COLUMN UserDefined" & Trim(CStr(shoRow)) & ";"
                WriteOnline()
            Catch ex As Exception
            End Try

            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next
        For shoRow = 1 To 30
            Try
                ' This is the same add, copy and drop sequence as above, applied to DefinedLabels
                ' with the DL suffix.
                m_strSQL = "SELECT UserDefined" & Trim(CStr(shoRow)) & " FROM DefinedLabels;"
                ReadOnline7()
                m_strSQL = "ALTER TABLE DefinedLabels ADD UserDefinedDL" & Trim(CStr(shoRow)) & " varchar(20);"
                WriteOnline()
                m_strSQL = "UPDATE DefinedLabels SET UserDefinedDL" & Trim(CStr(shoRow)) & " = UserDefined" & Trim(CStr(shoRow)) & ";"
                WriteOnline()
                m_strSQL = "ALTER TABLE DefinedLabels DROP COLUMN UserDefined" & Trim(CStr(shoRow)) & ";"
                WriteOnline()
            Catch ex As Exception
            End Try

            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next

        Try
            ' The SubPrime step has its own marker, SubPrime20110719. Both tables are widened
            ' before the marker is added.
            m_strSQL = "SELECT SubPrime20110719 FROM DBChanges;"
            ReadOnline7()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE SubPrime ALTER COLUMN DebtorIdNumber varchar(25);"
            WriteOnline()
            m_strSQL = "ALTER TABLE SubPrime2 ALTER COLUMN DebtorIdNumber varchar(25);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD SubPrime20110719 varchar(1);"
            WriteOnline()
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' Garnishments get DebtorID1 to 4 from the debtors whose D_SSN matches their SSN slots, and
        ' each such debtor on an active garnishment gets Active_Execution TRUE. The step is detected
        ' by the DebtorID1 column itself.
        Try
            m_strSQL = "SELECT DebtorID1 FROM Garnishments;"
            ReadOnline7()
        Catch ex As Exception
            ' DebtorID1 is added first, and from the moment it exists the probe above succeeds, so
            ' this Catch is not entered again.
            m_strSQL = "ALTER TABLE Garnishments ADD DebtorID1 varchar(25);"
            WriteOnline()
            m_strSQL = "ALTER TABLE Garnishments ADD DebtorID2 varchar(25);"
            WriteOnline()
            m_strSQL = "ALTER TABLE Garnishments ADD DebtorID3 varchar(25);"
            WriteOnline()
            m_strSQL = "ALTER TABLE Garnishments ADD DebtorID4 varchar(25);"
            WriteOnline()

            ' Every debtor is reset first, so after the loop only debtors found on an active
            ' garnishment have Active_Execution TRUE.
            m_strSQL = "UPDATE Debtors SET Active_Execution = FALSE;"
            WriteOnline()

            ' The garnishments stay in m_recSelectOnline7 for the loop; each debtor lookup goes to
            ' m_recSelectOnline6 on the same connection.
            m_strSQL = "SELECT DebtorSSN1, DebtorSSN2, DebtorSSN3, DebtorSSN4,"
            m_strSQL = m_strSQL & " ActiveGarnishment FROM Garnishments;"
            ' This read replaces the garnishee rows in m_recSelectOnline7, which the earlier step
            ' no longer needs.
            ReadOnline7()
            If m_recSelectOnline7.Rows.Count > 0 Then
                For intCount1 = 0 To m_recSelectOnline7.Rows.Count - 1
                    strDSSNI(1) = Trim(m_recSelectOnline7.Rows(intCount1).Item("DebtorSSN1").ToString())
                    strDSSNI(2) = Trim(m_recSelectOnline7.Rows(intCount1).Item("DebtorSSN2").ToString())
                    strDSSNI(3) = Trim(m_recSelectOnline7.Rows(intCount1).Item("DebtorSSN3").ToString())
                    strDSSNI(4) = Trim(m_recSelectOnline7.Rows(intCount1).Item("DebtorSSN4").ToString())
                    strActive = Trim(m_recSelectOnline7.Rows(intCount1).Item("ActiveGarnishment").ToString())
                    ' Only the two literals can reach the SQL below, where OnlineSQL quotes them.
                    If UCase(strActive) = "TRUE" Then
                        strActive = "TRUE"
                    Else
                        strActive = "FALSE"
                    End If

                    For intCount2 = 1 To 4
                        ' Empty SSN slots are skipped, because a trimmed empty string is not
                        ' greater than "".
                        If strDSSNI(intCount2) > "" Then
                            m_strSQL = "SELECT IdNumber FROM Debtors WHERE D_SSN = ?;"
                            ' A new adapter is built on the same connection as cmdOnline for each
                            ' lookup. Only the first matching debtor row is used when several
                            ' share a D_SSN.
                            m_daDataAdapterOnline6 = New OleDb.OleDbDataAdapter(m_strSQL, cmdOnline.Connection)
                            m_daDataAdapterOnline6.SelectCommand.Parameters.AddWithValue("D_SSN", strDSSNI(intCount2))
                            m_recSelectOnline6.Clear()
                            m_daDataAdapterOnline6.Fill(m_recSelectOnline6)
                            If m_recSelectOnline6.Rows.Count > 0 Then
                                strIdNumber = Trim(m_recSelectOnline6.Rows(0).Item("IdNumber").ToString())
                                ' shoRow is free for reuse here, since the earlier loops over it
                                ' have ended. All four slots are tried because the same SSN may
                                ' sit in a different slot on other garnishments.
                                For shoRow = 1 To 4
                                    ' The statement touches every garnishment whose slot holds
                                    ' this SSN, not only the current row. Writing the same
                                    ' IdNumber again on later passes changes nothing.
                                    m_strSQL = "UPDATE Garnishments SET DebtorID" & Trim(CStr(shoRow)) & " = ?"
                                    m_strSQL = m_strSQL & " WHERE DebtorSSN" & Trim(CStr(shoRow)) & " = ?;"
                                    cmdOnline.Parameters.Clear()
                                    cmdOnline.Parameters.AddWithValue("DebtorID", strIdNumber)
                                    cmdOnline.Parameters.AddWithValue("DebtorSSN", strDSSNI(intCount2))
                                    WriteOnline()
                                    cmdOnline.Parameters.Clear()
                                Next
                                ' Only TRUE is written, because FALSE was already set for every
                                ' debtor before the loop.
                                If strActive = "TRUE" Then
                                    m_strSQL = "UPDATE Debtors SET Active_Execution = " & strActive
                                    m_strSQL = m_strSQL & " WHERE IdNumber = ?;"
                                    cmdOnline.Parameters.Clear()
                                    cmdOnline.Parameters.AddWithValue("IdNumber", strIdNumber)
                                    WriteOnline()
                                    cmdOnline.Parameters.Clear()
                                End If
                            End If
                        End If
                    Next
                Next
            End If
        End Try

        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Runs at every UpdateOnline pass, with no marker: the online twin of the DebtPool clean-up the
    ''' local upgrade runs on every call (frmRPSplashScreen UpdateBKData). Afterwards no MainMenu or
    ''' Judgment row has '', NULL or '1' in DebtPool.
    ''' </summary>
    Private Sub UpdateOnline9()
        ' Empty and NULL values are mapped first, then '1'. Both become 'Main', so the order of
        ' the four statements does not change the result.
        m_strSQL = "UPDATE MainMenu SET DebtPool = 'Main'"
        m_strSQL = m_strSQL & " WHERE (DebtPool = '' OR DebtPool IS NULL);"
        WriteOnline()

        m_strSQL = "UPDATE Judgment SET DebtPool = 'Main'"
        m_strSQL = m_strSQL & " WHERE (DebtPool = '' OR DebtPool IS NULL);"
        WriteOnline()

        m_strSQL = "UPDATE MainMenu SET DebtPool = 'Main'"
        m_strSQL = m_strSQL & " WHERE DebtPool = '1';"
        WriteOnline()

        m_strSQL = "UPDATE Judgment SET DebtPool = 'Main'"
        m_strSQL = m_strSQL & " WHERE DebtPool = '1';"
        WriteOnline()
    End Sub

    ''' <summary>
    ''' Users.mdb ProgramSettings step of 2012-08-13, run while UpdateDone20120813A is missing: the
    ''' settings for e-searches 3 and 4 and sub prime search 2, whose Debtors columns UpdateOnline8
    ''' and UpdateMainData5 add on the same date and which the preferences read. Each column is
    ''' probed first, so the second run finds them in place; a failed ALTER leaves to the caller.
    ''' </summary>
    Private Sub UpdateProgramSettings1()
        ' Each field pairs with its Jet column type in aryType at the same index, and index 0 is
        ' not used.
        Dim aryField(5) As String
        Dim aryType(5) As String
        Dim shoRow As Short

        aryField(1) = "ActivateESearch3" : aryType(1) = "yesno"
        aryField(2) = "ActivateESearch4" : aryType(2) = "yesno"
        aryField(3) = "ESearchCount3" : aryType(3) = "char(3)"
        aryField(4) = "ESearchCount4" : aryType(4) = "char(3)"
        aryField(5) = "ActivateSubPrime2" : aryType(5) = "yesno"

        For shoRow = 1 To 5
            Try
                m_strSQL = "SELECT " & aryField(shoRow) & " FROM ProgramSettings;"
                ' The connection is reopened before each statement when it is Closed or Broken.
                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                m_daDataAdapter = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection2)
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                ' This uses the Access DDL form, with ADD COLUMN and the yesno type, unlike the
                ' SQL Server ALTER statements of the online steps.
                m_strSQL = "ALTER TABLE ProgramSettings ADD COLUMN " & aryField(shoRow) & " " & aryType(shoRow) & ";"
                If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                m_command2.CommandText = m_strSQL
                m_command2.ExecuteNonQuery()
                ' A new count starts at 10, as ESearchCount1 and 2 did.
                If aryType(shoRow) = "char(3)" Then
                    m_strSQL = "UPDATE ProgramSettings SET " & aryField(shoRow) & " = '10';"
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    m_command2.CommandText = m_strSQL
                    m_command2.ExecuteNonQuery()
                End If
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs at every UpdateProgramSettings call, with no marker: a blank or NULL e-search count
    ''' gets the default 10 the upgrades give a new count, in the manner of the every-call DebtPool
    ''' clean-up.
    ''' </summary>
    Private Sub UpdateProgramSettings2()
        Dim shoRow As Short

        ' This covers counts 1 to 4, including the first two. For example, an ESearchCount3 of ''
        ' or NULL becomes '10', while a value of '5' is left untouched.
        For shoRow = 1 To 4
            m_strSQL = "UPDATE ProgramSettings SET ESearchCount" & Trim(CStr(shoRow)) & " = '10'"
            m_strSQL = m_strSQL & " WHERE (ESearchCount" & Trim(CStr(shoRow)) & " = '' OR ESearchCount" & Trim(CStr(shoRow)) & " IS NULL);"
            ' As in UpdateProgramSettings1, the connection is reopened when Closed or Broken, and
            ' an error from ExecuteNonQuery passes to the caller.
            If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
            m_command2.CommandText = m_strSQL
            m_command2.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' "Add/Update Payment1 fields" (UpdateMainData3, marker Payment120110720): gives the local main
    ''' Payment1 the second creditor's owed columns, which the accounts read and write and which the
    ''' splash's upgrade adds only to the backup. Nothing is caught, so a failure leaves the marker
    ''' unwritten and the step runs again at the next start.
    ''' </summary>
    Private Sub CorrectPayment1()
        Dim aryField(4) As String
        Dim shoRow As Short

        ' These are the four owed columns for the second creditor, added one by one.
        aryField(1) = "OwePrincipal2"
        aryField(2) = "OweFees2"
        aryField(3) = "OweCosts2"
        aryField(4) = "OweTotal2"

        For shoRow = 1 To 4
            Try
                m_strSQL = "SELECT " & aryField(shoRow) & " FROM Payment1;"
                ' ReadMain3 reads the local main database. The probe throws only when the column
                ' is missing, so a rerun after a partial failure adds just the missing columns.
                ReadMain3()
            Catch ex As Exception
                ' CURRENCY is the Access money type, and each column is added through WriteMain on
                ' the local database.
                m_strSQL = "ALTER TABLE Payment1 ADD COLUMN " & aryField(shoRow) & " CURRENCY;"
                WriteMain()
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Copies the local main database's letter headers to online database 1, under OnlineID =
    ''' p_strCompanyID: a header already there under the same name is updated, a new one inserted.
    ''' UpdateOnline calls this only while m_shoUpdateOnline = 1, so WriteOnline runs on
    ''' m_commandDB1, which carries the values as parameters.
    ''' </summary>
    Private Sub UploadLetterHeaders()
        Dim intRow As Integer
        Dim strHeaderName As String

        ' The headers are read from the local main database through m_Connection, reopened when
        ' Closed or Broken.
        m_strSQL = "SELECT HeaderName, CoNameLH, ContactLH, Address1LH, Address2LH, PhoneLH,"
        m_strSQL = m_strSQL & " WebsiteLH, EnvelopeReturnName FROM LetterHeaders;"
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_daDataAdapterCo = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
        m_recSelectCo.Clear()
        m_daDataAdapterCo.Fill(m_recSelectCo)
        If m_recSelectCo.Rows.Count > 0 Then
            For intRow = 0 To m_recSelectCo.Rows.Count - 1
                ' The trimmed header name together with the company ID is the key that finds the
                ' online row.
                strHeaderName = Trim(m_recSelectCo.Rows(intRow).Item("HeaderName").ToString)

                m_strSQL = "SELECT AutoNumber FROM LetterHeaders WHERE HeaderName = ? AND OnlineID = ?;"
                If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
                    GetConnectionDB1()
                End If
                m_daDataAdapterOnline9 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)
                m_daDataAdapterOnline9.SelectCommand.Parameters.AddWithValue("HeaderName", strHeaderName)
                ' A company ID of Nothing is sent as an empty string.
                m_daDataAdapterOnline9.SelectCommand.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                m_recSelectOnline9.Clear()
                m_daDataAdapterOnline9.Fill(m_recSelectOnline9)

                ' If a matching row is found it is updated, otherwise a new one is inserted. For
                ' example, two local headers both named "Main" lead to an insert and then an
                ' update, so the second row's values stay online. Several online rows under one
                ' key are all updated.
                If m_recSelectOnline9.Rows.Count > 0 Then
                    m_strSQL = "UPDATE LetterHeaders SET CoNameLH = ?, ContactLH = ?, Address1LH = ?,"
                    m_strSQL = m_strSQL & " Address2LH = ?, PhoneLH = ?, WebsiteLH = ?, EnvelopeReturnName = ?"
                    m_strSQL = m_strSQL & " WHERE HeaderName = ? AND OnlineID = ?;"
                Else
                    m_strSQL = "INSERT INTO LetterHeaders (CoNameLH, ContactLH, Address1LH,"
                    m_strSQL = m_strSQL & " Address2LH, PhoneLH, WebsiteLH, EnvelopeReturnName,"
                    m_strSQL = m_strSQL & " HeaderName, OnlineID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?);"
                End If
                ' Both statements take the values in the same order.
                m_commandDB1.Parameters.Clear()
                ' ToString gives an empty string for DBNull, and every value is trimmed before
                ' upload.
                m_commandDB1.Parameters.AddWithValue("CoNameLH", Trim(m_recSelectCo.Rows(intRow).Item("CoNameLH").ToString))
                m_commandDB1.Parameters.AddWithValue("ContactLH", Trim(m_recSelectCo.Rows(intRow).Item("ContactLH").ToString))
                m_commandDB1.Parameters.AddWithValue("Address1LH", Trim(m_recSelectCo.Rows(intRow).Item("Address1LH").ToString))
                m_commandDB1.Parameters.AddWithValue("Address2LH", Trim(m_recSelectCo.Rows(intRow).Item("Address2LH").ToString))
                m_commandDB1.Parameters.AddWithValue("PhoneLH", Trim(m_recSelectCo.Rows(intRow).Item("PhoneLH").ToString))
                m_commandDB1.Parameters.AddWithValue("WebsiteLH", Trim(m_recSelectCo.Rows(intRow).Item("WebsiteLH").ToString))
                m_commandDB1.Parameters.AddWithValue("EnvelopeReturnName", Trim(m_recSelectCo.Rows(intRow).Item("EnvelopeReturnName").ToString))
                m_commandDB1.Parameters.AddWithValue("HeaderName", strHeaderName)
                m_commandDB1.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
                ' This is one write per header. An exception stops the loop, and the headers
                ' already written stay online.
                WriteOnline()
                m_commandDB1.Parameters.Clear()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the local main database's company details (its first CompanyInfo row) to online
    ''' database 1's CompanyInfo row for OnlineID = p_strCompanyID, inserting that row when it is not
    ''' there yet. As with the letter headers, WriteOnline runs on m_commandDB1.
    ''' </summary>
    Private Sub UploadCompanyInfo()

        ' Only the first CompanyInfo row of the local database is used.
        m_strSQL = "SELECT CompanyInfo.* FROM CompanyInfo;"
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        m_daDataAdapterCo = New OleDb.OleDbDataAdapter(m_strSQL, m_Connection)
        m_recSelectCo.Clear()
        m_daDataAdapterCo.Fill(m_recSelectCo)
        ' With no local company row there is nothing to upload, and the online database is left
        ' unchanged.
        If m_recSelectCo.Rows.Count = 0 Then
            Exit Sub
        End If

        With m_recSelectCo.Rows(0)
            ' These form-level fields keep the uploaded values after the Sub returns.
            m_strCompanyName = Trim(.Item("Company_Name").ToString)
            m_strCompanyContact = Trim(.Item("Company_Contact").ToString)
            m_strCompanyAddress1 = Trim(.Item("Company_Address1").ToString)
            m_strCompanyAddress2 = Trim(.Item("Company_Address2").ToString)
            m_strCompanyPhone = Trim(.Item("Company_Phone1").ToString)
            m_strCompanyPhone2 = Trim(.Item("Company_Phone2").ToString)
            m_strCompanyFax = Trim(.Item("Company_Fax").ToString)
            m_strCompanyWebSite = Trim(.Item("Company_WebSite").ToString)
            m_strCompanyEmail = Trim(.Item("Company_Email").ToString)
            m_strAgreeCompany = Trim(.Item("AgreeCompany").ToString)
            m_strAgreeState = Trim(.Item("AgreeState").ToString)
            m_strAgreeStateUpperCase = Trim(.Item("AgreeStateUpperCase").ToString)
            m_strAgreeType = Trim(.Item("AgreeType").ToString)
            m_strAgreeDays = Trim(.Item("AgreeDays").ToString)
            m_strEnvelopeReturnName = Trim(.Item("EnvelopeReturnName").ToString)
            m_strAffiliation = Trim(.Item("Affiliation").ToString)
            m_strComputerName = Trim(.Item("ComputerName").ToString)
        End With

        m_strSQL = "SELECT AutoNumber FROM CompanyInfo WHERE OnlineID = ?;"
        If m_ConnectionDB1.State = ConnectionState.Closed Or m_ConnectionDB1.State = ConnectionState.Broken Then
            GetConnectionDB1()
        End If
        m_daDataAdapterOnline9 = New OleDb.OleDbDataAdapter(m_strSQL, m_ConnectionDB1)
        m_daDataAdapterOnline9.SelectCommand.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
        m_recSelectOnline9.Clear()
        m_daDataAdapterOnline9.Fill(m_recSelectOnline9)
        ' The flag is reset before the test, so a 1 left from an earlier call cannot force an
        ' insert.
        m_shoNeedInsert = 0
        If m_recSelectOnline9.Rows.Count = 0 Then m_shoNeedInsert = 1

        ' The first upload for a company ID finds no row and inserts one. Later uploads find that
        ' row and update it.
        If m_shoNeedInsert = 1 Then
            m_strSQL = "INSERT INTO CompanyInfo (Company_Name, Company_Contact, Company_Address1,"
            m_strSQL = m_strSQL & " Company_Address2, Company_Phone1, Company_Phone2, Company_Fax,"
            m_strSQL = m_strSQL & " Company_WebSite, Company_Email, AgreeCompany, AgreeState,"
            m_strSQL = m_strSQL & " AgreeStateUpperCase, AgreeType, AgreeDays, EnvelopeReturnName,"
            m_strSQL = m_strSQL & " Affiliation, ComputerName, OnlineID)"
            m_strSQL = m_strSQL & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);"
        Else
            m_strSQL = "UPDATE CompanyInfo SET Company_Name = ?, Company_Contact = ?,"
            m_strSQL = m_strSQL & " Company_Address1 = ?, Company_Address2 = ?, Company_Phone1 = ?,"
            m_strSQL = m_strSQL & " Company_Phone2 = ?, Company_Fax = ?, Company_WebSite = ?,"
            m_strSQL = m_strSQL & " Company_Email = ?, AgreeCompany = ?, AgreeState = ?,"
            m_strSQL = m_strSQL & " AgreeStateUpperCase = ?, AgreeType = ?, AgreeDays = ?,"
            m_strSQL = m_strSQL & " EnvelopeReturnName = ?, Affiliation = ?, ComputerName = ?"
            m_strSQL = m_strSQL & " WHERE OnlineID = ?;"
        End If
        ' Both statements take the values in the same order, OnlineID last.
        m_commandDB1.Parameters.Clear()
        m_commandDB1.Parameters.AddWithValue("Company_Name", m_strCompanyName)
        m_commandDB1.Parameters.AddWithValue("Company_Contact", m_strCompanyContact)
        m_commandDB1.Parameters.AddWithValue("Company_Address1", m_strCompanyAddress1)
        m_commandDB1.Parameters.AddWithValue("Company_Address2", m_strCompanyAddress2)
        m_commandDB1.Parameters.AddWithValue("Company_Phone1", m_strCompanyPhone)
        m_commandDB1.Parameters.AddWithValue("Company_Phone2", m_strCompanyPhone2)
        m_commandDB1.Parameters.AddWithValue("Company_Fax", m_strCompanyFax)
        m_commandDB1.Parameters.AddWithValue("Company_WebSite", m_strCompanyWebSite)
        m_commandDB1.Parameters.AddWithValue("Company_Email", m_strCompanyEmail)
        m_commandDB1.Parameters.AddWithValue("AgreeCompany", m_strAgreeCompany)
        m_commandDB1.Parameters.AddWithValue("AgreeState", m_strAgreeState)
        m_commandDB1.Parameters.AddWithValue("AgreeStateUpperCase", m_strAgreeStateUpperCase)
        m_commandDB1.Parameters.AddWithValue("AgreeType", m_strAgreeType)
        m_commandDB1.Parameters.AddWithValue("AgreeDays", m_strAgreeDays)
        m_commandDB1.Parameters.AddWithValue("EnvelopeReturnName", m_strEnvelopeReturnName)
        m_commandDB1.Parameters.AddWithValue("Affiliation", m_strAffiliation)
        m_commandDB1.Parameters.AddWithValue("ComputerName", m_strComputerName)
        m_commandDB1.Parameters.AddWithValue("OnlineID", If(p_strCompanyID, ""))
        ' This single write sends all eighteen values on m_commandDB1. The Clear after it keeps
        ' them off later writes.
        WriteOnline()
        m_commandDB1.Parameters.Clear()
    End Sub

End Class
