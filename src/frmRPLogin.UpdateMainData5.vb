' Brings the tables of two databases up to date, one step at a time. One database is reached
' through ReadMain5 and WriteMain, the other through ReadHistory5 and WriteHistory, and every
' statement is handed over through the shared m_strSQL field. Most steps test for a column with a
' SELECT, treat any exception as "not there yet", and then add, widen, fill or drop columns.
' One-off data changes are guarded by marker columns in DBChanges that are written only after the
' change, so a run that stops early repeats that step next time. Every step then advances the
' shared m_shoStatusBar counter and pumps window messages; the steps must stay in order, because
' the Notes merge has to run before Other1 and Other2 are dropped.
Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form


    Private Sub UpdateMainData5()
        ' Used only by the restore-folder cleanup further down, where it holds the folder path
        ' built from the backup path; the other steps never read it.
        Dim strTemp As String = ""
        Dim shoTempLoop As Short
        ' Suffix table indexed by the loop counter; slot 0 is never read. Slots 1 and 2 are empty,
        ' so those passes address the base table, e.g. Creditors, while slots 3 and 4 hold "H",
        ' giving CreditorsH. Together with the odd/even routing below, a 1-to-4 loop visits
        ' Creditors in main, Creditors in history, CreditorsH in main and CreditorsH in history,
        ' in that order. A 1-to-2 loop only ever sees the empty suffixes, so it touches the base
        ' table once in each database.
        Dim m_strUpdateTable(4) As String
        m_strUpdateTable(1) = ""
        m_strUpdateTable(2) = ""
        m_strUpdateTable(3) = "H"
        m_strUpdateTable(4) = "H"

        ' Probe-then-add pattern used by most steps. The SELECT is only an existence test: if it
        ' returns without throwing, the column is taken as present and the pass does nothing more.
        ' Any exception, not only a missing column, sends control into the Catch, which changes
        ' the schema. An exception raised inside the Catch is not handled here, so it leaves the
        ' method and skips every later step.
        For shoTempLoop = 1 To 4 : Try

                ' m_strSQL is the only input these helpers get in this method, so it must be
                ' assigned before each call; the suffix decides whether the base table or its H
                ' twin is probed.
                m_strSQL = "SELECT CreditorID FROM Creditors" & m_strUpdateTable(shoTempLoop) & ";"
                ' Odd counters (1 and 3) go through the main helpers and even counters (2 and 4)
                ' through the history helpers. The two If lines exclude each other, so exactly one
                ' helper runs per pass; the tests for 3 and 4 only matter in the 1-to-4 loops.
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' The ADD has to come before the UPDATE below, which needs the column to exist. If
                ' the ADD throws, the method ends before the copy runs.
                m_strSQL = "ALTER TABLE Creditors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN CreditorID char(34);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                ' Copies IdNumber into the new column on every row, so existing creditors start
                ' with a value instead of an empty column.
                m_strSQL = "UPDATE Creditors" & m_strUpdateTable(shoTempLoop) & " SET CreditorID = IdNumber;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            ' Progress step shared by every block. The counter grows by one per pass and falls
            ' back to 0 once it goes past m_shoBarMax, so with a maximum of 100 the bar shows
            ' ...99, 100, 0, 1. The wait cursor is set again on each pass because pumping messages
            ' can let it revert. DoEvents lets the form repaint and respond while the long chain
            ' of statements runs.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Same shape as the previous loop, for a second identifier column. It is also seeded from
        ' IdNumber, so both new columns start equal on all four Creditors tables.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT CreditorID2 FROM Creditors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Creditors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN CreditorID2 char(34);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "UPDATE Creditors" & m_strUpdateTable(shoTempLoop) & " SET CreditorID2 = IdNumber;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Guarded one-off data change. The marker column is probed only in the main DBChanges
        ' table, and its absence triggers the copy in both databases. The history database has no
        ' marker of its own for this step, so the main marker alone decides whether the copy runs
        ' again.
        Try

            m_strSQL = "SELECT Percent20120210 FROM DBChanges;"
            ReadMain5()

        Catch ex As Exception
            ' Overwrites JC_Fee with PercentPrincipal on every row of the unsuffixed Judgment
            ' table, first in main and then in history; JudgmentH is not touched by this copy.
            m_strSQL = "UPDATE Judgment SET JC_Fee = PercentPrincipal;"
            WriteMain()
            WriteHistory()

            ' The marker is written last, and only to main. If either UPDATE throws, the marker is
            ' never added, so the next run repeats the copy in both databases.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN Percent20120210 Char(1);"
            WriteMain()

        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' These PreferencesSearches loops run 1 to 2 and never use the suffix. Each one adds a
        ' flag column to the single table in main on pass 1 and in history on pass 2.
        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT Judgment01 FROM PreferencesSearches;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Adds a yes/no column; the fill below only runs if this ADD returns normally.
                m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN Judgment01 YesNo;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                ' Existing rows are set to True, so this search option starts switched on for
                ' every saved preference row.
                m_strSQL = "UPDATE PreferencesSearches SET Judgment01 = True;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                ' Same add-and-set-True step for the next search flag in both databases.
                m_strSQL = "SELECT Collection01 FROM PreferencesSearches;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN Collection01 YesNo;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "UPDATE PreferencesSearches SET Collection01 = True;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                ' Unlike the two flags above, this step and the next three only create the column.
                ' There is no UPDATE, so existing rows keep whatever value the engine gives a new
                ' yes/no column.
                m_strSQL = "SELECT AddressKnown01 FROM PreferencesSearches;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN AddressKnown01 YesNo;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                ' Flag column added in main then history, with no fill.
                m_strSQL = "SELECT PaymentsMade01 FROM PreferencesSearches;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN PaymentsMade01 YesNo;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                ' Another flag column added without a fill step.
                m_strSQL = "SELECT ActiveExecution01 FROM PreferencesSearches;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN ActiveExecution01 YesNo;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                ' Flag column added without a fill, in both databases.
                m_strSQL = "SELECT OnWelfare01 FROM PreferencesSearches;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN OnWelfare01 YesNo;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                ' Last flag in this run of PreferencesSearches steps, again without a fill.
                m_strSQL = "SELECT IsDeadEnd01 FROM PreferencesSearches;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN IsDeadEnd01 YesNo;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Inverse pattern, used for removing columns. Here a successful probe is what leads to the
        ' DROP. A failed probe means the column is already gone and lands in the empty Catch. A
        ' failing DROP is swallowed the same way, so these removal steps never stop the method,
        ' and a failed drop is simply tried again on the next run.
        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT Checklandlord FROM PreferencesOther;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

                ' Reached only when the SELECT above returned, i.e. the column can still be
                ' selected in the current database.
                m_strSQL = "ALTER TABLE PreferencesOther DROP COLUMN Checklandlord;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            Catch ex As Exception
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Same removal pattern across all four Debtors variants: Debtors and DebtorsH, each in
        ' main and history.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT Need_Landlord FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

                ' The suffix makes this target DebtorsH on passes 3 and 4, matching the table that
                ' was probed.
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " DROP COLUMN Need_Landlord;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            Catch ex As Exception
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Adds a yes/no column to Judgment and JudgmentH in both databases, with no fill step.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT ContractsOut FROM Judgment" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN ContractsOut yesno;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' These AttachedDocuments loops stop at 2, so only the unsuffixed table is altered, once
        ' per database, even though the suffix is appended.
        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT FTPUsername FROM AttachedDocuments" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Fixed-width text column of 60 characters; the password column below uses the
                ' same width.
                m_strSQL = "ALTER TABLE AttachedDocuments" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN FTPUsername char(60);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT FTPPassword FROM AttachedDocuments" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE AttachedDocuments" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN FTPPassword char(60);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT FTPServer FROM AttachedDocuments" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Wider text column of 255 characters; the HttpServer column below gets the same
                ' width.
                m_strSQL = "ALTER TABLE AttachedDocuments" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN FTPServer char(255);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT HttpServer FROM AttachedDocuments" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE AttachedDocuments" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN HttpServer char(255);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                ' Probe for the yes/no column; the Catch both adds and fills it.
                m_strSQL = "SELECT IsLoanMod FROM AttachedDocuments" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE AttachedDocuments" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN IsLoanMod yesno;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                ' Unlike the yes/no flags set to True elsewhere in this method, existing
                ' attachments are marked False here.
                m_strSQL = "UPDATE AttachedDocuments" & m_strUpdateTable(shoTempLoop) & " SET IsLoanMod = False;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Removal pattern again: LocalPath is dropped only in a database where it can still be
        ' selected; anywhere else the step does nothing.
        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT LocalPath FROM AttachedDocuments" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

                m_strSQL = "ALTER TABLE AttachedDocuments" & m_strUpdateTable(shoTempLoop) & " DROP COLUMN LocalPath;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            Catch ex As Exception
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Adds a date/time column to the unsuffixed Garnishments table in each database, with no
        ' fill step.
        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT LastPayDate FROM Garnishments" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Garnishments" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN LastPayDate DateTime;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Guarded file cleanup. When the marker probe in main throws, the files in two restore
        ' folders are deleted and then the marker is added. Each Kill has its own Try with an
        ' empty Catch, so a missing folder or locked file is ignored and the marker is still
        ' written. After that marker exists, the cleanup never runs again.
        Try

            m_strSQL = "SELECT DeleteRestore20120515 FROM DBChanges;"
            ReadMain5()

        Catch ex As Exception
            Try
                ' Fixed folder on drive C. The wildcard matches files directly in that folder;
                ' subfolders are left in place.
                Kill("C:\RecoveryPro\Restore\*.*")
            Catch ex2 As Exception
            End Try

            Try
                ' VB string comparison treats Nothing as an empty string, so this test passes only
                ' when the backup path holds at least one character.
                If p_strRecoveryProPathBK > "" Then
                    strTemp = p_strRecoveryProPathBK
                    ' Cuts the last 17 characters off the backup path and appends Restore. For
                    ' example, a 30-character path keeps its first 13 characters, then Restore is
                    ' added. A path shorter than 17 characters gives Left a negative length, which
                    ' throws and is swallowed by the Catch around this block, so no files are
                    ' deleted.
                    strTemp = Strings.Left(strTemp, Len(strTemp) - 17) & "Restore"
                    Kill(strTemp & "\*.*")
                End If
            Catch ex2 As Exception
            End Try

            ' Written to main only, after both deletions have been tried, whatever their outcome.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN DeleteRestore20120515 Char(1);"
            WriteMain()

        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' Per-database marker. The suffix is empty on both passes, so pass 1 probes the marker in
        ' main DBChanges and pass 2 probes the same marker name in history DBChanges. Each
        ' database is converted on its own terms and records its own marker.
        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT Other20120530" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Turns Other1 in Subprime2 into a memo column. If this throws, the marker below
                ' is not written and the method ends.
                m_strSQL = "ALTER TABLE Subprime2" & m_strUpdateTable(shoTempLoop) & " ALTER COLUMN Other1 memo;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                ' Added only after the type change has succeeded in this database, so the ALTER
                ' COLUMN is not repeated there on later runs.
                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN Other20120530" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' The Notes step is driven by a marker in main only. History is handled by its own nested
        ' probe, so it is converted only if its Garnishees table still lacks Notes, whatever state
        ' main is in.
        Try

            m_strSQL = "SELECT Notes20120604 FROM DBChanges;"
            ReadMain5()

        Catch ex As Exception
            ' The memo column must exist before the merge UPDATE below fills it from Other1 and
            ' Other2.
            m_strSQL = "ALTER TABLE Garnishees ADD COLUMN Notes memo;"
            WriteMain()

            ' Merges the two old columns with two spaces between them, so 'A' and 'B' give 'A  B'.
            ' In Jet SQL the '&' operator treats Null as an empty string, so a row where only one
            ' of Other1 or Other2 holds text keeps that text in Notes.
            m_strSQL = "UPDATE Garnishees SET Notes = Other1 & '  ' & Other2;"
            WriteMain()

            ' The nested Try keeps a failed history probe from reaching the outer handler. Only a
            ' missing Notes column in history leads to the add-and-merge there.
            Try
                m_strSQL = "SELECT Notes FROM Garnishees;"
                ReadHistory5()
            Catch ex2 As Exception
                ' Same add-then-merge sequence as in main, run against the history database.
                m_strSQL = "ALTER TABLE Garnishees ADD COLUMN Notes memo;"
                WriteHistory()

                m_strSQL = "UPDATE Garnishees SET Notes = Other1 & '  ' & Other2;"
                WriteHistory()
            End Try

            ' The marker is written only after the history branch has finished. An exception in
            ' the nested Catch propagates out of the method first, leaving main without the
            ' marker.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN Notes20120604 Char(1);"
            WriteMain()

        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        Me.ProgressBar1.Value = m_shoStatusBar
        Me.ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' Other1 and Other2 are dropped only here, after the Notes merge above has copied their
        ' text. If these drops ran before the merge, its UPDATE would have no source columns. The
        ' removal pattern means a database where the column is already gone is skipped quietly.
        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT Other1 FROM Garnishees;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

                ' Runs only when Other1 could still be selected in the current database.
                m_strSQL = "ALTER TABLE Garnishees DROP COLUMN Other1;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            Catch ex As Exception
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Same removal for Other2, after its text has been merged into Notes.
        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT Other2 FROM Garnishees;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

                m_strSQL = "ALTER TABLE Garnishees DROP COLUMN Other2;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            Catch ex As Exception
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                ' Width change guarded by a per-database marker, the same scheme as the Subprime2
                ' step: pass 1 uses main and pass 2 uses history, and each writes its own marker.
                ' The suffix is empty on both passes, so only the base Garnishments table is
                ' widened.
                m_strSQL = "SELECT GarLen201206041" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Sets the column to 80 characters; the GarLen steps that follow repeat this for
                ' further columns, each with its own numbered marker.
                m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeName Char(80);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                ' The marker follows the ALTER, so a failed widening leaves the marker out and
                ' ends the method.
                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN GarLen201206041" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT GarLen201206042" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Next Garnishments column widened to 80 characters under its own marker.
                m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeContact Char(80);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN GarLen201206042" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT GarLen201206043" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Garnishments address column widened to 80 characters, once per database.
                m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeAddress1 Char(80);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN GarLen201206043" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT GarLen201206044" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Second Garnishments address column widened to 80 characters, once per database.
                m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeAddress2 Char(80);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN GarLen201206044" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop


        ' The remaining GarLen steps switch to the Garnishees table but keep the same per-database
        ' marker scheme.
        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT GarLen201206045" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Widens ListName to 80 characters in the base Garnishees table.
                m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN ListName Char(80);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN GarLen201206045" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT GarLen201206046" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' FullName widened to 80 characters under its own marker.
                m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN FullName Char(80);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN GarLen201206046" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT GarLen201206047" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Contact widened to 80 characters under its own marker.
                m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN Contact Char(80);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN GarLen201206047" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT GarLen201206048" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Address1 widened to 80 characters under its own marker.
                m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN Address1 Char(80);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN GarLen201206048" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        For shoTempLoop = 1 To 2 : Try

                m_strSQL = "SELECT GarLen201206049" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Address2 widened to 80 characters; this is the last of the GarLen steps.
                m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN Address2 Char(80);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN GarLen201206049" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' The AddressLen loops run 1 to 4 and append the suffix to the marker name too. Each
        ' DBChanges table therefore ends up with two markers per step: the plain one for Judgment
        ' and one ending in H for JudgmentH. For example, pass 3 probes the H marker in main and,
        ' if it is absent, widens JudgmentH in main.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT AddressLen201207311" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Widens the address column to 70 characters; the marker written after it keeps
                ' the ALTER COLUMN to one run per table per database.
                m_strSQL = "ALTER TABLE Judgment" & m_strUpdateTable(shoTempLoop) & " ALTER COLUMN Plain1Address Char(70);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                ' The marker name carries the same suffix as the table just altered, so Judgment
                ' and JudgmentH are tracked separately.
                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN AddressLen201207311" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Same per-table marker scheme for Plain2Address.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT AddressLen201207312" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & m_strUpdateTable(shoTempLoop) & " ALTER COLUMN Plain2Address Char(70);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN AddressLen201207312" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop

        ' Same per-table marker scheme for Plain3Address.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT AddressLen201207313" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & m_strUpdateTable(shoTempLoop) & " ALTER COLUMN Plain3Address Char(70);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN AddressLen201207313" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Same per-table marker scheme for Def1Address.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT AddressLen201207314" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & m_strUpdateTable(shoTempLoop) & " ALTER COLUMN Def1Address Char(70);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN AddressLen201207314" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop


        ' Same per-table marker scheme for Def2Address.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT AddressLen201207315" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & m_strUpdateTable(shoTempLoop) & " ALTER COLUMN Def2Address Char(70);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN AddressLen201207315" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Same per-table marker scheme for Def3Address, the last of the address widenings.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT AddressLen201207316" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & m_strUpdateTable(shoTempLoop) & " ALTER COLUMN Def3Address Char(70);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN AddressLen201207316" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Marker-guarded status backfill over all four Judgment variants, with one marker per
        ' table per database, like the AddressLen steps.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT UpdateStatus20120801" & m_strUpdateTable(shoTempLoop) & " FROM DBChanges;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                ' Sets OriginalAccountStatus from the two yes/no flags. The Collection update runs
                ' second, so a row with both flags true ends up with 'C'. Rows with neither flag
                ' keep their previous status.
                m_strSQL = "UPDATE Judgment" & m_strUpdateTable(shoTempLoop) & " SET OriginalAccountStatus = 'J' WHERE Judgment = true;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                ' Must stay after the 'J' update for the both-flags case above to come out as 'C'.
                m_strSQL = "UPDATE Judgment" & m_strUpdateTable(shoTempLoop) & " SET OriginalAccountStatus = 'C' WHERE Collection = true;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                ' Added only after both updates have succeeded in this table, so the backfill is
                ' not repeated.
                m_strSQL = "ALTER TABLE DBChanges ADD COLUMN UpdateStatus20120801" & m_strUpdateTable(shoTempLoop) & " Char(1);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Adds date/time columns to all four Debtors variants, with no fill step.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT ESearchDate3 FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN ESearchDate3 datetime;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Same add-only step for the next date column.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT ESearchDate4 FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN ESearchDate4 datetime;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' New yes/no column on every Debtors variant, with existing debtors set to True.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT DoEmployment3 FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN DoEmployment3 yesno;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                ' Every existing row in the table named by this pass is set to True, not only rows
                ' added later.
                m_strSQL = "UPDATE Debtors" & m_strUpdateTable(shoTempLoop) & " SET DoEmployment3 = True;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Same add-and-set-True step for the next employment flag.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT DoEmployment4 FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN DoEmployment4 yesno;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "UPDATE Debtors" & m_strUpdateTable(shoTempLoop) & " SET DoEmployment4 = True;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' A fixed 10-character text column, not datetime like the ESearchDate columns above, so
        ' its values are stored as strings.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT EResultsDate3 FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN EResultsDate3 char(10);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Same 10-character text column for the next results slot, added without a fill.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT EResultsDate4 FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN EResultsDate4 char(10);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Adds the yes/no column and marks every existing debtor True, in all four Debtors
        ' variants.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT DoSubPrime2 FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN DoSubPrime2 yesno;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

                m_strSQL = "UPDATE Debtors" & m_strUpdateTable(shoTempLoop) & " SET DoSubPrime2 = True;"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop


        ' Stored as 10-character text rather than datetime, and added without a fill.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT SubSearchDate2 FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN SubSearchDate2 char(10);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
        ' Last step. m_shoStatusBar is a field, so the value it holds after this pass remains once
        ' the method returns.
        For shoTempLoop = 1 To 4 : Try

                m_strSQL = "SELECT SubPrimeDate2 FROM Debtors" & m_strUpdateTable(shoTempLoop) & ";"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then ReadMain5()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then ReadHistory5()

            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & m_strUpdateTable(shoTempLoop) & " ADD COLUMN SubPrimeDate2 char(10);"
                If shoTempLoop = 1 Or shoTempLoop = 3 Then WriteMain()
                If shoTempLoop = 2 Or shoTempLoop = 4 Then WriteHistory()

            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            Me.ProgressBar1.Value = m_shoStatusBar
            Me.ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
        Next shoTempLoop
    End Sub

End Class
