' Loads the letter preferences for the active database and, when scheduled printing is on for it,
' writes a paper type onto each letter row and counts what is due to print. The method reads one
' row each from the collections, judgments and solicitations preference tables into the shared
' slot arrays m_strPathFile, m_shoPerforatedFile, m_shoOtherPaperFile and m_strCopies. It then
' turns the two flag arrays into PaperType updates on LetterTable and runs three counting queries
' that fill the paper labels. Every statement is sent to the connection picked by p_shoDataBase,
' and after each UI pump m_shoCancel is checked so the run can stop through ExitPrint. The body is
' skipped once m_shoGetLetterType is 1, and only a run that reaches the end sets it.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.CrystalReports

Partial Public Class frmRPToDoList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects p_shoDataBase to be 1 to 5, because each Select Case below has only those branches.
    ''' For 2 to 5 it also expects p_strOnlineID to hold an entry at that index. The slot layout it
    ''' fills is judgments in 1–12, collections in 13–24, solicitations in 26–35, and cleared slots
    ''' at 25, 36 and 37. The update loops later read these slots back by the same offsets.
    ''' </summary>
    Private Sub GetLetterTypes()

        ' Once a run has completed, m_shoGetLetterType is 1 and the whole body is skipped, so the
        ' preferences and PaperType updates are not repeated. A run that leaves early on cancel or
        ' on a shown error returns before the flag is set, so the next call does all of the work
        ' again.
        If m_shoGetLetterType = 0 Then
            Dim l_strSQL As String
            Dim l_shoDataBase As Short
            Dim l_strString As String
            Dim l_shoCount As Short
            ' Indexes 1 to 3 of l_shoRegCount match PaperType codes 1, 2 and 3 used by the
            ' counting loop at the end. As a fresh local array, each element starts at zero on
            ' every call.
            Dim l_shoRegCount(3) As Short


            ' Takes a copy of the database number before any UI pumping. The scheduled-update and
            ' counting phases key off this copy, while the three preference reads use
            ' p_shoDataBase directly.
            l_shoDataBase = p_shoDataBase
            ' Shows the busy panel. DoEvents lets it paint before the blocking database calls
            ' begin.
            Panel3.Visible = True
            Application.DoEvents()

            ' First of three preference reads: the collections settings, which fill slots 13 to
            ' 24.
            l_strSQL = "SELECT PreferencesCollections.* FROM PreferencesCollections"
            ' Database 1 is read without a filter. Databases 2 to 5 restrict rows to the current
            ' OnlineID.
            If p_shoDataBase > 1 Then
                ' Replace doubles every single quote in the ID, so a value such as O'Neil becomes
                ' O''Neil and stays inside the SQL string literal. This branch also adds the
                ' closing semicolon.
                l_strSQL = l_strSQL & " WHERE OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            End If


            ' Routes the query to the connection for the active database. Each branch reopens its
            ' connection through the matching GetConnection routine only when the state is Closed
            ' or Broken. A value outside 1 to 5 matches no branch, and m_daDataAdapter keeps
            ' whatever adapter it last held.
            Select Case p_shoDataBase
                Case 1
                    ' Database 1 received no WHERE clause above, so the semicolon is added here.
                    ' Every branch therefore ends its statement the same way.
                    l_strSQL = l_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                    ' A new adapter is built for each query. It is bound to the live connection,
                    ' so Fill uses that connection as it is.
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
            End Select

            ' m_recSelect is shared by all queries in this method. Fill appends rows, so without
            ' Clear, Rows(0) below could still be a row left over from an earlier query.
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            ' When no preference row matches, the whole block is skipped. The slot arrays then
            ' keep whatever values they already held for 13 to 24, and m_strPathFile is not
            ' blanked.
            If m_recSelect.Rows.Count > 0 Then

                ' Gives pending window events a chance to run, so a cancel request made during the
                ' query can be seen by the check that follows.
                Application.DoEvents()

                ' Cancel path: re-enables the list and the three reset buttons, and sets
                ' m_shoFromLetterType to 1 before calling ExitPrint. It then restores the default
                ' cursor and leaves without setting m_shoGetLetterType.
                If m_shoCancel = 1 Then
                    lstWhoAssigned.Enabled = True
                    cmdReset.Enabled = True
                    cmdReset1.Enabled = True
                    cmdReset2.Enabled = True
                    m_shoFromLetterType = 1
                    ExitPrint()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If


                ' Only the first returned row is used; any further rows that match the filter are
                ' ignored. Path1_C to Path12_C map in order to slots 13 to 24, so Path5_C lands in
                ' slot 17. Trim strips spaces around each path.
                m_strPathFile(13) = Trim(m_recSelect.Rows(0).Item("Path1_C").ToString)
                m_strPathFile(14) = Trim(m_recSelect.Rows(0).Item("Path2_C").ToString)
                m_strPathFile(15) = Trim(m_recSelect.Rows(0).Item("Path3_C").ToString)
                m_strPathFile(16) = Trim(m_recSelect.Rows(0).Item("Path4_C").ToString)
                m_strPathFile(17) = Trim(m_recSelect.Rows(0).Item("Path5_C").ToString)
                m_strPathFile(18) = Trim(m_recSelect.Rows(0).Item("Path6_C").ToString)
                m_strPathFile(19) = Trim(m_recSelect.Rows(0).Item("Path7_C").ToString)
                m_strPathFile(20) = Trim(m_recSelect.Rows(0).Item("Path8_C").ToString)
                m_strPathFile(21) = Trim(m_recSelect.Rows(0).Item("Path9_C").ToString)
                m_strPathFile(22) = Trim(m_recSelect.Rows(0).Item("Path10_C").ToString)
                m_strPathFile(23) = Trim(m_recSelect.Rows(0).Item("Path11_C").ToString)
                m_strPathFile(24) = Trim(m_recSelect.Rows(0).Item("Path12_C").ToString)

                ' A flag is raised only when the column text, trimmed and upper-cased, equals
                ' TRUE. Text such as True, " true " or TRUE all match. Any other text, including
                ' an empty cell, leaves the slot as it already was rather than writing 0.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_1").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(13) = 1
                End If

                ' PerforatedC_2 drives slot 14. The column suffix is always the slot number minus
                ' 12 for this table.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_2").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(14) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_3").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(15) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_4").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(16) = 1
                End If

                ' PerforatedC_5 feeds slot 17, the same slot that Path5_C filled above. This keeps
                ' a letter's path and its paper flags aligned by index.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_5").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(17) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_6").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(18) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_7").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(19) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_8").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(20) = 1
                End If

                ' PerforatedC_9 feeds slot 21. The update loop for type C later reads it as letter
                ' number 9 via the offset of 12.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_9").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(21) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_10").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(22) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_11").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(23) = 1
                End If

                ' Last perforated flag for this table, slot 24. This is the top of the collections
                ' range, and slot 25 is cleared separately further down.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedC_12").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(24) = 1
                End If


                ' The other-paper flags use the same TRUE test and the same slots 13 to 24. When a
                ' slot has both this flag and the perforated flag raised, the update loops give
                ' perforated paper precedence.
                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_1").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(13) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_2").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(14) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_3").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(15) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_4").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(16) = 1
                End If

                ' OtherPaperC_5 feeds slot 17. For example, if PerforatedC_5 was FALSE and this is
                ' TRUE, letter C 5 later gets PaperType 3.
                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_5").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(17) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_6").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(18) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_7").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(19) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_8").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(20) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_9").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(21) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_10").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(22) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_11").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(23) = 1
                End If

                ' OtherPaperC_12 feeds slot 24, the last collections slot read from this table.
                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperC_12").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(24) = 1
                End If


                ' Copy counts are stored as trimmed text, with no numeric check. CopiesC1 to
                ' CopiesC12 go to slots 13 to 24 in the same order as the paths.
                m_strCopies(13) = Trim(m_recSelect.Rows(0).Item("CopiesC1").ToString)
                m_strCopies(14) = Trim(m_recSelect.Rows(0).Item("CopiesC2").ToString)
                m_strCopies(15) = Trim(m_recSelect.Rows(0).Item("CopiesC3").ToString)
                m_strCopies(16) = Trim(m_recSelect.Rows(0).Item("CopiesC4").ToString)
                m_strCopies(17) = Trim(m_recSelect.Rows(0).Item("CopiesC5").ToString)
                m_strCopies(18) = Trim(m_recSelect.Rows(0).Item("CopiesC6").ToString)
                m_strCopies(19) = Trim(m_recSelect.Rows(0).Item("CopiesC7").ToString)
                m_strCopies(20) = Trim(m_recSelect.Rows(0).Item("CopiesC8").ToString)
                m_strCopies(21) = Trim(m_recSelect.Rows(0).Item("CopiesC9").ToString)
                m_strCopies(22) = Trim(m_recSelect.Rows(0).Item("CopiesC10").ToString)
                m_strCopies(23) = Trim(m_recSelect.Rows(0).Item("CopiesC11").ToString)
                m_strCopies(24) = Trim(m_recSelect.Rows(0).Item("CopiesC12").ToString)


                ' The collections payroll path is kept in its own field, separate from the
                ' judgments payroll path read from the next table.
                m_strPayrollPathC = Trim(m_recSelect.Rows(0).Item("PayrollPath").ToString)


            End If


            ' Second preference read: the judgments settings, which fill the low slots 1 to 12.
            l_strSQL = "SELECT PreferencesJudgments.* FROM PreferencesJudgments"
            If p_shoDataBase > 1 Then
                l_strSQL = l_strSQL & " WHERE OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            End If


            ' Same connection routing as the collections read. The statement text differs only in
            ' the table name.
            Select Case p_shoDataBase
                Case 1
                    l_strSQL = l_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
            End Select

            ' The collections rows are discarded here, so the reads of Rows(0) below refer only to
            ' the judgments row.
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            ' When no judgments row matches, slots 1 to 12 and m_strPayrollPathJ keep their
            ' earlier values.
            If m_recSelect.Rows.Count > 0 Then

                Application.DoEvents()

                ' Second cancel point, after the judgments query has finished. The cleanup is
                ' identical to the first cancel point.
                If m_shoCancel = 1 Then
                    lstWhoAssigned.Enabled = True
                    cmdReset.Enabled = True
                    cmdReset1.Enabled = True
                    cmdReset2.Enabled = True
                    m_shoFromLetterType = 1
                    ExitPrint()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If


                ' Judgments use no offset: Path1_J goes to slot 1 and Path12_J to slot 12. The
                ' type J update loop later indexes these slots directly by letter number.
                m_strPathFile(1) = Trim(m_recSelect.Rows(0).Item("Path1_J").ToString)
                m_strPathFile(2) = Trim(m_recSelect.Rows(0).Item("Path2_J").ToString)
                m_strPathFile(3) = Trim(m_recSelect.Rows(0).Item("Path3_J").ToString)
                m_strPathFile(4) = Trim(m_recSelect.Rows(0).Item("Path4_J").ToString)
                m_strPathFile(5) = Trim(m_recSelect.Rows(0).Item("Path5_J").ToString)
                m_strPathFile(6) = Trim(m_recSelect.Rows(0).Item("Path6_J").ToString)
                m_strPathFile(7) = Trim(m_recSelect.Rows(0).Item("Path7_J").ToString)
                m_strPathFile(8) = Trim(m_recSelect.Rows(0).Item("Path8_J").ToString)
                m_strPathFile(9) = Trim(m_recSelect.Rows(0).Item("Path9_J").ToString)
                m_strPathFile(10) = Trim(m_recSelect.Rows(0).Item("Path10_J").ToString)
                m_strPathFile(11) = Trim(m_recSelect.Rows(0).Item("Path11_J").ToString)
                m_strPathFile(12) = Trim(m_recSelect.Rows(0).Item("Path12_J").ToString)


                ' PerforatedJ_n sets slot n only on a TRUE value. Other values leave the slot
                ' unchanged.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_1").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(1) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_2").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(2) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_3").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(3) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_4").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(4) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_5").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(5) = 1
                End If

                ' PerforatedJ_6 feeds slot 6, which the type J loop reads when it builds the
                ' update for LetterNumber '6'.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_6").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(6) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_7").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(7) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_8").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(8) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_9").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(9) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_10").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(10) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_11").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(11) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedJ_12").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(12) = 1
                End If

                ' The other-paper flags for judgments fill slots 1 to 12. They decide PaperType 3
                ' only where the perforated flag of the same slot is not raised.
                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_1").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(1) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_2").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(2) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_3").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(3) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_4").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(4) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_5").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(5) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_6").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(6) = 1
                End If

                ' OtherPaperJ_7 feeds slot 7. With PerforatedJ_7 also TRUE, letter J 7 still ends
                ' up with PaperType 2.
                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_7").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(7) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_8").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(8) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_9").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(9) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_10").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(10) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_11").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(11) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperJ_12").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(12) = 1
                End If

                ' CopiesJ1 to CopiesJ12 fill m_strCopies slots 1 to 12, trimmed but otherwise kept
                ' as text.
                m_strCopies(1) = Trim(m_recSelect.Rows(0).Item("CopiesJ1").ToString)
                m_strCopies(2) = Trim(m_recSelect.Rows(0).Item("CopiesJ2").ToString)
                m_strCopies(3) = Trim(m_recSelect.Rows(0).Item("CopiesJ3").ToString)
                m_strCopies(4) = Trim(m_recSelect.Rows(0).Item("CopiesJ4").ToString)
                m_strCopies(5) = Trim(m_recSelect.Rows(0).Item("CopiesJ5").ToString)
                m_strCopies(6) = Trim(m_recSelect.Rows(0).Item("CopiesJ6").ToString)
                m_strCopies(7) = Trim(m_recSelect.Rows(0).Item("CopiesJ7").ToString)
                m_strCopies(8) = Trim(m_recSelect.Rows(0).Item("CopiesJ8").ToString)
                m_strCopies(9) = Trim(m_recSelect.Rows(0).Item("CopiesJ9").ToString)
                m_strCopies(10) = Trim(m_recSelect.Rows(0).Item("CopiesJ10").ToString)
                m_strCopies(11) = Trim(m_recSelect.Rows(0).Item("CopiesJ11").ToString)
                m_strCopies(12) = Trim(m_recSelect.Rows(0).Item("CopiesJ12").ToString)


                ' Reads the same PayrollPath column name as the collections table did, but from
                ' the judgments row, into its own field.
                m_strPayrollPathJ = Trim(m_recSelect.Rows(0).Item("PayrollPath").ToString)


            End If


            ' Third preference read: the solicitations settings. This table is read only for
            ' letters 2 to 11.
            l_strSQL = "SELECT PreferencesSolicitations.* FROM PreferencesSolicitations"
            If p_shoDataBase > 1 Then
                l_strSQL = l_strSQL & " WHERE OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            End If


            ' Routing matches the two earlier reads. The connection may be reopened again if it
            ' dropped since then.
            Select Case p_shoDataBase
                Case 1
                    l_strSQL = l_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
            End Select

            ' Clears the judgments rows before this fill, for the same reason as the earlier Clear
            ' calls.
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            If m_recSelect.Rows.Count > 0 Then

                Application.DoEvents()

                ' Third cancel point, inside the solicitations block. It returns before slots 25,
                ' 36 and 37 are cleared.
                If m_shoCancel = 1 Then
                    lstWhoAssigned.Enabled = True
                    cmdReset.Enabled = True
                    cmdReset1.Enabled = True
                    cmdReset2.Enabled = True
                    m_shoFromLetterType = 1
                    ExitPrint()
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If


                ' Solicitations use an offset of 24, and only numbers 2 to 11 are read. Path2_S
                ' goes to slot 26 and Path11_S to slot 35. No Path1_S or Path12_S column is read
                ' here.
                m_strPathFile(26) = Trim(m_recSelect.Rows(0).Item("Path2_S").ToString)
                m_strPathFile(27) = Trim(m_recSelect.Rows(0).Item("Path3_S").ToString)
                m_strPathFile(28) = Trim(m_recSelect.Rows(0).Item("Path4_S").ToString)
                m_strPathFile(29) = Trim(m_recSelect.Rows(0).Item("Path5_S").ToString)
                m_strPathFile(30) = Trim(m_recSelect.Rows(0).Item("Path6_S").ToString)
                m_strPathFile(31) = Trim(m_recSelect.Rows(0).Item("Path7_S").ToString)
                m_strPathFile(32) = Trim(m_recSelect.Rows(0).Item("Path8_S").ToString)
                m_strPathFile(33) = Trim(m_recSelect.Rows(0).Item("Path9_S").ToString)
                m_strPathFile(34) = Trim(m_recSelect.Rows(0).Item("Path10_S").ToString)
                m_strPathFile(35) = Trim(m_recSelect.Rows(0).Item("Path11_S").ToString)


                ' PerforatedS_2 feeds slot 26. In general PerforatedS_n feeds slot n + 24.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_2").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(26) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_3").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(27) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_4").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(28) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_5").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(29) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_6").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(30) = 1
                End If

                ' PerforatedS_7 feeds slot 31, which the type S loop reads when building the
                ' update for LetterNumber '7'.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_7").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(31) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_8").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(32) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_9").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(33) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_10").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(34) = 1
                End If

                ' PerforatedS_11 feeds slot 35, the last solicitations slot filled.
                l_strString = Trim(m_recSelect.Rows(0).Item("PerforatedS_11").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoPerforatedFile(35) = 1
                End If


                ' Other-paper flags for solicitations, slots 26 to 35. They use the same TRUE test
                ' and the same precedence below the perforated flag.
                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_2").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(26) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_3").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(27) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_4").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(28) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_5").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(29) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_6").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(30) = 1
                End If

                ' OtherPaperS_7 feeds slot 31, paired with PerforatedS_7 in the same slot.
                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_7").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(31) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_8").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(32) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_9").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(33) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_10").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(34) = 1
                End If

                l_strString = Trim(m_recSelect.Rows(0).Item("OtherPaperS_11").ToString)
                If UCase(l_strString) = "TRUE" Then
                    m_shoOtherPaperFile(35) = 1
                End If


                ' CopiesS2 to CopiesS11 fill slots 26 to 35. Unlike the other two tables, no
                ' payroll path is read for solicitations.
                m_strCopies(26) = Trim(m_recSelect.Rows(0).Item("CopiesS2").ToString)
                m_strCopies(27) = Trim(m_recSelect.Rows(0).Item("CopiesS3").ToString)
                m_strCopies(28) = Trim(m_recSelect.Rows(0).Item("CopiesS4").ToString)
                m_strCopies(29) = Trim(m_recSelect.Rows(0).Item("CopiesS5").ToString)
                m_strCopies(30) = Trim(m_recSelect.Rows(0).Item("CopiesS6").ToString)
                m_strCopies(31) = Trim(m_recSelect.Rows(0).Item("CopiesS7").ToString)
                m_strCopies(32) = Trim(m_recSelect.Rows(0).Item("CopiesS8").ToString)
                m_strCopies(33) = Trim(m_recSelect.Rows(0).Item("CopiesS9").ToString)
                m_strCopies(34) = Trim(m_recSelect.Rows(0).Item("CopiesS10").ToString)
                m_strCopies(35) = Trim(m_recSelect.Rows(0).Item("CopiesS11").ToString)


            End If


            ' Slots 25, 36 and 37 are not filled by any of the three tables, so they are reset on
            ' every full run. Those positions therefore carry no path, no paper flags and zero
            ' copies.
            m_strPathFile(25) = ""
            m_strPathFile(36) = ""
            m_strPathFile(37) = ""

            m_shoPerforatedFile(25) = 0
            m_shoPerforatedFile(36) = 0
            m_shoPerforatedFile(37) = 0

            m_shoOtherPaperFile(25) = 0
            m_shoOtherPaperFile(36) = 0
            m_shoOtherPaperFile(37) = 0

            ' The copy counts for the three unused slots are set to zero.
            m_strCopies(25) = 0
            m_strCopies(36) = 0
            m_strCopies(37) = 0


            ' Advances the progress bar by one and wraps it to 0 once it passes m_shoBarMax. For
            ' example, with a maximum of 100, a value of 100 becomes 101 and is reset to 0 before
            ' it is assigned.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()

            ' Pumps the UI once more after the preference phase, before the optional update work.
            Application.DoEvents()

            ' Fourth cancel point, between loading the preferences and the scheduled updates.
            If m_shoCancel = 1 Then
                lstWhoAssigned.Enabled = True
                cmdReset.Enabled = True
                cmdReset1.Enabled = True
                cmdReset2.Enabled = True
                m_shoFromLetterType = 1
                ExitPrint()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            'UPDATE ALL    TYPE, LETTERNUMBER

            If p_shoPrintScheduled(l_shoDataBase) = 1 Then

                ' Runs only when scheduled printing is enabled for this database. It first blanks
                ' Tagged, PrintTag and LetterUpdate on every LetterTable row, or on every row of
                ' this OnlineID for databases 2 to 5, before paper types are set.
                l_strSQL = "UPDATE LetterTable SET Tagged = '', PrintTag = '', LetterUpdate = ''"
                If l_shoDataBase > 1 Then
                    l_strSQL = l_strSQL & " WHERE OnlineID = '" & Replace(p_strOnlineID(l_shoDataBase), "'", "''") & "';"
                End If


                ' Dispatches the reset to the command object of the active database. Each command
                ' is expected to be tied to its matching connection already, because only
                ' CommandText is set here.
                Select Case l_shoDataBase
                    Case 1
                        l_strSQL = l_strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_command.CommandText = l_strSQL
                        ' Database 1 has no Try block here. Any exception from this call passes
                        ' straight to the caller of GetLetterTypes.
                        m_command.ExecuteNonQuery()

                        ' When p_shoUseBK is 1, the identical statement is also run on the second
                        ' connection and command pair, so both databases receive the same reset.
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                            m_command1.CommandText = l_strSQL
                            m_command1.ExecuteNonQuery()
                        End If

                    ' Databases 2 to 5 wrap each execution in one retry step for errors whose text
                    ' suggests a temporary network, lock or timeout problem.
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_commandDB2.CommandText = l_strSQL
                        Try
                            'GENERAL NETWORK ERROR
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            ' The match is a substring search on the upper-cased exception
                            ' message. Only messages containing one of the three phrases are
                            ' retried; every other error goes to the message box.
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' Waits p_shoTimer × 7 milliseconds before the single retry. For
                                ' example, p_shoTimer at 500 gives a 3500 ms pause, during which
                                ' the UI is not pumped.
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch exx As Exception
                                    ' If the retry fails too, the error number, message and stack
                                    ' trace are shown in a critical box. The method then returns,
                                    ' leaving m_shoGetLetterType at 0 and Panel3 still shown.
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                ' A non-transient first failure is reported straight away without
                                ' a retry, and the method returns with the same state left behind.
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                    ' Database 3 follows the same reset-then-retry pattern, using m_commandDB3 on
                    ' m_ConnectionDB3.
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_commandDB3.CommandText = l_strSQL
                        Try
                            'GENERAL NETWORK ERROR
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch exx As Exception
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                    ' Database 4 follows the same pattern with m_commandDB4. The CommandText is
                    ' set once and reused for the retry.
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_commandDB4.CommandText = l_strSQL
                        Try
                            'GENERAL NETWORK ERROR
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch exx As Exception
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                    ' Database 5 follows the same pattern with m_commandDB5.
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_commandDB5.CommandText = l_strSQL
                        Try
                            'GENERAL NETWORK ERROR
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch exx As Exception
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                End Select


                ' First update loop: letters of type J, numbers 1 to 12, each read from slot equal
                ' to its letter number. It runs 12 statements, each preceded by a progress step
                ' and a cancel check.
                l_shoCount = 1

                While l_shoCount <= 12

                    ' The bar advances once per letter, so the three update loops plus the
                    ' counting loop add 12 + 12 + 10 + 3 = 37 steps after the earlier single step.
                    m_shoStatusBar = m_shoStatusBar + 1
                    If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
                    ProgressBar1.Value = m_shoStatusBar
                    ProgressBar1.Refresh()

                    Application.DoEvents()

                    ' A cancel here leaves the letters already updated in this run as they are.
                    ' The remaining letters keep their previous PaperType.
                    If m_shoCancel = 1 Then
                        lstWhoAssigned.Enabled = True
                        cmdReset.Enabled = True
                        cmdReset1.Enabled = True
                        cmdReset2.Enabled = True
                        m_shoFromLetterType = 1
                        ExitPrint()
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If

                    ' Builds SET PaperType from the slot flags. With flags limited to 0 or 1,
                    ' exactly one of the three conditions below holds, so one assignment is
                    ' appended.
                    l_strSQL = "UPDATE LetterTable SET"

                    ' PaperType '1' when neither flag is raised, for example perforated 0 and
                    ' other paper 0.
                    If m_shoPerforatedFile(l_shoCount) = 0 And m_shoOtherPaperFile(l_shoCount) = 0 Then
                        l_strSQL = l_strSQL & " PaperType = '1'"
                    End If

                    ' PaperType '2' whenever the perforated flag is 1, even if the other-paper
                    ' flag is also 1. Perforated paper wins.
                    If m_shoPerforatedFile(l_shoCount) = 1 Then
                        l_strSQL = l_strSQL & " PaperType = '2'"
                    End If

                    ' PaperType '3' only for other paper without perforation, for example
                    ' perforated 0 and other paper 1.
                    If m_shoOtherPaperFile(l_shoCount) = 1 And m_shoPerforatedFile(l_shoCount) = 0 Then
                        l_strSQL = l_strSQL & " PaperType = '3'"
                    End If

                    ' Type and LetterNumber are stored as text, so both are quoted in the WHERE
                    ' clause.
                    l_strSQL = l_strSQL & " WHERE Type = 'J' AND LetterNumber = '"
                    ' Str puts a leading space before a positive number, so Trim is needed. Str(5)
                    ' gives " 5", and Trim turns it into "5".
                    l_strSQL = l_strSQL & Trim(Str(l_shoCount)) & "'"
                    ' The OnlineID filter and its semicolon are added only for databases 2 to 5.
                    ' Database 1 gets its semicolon in the branch below.
                    If l_shoDataBase > 1 Then
                        l_strSQL = l_strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(l_shoDataBase), "'", "''") & "';"
                    End If


                    ' Same routing as the reset: database 1 runs without a Try block and is
                    ' mirrored to the second connection when p_shoUseBK is 1, while databases 2 to
                    ' 5 get one delayed retry.
                    Select Case l_shoDataBase
                        Case 1
                            l_strSQL = l_strSQL & ";"
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                            m_command.CommandText = l_strSQL
                            m_command.ExecuteNonQuery()
                            ' The mirror copy runs after the main database succeeds. If the main
                            ' call throws, the second connection is not reached for this letter.
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                                m_command1.CommandText = l_strSQL
                                m_command1.ExecuteNonQuery()
                            End If

                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                            m_commandDB2.CommandText = l_strSQL
                            Try
                                'GENERAL NETWORK ERROR
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                ' A transient failure on a single letter is retried once for that
                                ' letter only. The letters before it are not touched again.
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                            m_commandDB3.CommandText = l_strSQL
                            Try
                                'GENERAL NETWORK ERROR
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                            m_commandDB4.CommandText = l_strSQL
                            Try
                                ' This branch has no inline remark like the ones above it, but it
                                ' behaves exactly like the database 2 and 3 branches.
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                            m_commandDB5.CommandText = l_strSQL
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                    End Select

                    ' Moves on to the next letter number. The loop ends after number 12.
                    l_shoCount = l_shoCount + 1

                End While


                ' Second update loop: collections letters 1 to 12, whose flags sit 12 slots
                ' higher, in slots 13 to 24.
                l_shoCount = 1

                While l_shoCount <= 12

                    m_shoStatusBar = m_shoStatusBar + 1
                    If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
                    ProgressBar1.Value = m_shoStatusBar
                    ProgressBar1.Refresh()

                    Application.DoEvents()

                    If m_shoCancel = 1 Then
                        lstWhoAssigned.Enabled = True
                        cmdReset.Enabled = True
                        cmdReset1.Enabled = True
                        cmdReset2.Enabled = True
                        m_shoFromLetterType = 1
                        ExitPrint()
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If

                    l_strSQL = "UPDATE LetterTable SET"

                    ' The offset maps a letter number to its slot. For example, letter C 3 reads
                    ' slot 3 + 12 = 15, which OtherPaperC_3 and PerforatedC_3 filled.
                    If m_shoPerforatedFile(l_shoCount + 12) = 0 And m_shoOtherPaperFile(l_shoCount + 12) = 0 Then
                        l_strSQL = l_strSQL & " PaperType = '1'"
                    End If

                    ' Perforated takes priority here too. Slot 15 with both flags raised gives
                    ' PaperType '2' for letter C 3.
                    If m_shoPerforatedFile(l_shoCount + 12) = 1 Then
                        l_strSQL = l_strSQL & " PaperType = '2'"
                    End If

                    If m_shoOtherPaperFile(l_shoCount + 12) = 1 And m_shoPerforatedFile(l_shoCount + 12) = 0 Then
                        l_strSQL = l_strSQL & " PaperType = '3'"
                    End If

                    ' LetterNumber uses the unshifted count. The slot index is offset by 12, but
                    ' the stored letter number stays 1 to 12.
                    l_strSQL = l_strSQL & " WHERE Type = 'C' AND LetterNumber = '"
                    l_strSQL = l_strSQL & Trim(Str(l_shoCount)) & "'"
                    If l_shoDataBase > 1 Then
                        l_strSQL = l_strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(l_shoDataBase), "'", "''") & "';"
                    End If


                    ' Same per-database dispatch as in the type J loop, with the same backup
                    ' mirroring for database 1.
                    Select Case l_shoDataBase
                        Case 1
                            l_strSQL = l_strSQL & ";"
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                            m_command.CommandText = l_strSQL
                            m_command.ExecuteNonQuery()
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                                m_command1.CommandText = l_strSQL
                                m_command1.ExecuteNonQuery()
                            End If

                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                            m_commandDB2.CommandText = l_strSQL
                            Try
                                'GENERAL NETWORK ERROR
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                ' The retry decision follows the same three message phrases as the
                                ' other branches.
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                            m_commandDB3.CommandText = l_strSQL
                            Try
                                'GENERAL NETWORK ERROR
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                            m_commandDB4.CommandText = l_strSQL
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                            m_commandDB5.CommandText = l_strSQL
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                    End Select

                    ' Advances to the next collections letter. The loop stops after letter 12,
                    ' slot 24.
                    l_shoCount = l_shoCount + 1

                End While


                ' Third update loop: solicitations letters 2 to 11 only, matching the columns read
                ' from PreferencesSolicitations. Letters S 1 and S 12 get no PaperType update
                ' here.
                l_shoCount = 2

                While l_shoCount <= 11

                    m_shoStatusBar = m_shoStatusBar + 1
                    If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
                    ProgressBar1.Value = m_shoStatusBar
                    ProgressBar1.Refresh()

                    Application.DoEvents()

                    If m_shoCancel = 1 Then
                        lstWhoAssigned.Enabled = True
                        cmdReset.Enabled = True
                        cmdReset1.Enabled = True
                        cmdReset2.Enabled = True
                        m_shoFromLetterType = 1
                        ExitPrint()
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If

                    l_strSQL = "UPDATE LetterTable SET"

                    ' The offset is 24. For example, letter S 2 reads slot 26 and letter S 11
                    ' reads slot 35.
                    If m_shoPerforatedFile(l_shoCount + 24) = 0 And m_shoOtherPaperFile(l_shoCount + 24) = 0 Then
                        l_strSQL = l_strSQL & " PaperType = '1'"
                    End If

                    ' Perforated wins over other paper for solicitations as well.
                    If m_shoPerforatedFile(l_shoCount + 24) = 1 Then
                        l_strSQL = l_strSQL & " PaperType = '2'"
                    End If

                    ' PaperType '3' only when the other-paper flag is raised and the perforated
                    ' flag is not.
                    If m_shoOtherPaperFile(l_shoCount + 24) = 1 And m_shoPerforatedFile(l_shoCount + 24) = 0 Then
                        l_strSQL = l_strSQL & " PaperType = '3'"
                    End If

                    ' The filter uses Type 'S' with the unshifted letter number, so slot 26
                    ' updates the row with LetterNumber '2'.
                    l_strSQL = l_strSQL & " WHERE Type = 'S' AND LetterNumber = '"
                    l_strSQL = l_strSQL & Trim(Str(l_shoCount)) & "'"
                    If l_shoDataBase > 1 Then
                        l_strSQL = l_strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(l_shoDataBase), "'", "''") & "';"
                    End If


                    ' Dispatches exactly as the two earlier loops do.
                    Select Case l_shoDataBase
                        Case 1
                            l_strSQL = l_strSQL & ";"
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                            m_command.CommandText = l_strSQL
                            m_command.ExecuteNonQuery()
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                                m_command1.CommandText = l_strSQL
                                m_command1.ExecuteNonQuery()
                            End If

                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                            m_commandDB2.CommandText = l_strSQL
                            Try
                                'GENERAL NETWORK ERROR
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                            m_commandDB3.CommandText = l_strSQL
                            Try
                                'GENERAL NETWORK ERROR
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                            m_commandDB4.CommandText = l_strSQL
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                            m_commandDB5.CommandText = l_strSQL
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch exx As Exception
                                        MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exx.Message & "   " & exx.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                    End Select

                    ' Advances to the next solicitations letter. The loop runs 10 times, from 2
                    ' through 11.
                    l_shoCount = l_shoCount + 1

                End While


                ' Counting loop over PaperType codes 1, 2 and 3. It runs after all updates, so the
                ' counts reflect the paper types just written.
                l_shoCount = 1

                While l_shoCount <= 3

                    m_shoStatusBar = m_shoStatusBar + 1
                    If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
                    ProgressBar1.Value = m_shoStatusBar
                    ProgressBar1.Refresh()

                    Application.DoEvents()

                    If m_shoCancel = 1 Then
                        lstWhoAssigned.Enabled = True
                        cmdReset.Enabled = True
                        cmdReset1.Enabled = True
                        cmdReset2.Enabled = True
                        m_shoFromLetterType = 1
                        ExitPrint()
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    End If


                    ' Selects only AccountNumber, because just the number of rows returned is
                    ' used.
                    l_strSQL = "SELECT AccountNumber FROM LetterTable"
                    ' Compares two LetterTable columns, PrintDate and TodayDate, so a letter
                    ' counts as due when its print date is not after the stored today value.
                    l_strSQL = l_strSQL & " WHERE PrintDate <= TodayDate"
                    ' Str plus Trim turns the loop count into '1', '2' or '3' to match the text
                    ' PaperType set above.
                    l_strSQL = l_strSQL & " AND PaperType = '" & Trim(Str(l_shoCount)) & "'"
                    ' Letters with a non-empty MMInsert are left out of the counts. Both an empty
                    ' string and NULL count as empty.
                    l_strSQL = l_strSQL & " AND (LetterTable.MMInsert = '' OR LetterTable.MMInsert IS NULL)"
                    If l_shoDataBase > 1 Then
                        l_strSQL = l_strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(l_shoDataBase), "'", "''") & "';"
                    End If


                    ' Routes the count query with the same connection rules as the preference
                    ' reads.
                    Select Case l_shoDataBase
                        Case 1
                            l_strSQL = l_strSQL & ";"
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                            m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                            m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                            m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                            m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                            m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    End Select

                    ' Clears the previous count query's rows so Rows.Count reflects only this
                    ' paper type.
                    m_recSelect.Clear()
                    m_daDataAdapter.Fill(m_recSelect)

                    ' Each element starts at zero and is filled once, so the sum equals the row
                    ' count. For example, 14 rows for PaperType 2 leave l_shoRegCount(2) at 14.
                    l_shoRegCount(l_shoCount) = l_shoRegCount(l_shoCount) + m_recSelect.Rows.Count

                    If l_shoCount = 1 Then
                        ' Each count goes to the label for its paper type: 1 to regular paper, 2
                        ' to perforated paper, 3 to other paper.
                        lblRegularPaper.Text = l_shoRegCount(1)
                    End If

                    If l_shoCount = 2 Then
                        lblPerforatedPaper.Text = l_shoRegCount(2)
                    End If

                    If l_shoCount = 3 Then
                        lblOtherPaper.Text = l_shoRegCount(3)
                    End If

                    ' The loop ends after PaperType 3. The labels are updated only inside the
                    ' scheduled-printing branch, so they keep old values when that branch is
                    ' skipped.
                    l_shoCount = l_shoCount + 1

                End While

            End If

            ' Hides the busy panel only on a full run. The cancel and error exits return before
            ' this line.
            Panel3.Visible = False

        End If

        ' Set on every normal exit, including when the guard skipped the body. Later calls
        ' therefore do nothing until other code resets the flag to 0.
        m_shoGetLetterType = 1

    End Sub

End Class
