Partial Public Class frmRPOwedCreditors
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the list of creditors due a statement this month, then makes up to two status reports
    ''' for each: one for cases where the creditor is CreditorID and one for cases where it is
    ''' CreditorID2. Each report is emailed as a PDF or printed. p_shoDataBase must be 1 to 5,
    ''' because each Select Case below has no other branch.
    ''' </summary>
    Private Sub PrintSummary1()
        ' The wait cursor is set before the print dialog opens, so the Cancel branch just below
        ' has to put the default cursor back itself.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' sqlCommand holds the text of each statement in turn. Every query and write rebuilds it
        ' from its first clause, so nothing carries over from one statement to the next.
        Dim sqlCommand As String
        ' shoCount indexes the rows of m_recSelect while the list is built, and later the entries
        ' of lstCreditors. As a Short it can index at most 32767.
        Dim shoCount As Short
        Dim strIDNumber As String
        ' The creditor-list queries read this local copy. The case scans, the email lookups and
        ' the OnlineID stamps further down read p_shoDataBase directly.
        Dim shoDatabase As Short = p_shoDataBase

        ' The Windows default printer is switched to the one picked in the dialog. It is set back
        ' to m_strOldPrinter on the no-statements, cancel and completion paths below.
        Dim WshNetwork = CreateObject("WScript.Network")
        ' On Cancel nothing prints and the default printer is left as it is.
        If PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' From here the printer picked in the dialog is the Windows default. This method never
        ' reads the earlier default, so m_strOldPrinter must already hold it for the restores on
        ' the exit paths.
        WshNetwork.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)

        ' shoNotOK starts at 0 and is set only in the second-pass Catch, so it keeps its value
        ' across creditors for the whole run.
        Dim shoNotOK As Short
        ' Only vbCancel is tested on this answer; any other result from the ready-to-print prompt
        ' starts the print run.
        Dim intResponse As MsgBoxResult
        Dim strMsg As String

        ' The work tables are emptied before the run so that rows left by an earlier run do not
        ' reach the reports.
        sqlCommand = "DELETE Payment2.* FROM Payment2;"

        ' ConnectionState 0 is Closed and 16 is Broken. Only those two states reopen the
        ' connection; any other state is used as it is.
        If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
            ' The same Closed-or-Broken check comes before every write on m_ConnectionW, not just
            ' once at the start. If the connection drops between statements, GetConnectionW is
            ' called again before the next one.
            GetConnectionW()
        End If
        ' m_commandW is reused for every write in this method and only its CommandText is changed.
        ' Its connection is therefore set up outside this method.
        m_commandW.CommandText = sqlCommand
        m_commandW.ExecuteNonQuery()

        ' These deletes go through m_ConnectionW. The Creditors and Judgment queries further down
        ' go through the selected slot's connection, which is a different connection object.
        sqlCommand = "DELETE Creditors.* FROM Creditors;"

        If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
            GetConnectionW()
        End If
        m_commandW.CommandText = sqlCommand
        m_commandW.ExecuteNonQuery()

        sqlCommand = "DELETE Judgment.* FROM Judgment;"

        If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
            GetConnectionW()
        End If
        m_commandW.CommandText = sqlCommand
        m_commandW.ExecuteNonQuery()

        sqlCommand = "DELETE Payment1.* FROM Payment1;"

        If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
            GetConnectionW()
        End If
        m_commandW.CommandText = sqlCommand
        m_commandW.ExecuteNonQuery()

        ' lstCreditors is the work list for the run. It is emptied here, filled by up to four
        ' queries or by the typed ID, and then read entry by entry in the print loop.
        lstCreditors.Items.Clear()

        'IF "All" was typed in the ID Number box the user wants all creditors to get a monthly statement
        Dim shoMonth As Short
        Dim vntDate As String
        ' Assigning Today to a String formats the date with the current culture, and the month
        ' extraction below depends on that format.
        vntDate = Today
        ' This takes the text before the first "/" of today's date as the month number. It assumes
        ' the current culture's short date starts with the month followed by "/". A date string
        ' with no "/" makes InStr return 0, and Left is then called with -1.
        vntDate = Strings.Left(vntDate, InStr(vntDate, "/") - 1)
        ' Val returns 0 for text with no leading digits. Month 0 meets none of the quarterly,
        ' semi-annual or annual tests, so only the monthly group is listed.
        shoMonth = Val(vntDate)

        'MonthlyUpdates - monthly statement
        sqlCommand = "SELECT IdNUMBER"
        ' Only active creditors are listed. Each frequency query adds its own flag to this same
        ' base condition.
        sqlCommand = sqlCommand & " FROM Creditors WHERE Active_Creditor = TRUE"
        ' For databases above 1, rows are limited to that slot's OnlineID. The text is passed to
        ' OnlineSQL through m_strSQL and read back from it afterwards.
        If shoDatabase > 1 Then
            sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(shoDatabase) & "'"
        End If
        ' ORDER BY sorts names only within one query. The groups are appended in turn, so in month
        ' 1 the list holds the monthly group in name order, then the quarterly, semi-annual and
        ' annual groups, with no sorting across groups.
        sqlCommand = sqlCommand & " AND MonthlyUpdates = TRUE ORDER BY C_CreditorsIDName;"
        If shoDatabase > 1 Then
            m_strSQL = sqlCommand
            ' Whatever OnlineSQL leaves in m_strSQL replaces sqlCommand. Any change to the query
            ' text must therefore be made before m_strSQL is set.
            Call OnlineSQL()
            sqlCommand = m_strSQL
        End If
        ' shoDatabase selects one of five connections. A value outside 1 to 5 creates no new
        ' adapter, and Fill then runs whatever adapter was last assigned.
        Select Case shoDatabase
            ' Each branch checks only its own connection, so only the slot in use is reopened. The
            ' adapter is rebuilt each time because it is constructed from both the query text and
            ' the connection.
            Case 1
                If m_Connection.State = 0 Or m_Connection.State = 16 Then
                    ' An open connection is not reopened; it is reused by every query on this slot
                    ' in the method.
                    GetConnection()
                End If
                m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_Connection)
            Case 2
                If m_ConnectionDB2.State = 0 Or m_ConnectionDB2.State = 16 Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = 0 Or m_ConnectionDB3.State = 16 Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = 0 Or m_ConnectionDB4.State = 16 Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = 0 Or m_ConnectionDB5.State = 16 Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB5)
        End Select
        ' m_recSelect is shared by every query here. Fill appends rows, so it is cleared before
        ' each Fill to keep earlier results out.
        m_recSelect.Clear()
        ' Fill adds one row per active creditor with MonthlyUpdates set, and the loop below reads
        ' the IdNumber column of each.
        m_daDataAdapter.Fill(m_recSelect)
        ' An empty result adds nothing. The later groups and the typed ID can still fill the list.
        If m_recSelect.Rows.Count > 0 Then
            ' The list is not de-duplicated. A creditor flagged for more than one frequency due
            ' this month is added once per matching query and is processed once per entry.
            For shoCount = 0 To m_recSelect.Rows.Count - 1
                ' IDs are trimmed, and blank IDs are not added.
                strIDNumber = Trim(m_recSelect.Rows(shoCount).Item("IdNumber").ToString)
                If strIDNumber > "" Then
                    lstCreditors.Items.Add(strIDNumber)
                End If
            Next shoCount
        End If

        'QuarterlyUpdates - quarterly statement
        If shoMonth = 1 Or shoMonth = 4 Or shoMonth = 7 Or shoMonth = 10 Then
            ' Quarterly runs in months 1, 4, 7 and 10. Month 4, for example, runs only the monthly
            ' and quarterly queries. Month 7 also passes the semi-annual test below and runs
            ' three.
            sqlCommand = "SELECT IdNUMBER"
            sqlCommand = sqlCommand & " FROM Creditors WHERE Active_Creditor = TRUE"
            If shoDatabase > 1 Then
                sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(shoDatabase) & "'"
            End If
            sqlCommand = sqlCommand & " AND QuarterlyUpdates = TRUE ORDER BY C_CreditorsIDName;"
            If shoDatabase > 1 Then
                m_strSQL = sqlCommand
                Call OnlineSQL()
                sqlCommand = m_strSQL
            End If
            Select Case shoDatabase
                Case 1
                    If m_Connection.State = 0 Or m_Connection.State = 16 Then
                        GetConnection()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = 0 Or m_ConnectionDB2.State = 16 Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = 0 Or m_ConnectionDB3.State = 16 Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = 0 Or m_ConnectionDB4.State = 16 Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = 0 Or m_ConnectionDB5.State = 16 Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB5)
            End Select
            ' This clear matters because the monthly rows are still in m_recSelect. Without it,
            ' those creditors would be added a second time from the old rows.
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            If m_recSelect.Rows.Count > 0 Then
                For shoCount = 0 To m_recSelect.Rows.Count - 1
                    strIDNumber = Trim(m_recSelect.Rows(shoCount).Item("IdNumber").ToString)
                    If strIDNumber > "" Then
                        lstCreditors.Items.Add(strIDNumber)
                    End If
                Next shoCount
            End If
        End If

        'BiAnnualUpdates - semi-annual statement
        If shoMonth = 1 Or shoMonth = 7 Then
            ' Semi-annual runs in months 1 and 7, which are both quarterly months, so this group
            ' always comes after a quarterly group.
            sqlCommand = "SELECT IdNUMBER"
            sqlCommand = sqlCommand & " FROM Creditors WHERE Active_Creditor = TRUE"
            If shoDatabase > 1 Then
                sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(shoDatabase) & "'"
            End If
            sqlCommand = sqlCommand & " AND BiAnnualUpdates = TRUE ORDER BY C_CreditorsIDName;"
            If shoDatabase > 1 Then
                m_strSQL = sqlCommand
                Call OnlineSQL()
                sqlCommand = m_strSQL
            End If
            Select Case shoDatabase
                Case 1
                    If m_Connection.State = 0 Or m_Connection.State = 16 Then
                        GetConnection()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = 0 Or m_ConnectionDB2.State = 16 Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = 0 Or m_ConnectionDB3.State = 16 Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = 0 Or m_ConnectionDB4.State = 16 Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = 0 Or m_ConnectionDB5.State = 16 Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB5)
            End Select
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            If m_recSelect.Rows.Count > 0 Then
                For shoCount = 0 To m_recSelect.Rows.Count - 1
                    strIDNumber = Trim(m_recSelect.Rows(shoCount).Item("IdNumber").ToString)
                    If strIDNumber > "" Then
                        lstCreditors.Items.Add(strIDNumber)
                    End If
                Next shoCount
            End If
        End If

        'AnnualUpdates - annual statement
        If shoMonth = 1 Then

            ' Month 1 is the only month that runs all four queries. A creditor with all four flags
            ' set is listed, and later processed, four times.
            sqlCommand = "SELECT IdNUMBER"
            sqlCommand = sqlCommand & " FROM Creditors WHERE Active_Creditor = TRUE"
            If shoDatabase > 1 Then
                sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(shoDatabase) & "'"
            End If
            sqlCommand = sqlCommand & " AND AnnualUpdates = TRUE ORDER BY C_CreditorsIDName;"
            If shoDatabase > 1 Then
                m_strSQL = sqlCommand
                Call OnlineSQL()
                sqlCommand = m_strSQL
            End If
            Select Case shoDatabase
                Case 1
                    If m_Connection.State = 0 Or m_Connection.State = 16 Then
                        GetConnection()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = 0 Or m_ConnectionDB2.State = 16 Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = 0 Or m_ConnectionDB3.State = 16 Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = 0 Or m_ConnectionDB4.State = 16 Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = 0 Or m_ConnectionDB5.State = 16 Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB5)
            End Select
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            If m_recSelect.Rows.Count > 0 Then
                For shoCount = 0 To m_recSelect.Rows.Count - 1
                    strIDNumber = Trim(m_recSelect.Rows(shoCount).Item("IdNumber").ToString)
                    If strIDNumber > "" Then
                        lstCreditors.Items.Add(strIDNumber)
                    End If
                Next shoCount
            End If
        End If

        ' Any typed ID other than "ALL" (in any case) replaces the scheduled list with that one
        ' ID. A blank box or "ALL" keeps the list built from the frequency flags.
        If lblIdNumber.Text > "" Then
            ' The test is made on the untrimmed text. A box holding only spaces passes it, trims
            ' to an empty string that is not "ALL", and so replaces the list with one empty entry.
            strIDNumber = Trim(lblIdNumber.Text)
            If UCase(strIDNumber) <> "ALL" Then
                lstCreditors.Items.Clear()
                ' A typed ID is added even when the frequency queries found nothing, and no query
                ' here checks whether it is an active creditor.
                lstCreditors.Items.Add(strIDNumber)
            End If
        End If

        ' This path runs before any control is locked, so only the notice box and the default
        ' printer have to be put back.
        If lstCreditors.Items.Count = 0 Then
            MsgBox("There are no statements to print!")
            chkNotice.Checked = True
            chkNotice.Visible = False
            WshNetwork.SetDefaultPrinter(m_strOldPrinter)
            Exit Sub
        Else
            ' Controls are locked for the whole run. Every exit path below unlocks them again.
            cmdExit.Enabled = False
            cmdStatement.Enabled = False
            cmdSummary.Enabled = False
            cmdSummaryEmail.Enabled = False

            lstCreditorList.Enabled = False
            cmdDebtorStatements.Enabled = False
            cmdGarnisheeStatements.Enabled = False
            txtStatementStart.Enabled = False
            txtStatementEnd.Enabled = False

            ' The prompt comes after the controls are locked, so the Cancel branch has to unlock
            ' each one again.
            strMsg = "Make sure to turn on your printer and insert the proper paper based on the document that you are going to print."
            intResponse = MsgBox(strMsg, vbOKCancel, "Ready to Print?")

            ' On Cancel the work tables have already been emptied and lstCreditors keeps the built
            ' list. Only the controls, the cursor and the printer are put back.
            If intResponse = vbCancel Then
                cmdExit.Enabled = True
                cmdStatement.Enabled = True
                cmdSummary.Enabled = True

                cmdDebtorStatements.Enabled = True
                cmdGarnisheeStatements.Enabled = True
                txtStatementStart.Enabled = True
                txtStatementEnd.Enabled = True

                ' The email summary button is turned back on only when all three mail settings are
                ' non-empty.
                If m_strOutEmail > "" And m_strReplyTo > "" And m_strOutMail > "" Then
                    cmdSummaryEmail.Enabled = True
                End If

                lstCreditorList.Enabled = True
                System.Windows.Forms.Cursor.Current = Cursors.Default

                WshNetwork.SetDefaultPrinter(m_strOldPrinter)

                Exit Sub
            Else
                ' Panel2 is shown only for the print run. This method sets ProgressBar1 and
                ' m_shoStatusBar to 0 and never advances them itself.
                Panel2.Visible = True
                ProgressBar1.Maximum = 100
                ProgressBar1.Minimum = 0
                ProgressBar1.Value = 0
                m_shoStatusBar = 0
                ' Timer4 is paused while each message box is open and then restarted.
                Timer4.Enabled = True

                Dim shoTemp As Short
                Dim strCreditorID As String
                Dim strCreditorSQL As String

                Dim strStatement As String
                ' These flags and counters are declared once, outside the creditor loop, and start
                ' at 0. shoNotFound, shoNoLetter, shoNoLetter2 and shoCheck therefore keep their
                ' values from one creditor to the next.
                Dim shoNotFound As Short
                Dim shoNoLetter As Short
                Dim shoNoLetter2 As Short
                ' shoDocument is set again for each creditor and each pass, so both scans start
                ' over from the first status.
                Dim shoDocument As Short
                Dim shoDocument1 As Short
                Dim shoCheck As Short
                ' shoAttachment holds the affected-row count returned by the last matching update
                ' in a repeat loop.
                Dim shoAttachment As Short
                ' shoZeroEmail is reset to 0 before each report and is set to 1 when that report
                ' falls back to printing.
                Dim shoZeroEmail As Short

                If lstCreditors.Items.Count > 0 Then
                    For shoCount = 0 To lstCreditors.Items.Count - 1
                        ' Items returns Object and the assignment converts it to String. This is
                        ' the unescaped ID used for m_strCreditorID, m_strCreditor and the email
                        ' step.
                        strCreditorID = lstCreditors.Items(shoCount)
                        ' Single quotes are doubled only in the copy used inside SQL literals; for
                        ' example AB'C becomes AB''C. The unescaped ID is what goes into
                        ' m_strCreditorID and m_strCreditor.
                        strCreditorSQL = Replace(strCreditorID, "'", "''")
                        ' shoTemp becomes 1 at the first status query that returns any row, and it
                        ' decides whether the first report is made for this creditor.
                        shoTemp = 0
                        ' shoDocument walks through case statuses: 1 Judgment, 2 Collection, 3
                        ' Satisfied, 4 PendingJudgment, 5 PendingBK, 6 Assigned, 7 to 9
                        ' UserDefined1 to 3, and 10 Closed. When the Collection box is shown and
                        ' checked, the scan starts at Collection and tests only that status.
                        shoDocument = 1

                        ' Visibility is tested first, so a hidden box starts the scan at Judgment
                        ' even if it is checked.
                        If chkCollection.Visible = True Then
                            If chkCollection.Checked = True Then
                                shoDocument = 2
                            End If
                        End If

                        ' With the Collection box hidden, a creditor whose only cases are Closed
                        ' is tested for statuses 1 to 10 in turn and matches on 10. shoDocument
                        ' then becomes 11 and the loop ends. A creditor with Judgment cases
                        ' matches on the first query.
                        Do

                            ' For creditor AB in slot 1 at status 1, the finished text is SELECT
                            ' caseNumber FROM Judgment WHERE CreditorID = 'AB' AND Judgment =
                            ' TRUE;. Only the row count is used, not the case numbers.
                            sqlCommand = "SELECT caseNumber FROM Judgment WHERE CreditorID = '"
                            sqlCommand = sqlCommand & strCreditorSQL & "'"
                            If p_shoDataBase > 1 Then
                                sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                            End If
                            sqlCommand = sqlCommand & " AND"
                            If shoDocument = 1 Then
                                sqlCommand = sqlCommand & " Judgment = TRUE;"
                            End If
                            If shoDocument = 2 Then
                                sqlCommand = sqlCommand & " Collection = TRUE;"
                            End If
                            If shoDocument = 3 Then
                                sqlCommand = sqlCommand & " Satisfied = TRUE;"
                            End If
                            If shoDocument = 4 Then
                                sqlCommand = sqlCommand & " PendingJudgment = TRUE;"
                            End If
                            If shoDocument = 5 Then
                                sqlCommand = sqlCommand & " PendingBK = TRUE;"
                            End If
                            If shoDocument = 6 Then
                                sqlCommand = sqlCommand & " Assigned = TRUE;"
                            End If
                            ' shoDocument1 = 0 means the status is not queried. A user-defined
                            ' status is tested only when its type setting is "0" or "1". Otherwise
                            ' the SQL text is left ending in " AND" and is never run, and the
                            ' cleared table counts as no match.
                            shoDocument1 = 1
                            ' A user-defined status whose type setting is "2", for example, is
                            ' skipped without a query, and the scan moves on to the next status.
                            If shoDocument = 7 Then
                                shoDocument1 = 0
                                If m_strUserDefinedType1 = "0" Or m_strUserDefinedType1 = "1" Then
                                    sqlCommand = sqlCommand & " UserDefined1 = TRUE;"
                                    shoDocument1 = 1
                                End If
                            End If
                            If shoDocument = 8 Then
                                shoDocument1 = 0
                                If m_strUserDefinedType2 = "0" Or m_strUserDefinedType2 = "1" Then
                                    sqlCommand = sqlCommand & " UserDefined2 = TRUE;"
                                    shoDocument1 = 1
                                End If
                            End If
                            If shoDocument = 9 Then
                                shoDocument1 = 0
                                If m_strUserDefinedType3 = "0" Or m_strUserDefinedType3 = "1" Then
                                    sqlCommand = sqlCommand & " UserDefined3 = TRUE;"
                                    shoDocument1 = 1
                                End If
                            End If
                            If shoDocument = 10 Then
                                sqlCommand = sqlCommand & " Closed = TRUE;"
                            End If
                            ' For slots above 1 the status query goes through OnlineSQL like the
                            ' list queries, so the OnlineID clause added above is part of the text
                            ' it receives.
                            If p_shoDataBase > 1 Then
                                m_strSQL = sqlCommand
                                Call OnlineSQL()
                                sqlCommand = m_strSQL
                            End If
                            ' As in the list queries, a new adapter for the status query is built
                            ' only for slots 1 to 5.
                            Select Case p_shoDataBase
                                Case 1
                                    If m_Connection.State = 0 Or m_Connection.State = 16 Then
                                        GetConnection()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_Connection)
                                Case 2
                                    If m_ConnectionDB2.State = 0 Or m_ConnectionDB2.State = 16 Then
                                        GetConnectionDB2()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB2)
                                Case 3
                                    If m_ConnectionDB3.State = 0 Or m_ConnectionDB3.State = 16 Then
                                        GetConnectionDB3()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB3)
                                Case 4
                                    If m_ConnectionDB4.State = 0 Or m_ConnectionDB4.State = 16 Then
                                        GetConnectionDB4()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB4)
                                Case 5
                                    If m_ConnectionDB5.State = 0 Or m_ConnectionDB5.State = 16 Then
                                        GetConnectionDB5()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB5)
                            End Select
                            m_recSelect.Clear()
                            ' When no query runs, Fill is skipped, so m_recSelect stays empty
                            ' after the Clear above and shoTemp is not set.
                            If shoDocument1 = 1 Then
                                m_daDataAdapter.Fill(m_recSelect)
                            End If
                            ' A match on any single status is enough; the number of matching cases
                            ' makes no difference.
                            If m_recSelect.Rows.Count > 0 Then
                                shoTemp = 1
                            End If

                            ' After each status the next one is taken. A checked Collection box
                            ' jumps to 11 and ends the scan after one query. A shown but unchecked
                            ' box skips 2, so Collection cases never qualify. A hidden box tries
                            ' all ten statuses. The loop stops at the first status with any
                            ' matching case.
                            shoDocument = shoDocument + 1
                            If chkCollection.Visible = True Then
                                If chkCollection.Checked = True Then
                                    shoDocument = 11
                                Else
                                    If shoDocument = 2 Then
                                        shoDocument = 3
                                    End If
                                End If
                            End If

                        Loop While shoTemp <> 1 And shoDocument < 11

                        ' The first report is made only when some case names this creditor as
                        ' CreditorID. Populate4Query takes no arguments, and m_strCreditorID
                        ' receives the unescaped ID before the call.
                        If shoTemp = 1 Then
                            m_strCreditorID = strCreditorID
                            Call Populate4Query()

                            ' This has no WHERE clause, so every row of MonthlyStatementsTable is
                            ' stamped with this creditor and OnlineID before the report is
                            ' produced.
                            sqlCommand = "UPDATE MonthlyStatementsTable SET CreditorID = '" & strCreditorSQL & "', OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                            If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
                                GetConnectionW()
                            End If
                            m_commandW.CommandText = sqlCommand
                            ' For creditor AB'C the stored value is AB'C, because the doubled
                            ' quote is only SQL escaping.
                            m_commandW.ExecuteNonQuery()

                            ' The update matches on the values just written and repeats until
                            ' ExecuteNonQuery reports exactly one affected row, or until shoCheck
                            ' passes 50.
                            Do
                                ' shoCheck is not reset for each creditor or pass, so the 50 limit
                                ' counts over the whole run. Once it has passed 50, each later
                                ' repeat loop runs its update once and stops.
                                shoCheck = shoCheck + 1

                                sqlCommand = "UPDATE MonthlyStatementsTable"
                                sqlCommand = sqlCommand & " SET CreditorID = '" & strCreditorSQL & "'"
                                sqlCommand = sqlCommand & " WHERE CreditorID = '" & strCreditorSQL & "'"
                                sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                                If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
                                    GetConnectionW()
                                End If
                                m_commandW.CommandText = sqlCommand
                                ' If the table holds three rows, the stamp above set all three and
                                ' each repeat reports 3, so the loop runs until shoCheck exceeds
                                ' 50. With exactly one row, it stops after the first update.
                                shoAttachment = m_commandW.ExecuteNonQuery()

                            Loop Until shoCheck > 50 Or shoAttachment = 1

                            ' The report file is chosen only when the Collection box is shown.
                            ' Otherwise m_strSummaryStatement keeps whatever value it already had.
                            ' A checked box selects the H1 variant.
                            If chkCollection.Visible = True Then
                                If chkCollection.Checked = True Then
                                    ' A checked Collection box always selects this file, which
                                    ' matches the scan that tested only Collection cases.
                                    m_strSummaryStatement = "C:\RecoveryPro\Letters\rptCreditorStatusH1.rpt"
                                Else
                                    ' A shown but unchecked box selects this file.
                                    m_strSummaryStatement = "C:\RecoveryPro\Letters\rptCreditorStatus1.rpt"
                                End If
                            End If

                            ' An empty path skips both email and printing for this report and
                            ' leads to the once-per-run warning below.
                            If m_strSummaryStatement > "" Then
                                shoZeroEmail = 0
                                ' With emailing on, the creditor's primary email is looked up. No
                                ' row, or a blank address, sets shoZeroEmail so that the report is
                                ' printed instead.
                                If m_shoSendEmail = 1 Then

                                    ' The email lookup uses the escaped ID, as the case queries
                                    ' do. It adds the OnlineID filter for slots above 1 but does
                                    ' not go through OnlineSQL.
                                    sqlCommand = "SELECT C_PrimaryEmail FROM Creditors WHERE"
                                    sqlCommand = sqlCommand & " IDNumber = '" & strCreditorSQL & "'"
                                    If p_shoDataBase > 1 Then
                                        sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                                    End If
                                    sqlCommand = sqlCommand & ";"

                                    ' m_daDataAdapterC and m_recSelectC are a second adapter and
                                    ' table, so this lookup leaves the case-scan adapter and
                                    ' m_recSelect alone.
                                    Select Case p_shoDataBase
                                        Case 1
                                            If m_Connection.State = 0 Or m_Connection.State = 16 Then
                                                GetConnection()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_Connection)
                                        Case 2
                                            If m_ConnectionDB2.State = 0 Or m_ConnectionDB2.State = 16 Then
                                                GetConnectionDB2()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB2)
                                        Case 3
                                            If m_ConnectionDB3.State = 0 Or m_ConnectionDB3.State = 16 Then
                                                GetConnectionDB3()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB3)
                                        Case 4
                                            If m_ConnectionDB4.State = 0 Or m_ConnectionDB4.State = 16 Then
                                                GetConnectionDB4()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB4)
                                        Case 5
                                            If m_ConnectionDB5.State = 0 Or m_ConnectionDB5.State = 16 Then
                                                GetConnectionDB5()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB5)
                                    End Select
                                    m_recSelectC.Clear()
                                    m_daDataAdapterC.Fill(m_recSelectC)
                                    ' When several rows match, only the first row's address is
                                    ' used.
                                    If m_recSelectC.Rows.Count > 0 Then
                                        ' CreatePDF is given its inputs through m_strPath,
                                        ' m_strCreditor and m_strEmail, so these must be set
                                        ' before it is called.
                                        m_strPath = m_strSummaryStatement
                                        m_strCreditor = strCreditorID
                                        ' Trim makes an address made only of spaces count as
                                        ' blank, which sends the report to the printer instead.
                                        m_strEmail = Trim(m_recSelectC.Rows(0).Item("C_PrimaryEmail").ToString)
                                        If m_strEmail > "" Then
                                            ' With a non-blank address CreatePDF is called.
                                            ' shoZeroEmail stays 0, so the same report is not also
                                            ' printed.
                                            CreatePDF()
                                        End If
                                        If m_strEmail = "" Then
                                            shoZeroEmail = 1
                                        End If
                                    End If
                                    If m_recSelectC.Rows.Count = 0 Then
                                        shoZeroEmail = 1
                                    End If
                                End If

                                ' Printing covers creditors with emailing turned off and also
                                ' those whose email could not be sent because no creditor row was
                                ' found or C_PrimaryEmail was blank. The report goes to the
                                ' printer only when m_shoHasAcc = 1.
                                If m_shoSendEmail = 0 Or shoZeroEmail = 1 Then
                                    ' Any exception from loading or printing the report is caught.
                                    ' Only the first failure in this pass shows a message (tracked
                                    ' by shoNotFound), and later creditors keep going without
                                    ' another message.
                                    Try
                                        ' When m_shoHasAcc is not 1, the report is neither printed
                                        ' nor reported as failed, and the loop goes on to the next
                                        ' step.
                                        If m_shoHasAcc = 1 Then
                                            ' A bad path or a failed print raises an exception
                                            ' here, and the Catch below handles it.
                                            reportDocument1.FileName = m_strSummaryStatement
                                            ' One copy, collated; start and end page 0 print all
                                            ' pages.
                                            reportDocument1.PrintToPrinter(1, True, 0, 0)
                                        End If

                                    Catch ex As Exception
                                        ' The default cursor is shown while any message is open.
                                        ' The wait cursor is set again afterwards, whether or not
                                        ' a message was shown.
                                        System.Windows.Forms.Cursor.Current = Cursors.Default
                                        If shoNotFound = 0 Then
                                            Timer4.Enabled = False
                                            strMsg = "You have an invalid path for the Summary Statement letter - Go to Preferences."
                                            MsgBox(strMsg, vbCritical)
                                            shoNotFound = 1

                                            Timer4.Enabled = True
                                        End If
                                        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                                    End Try

                                End If
                            End If

                            ' The missing-letter warning appears at most once per run; shoNoLetter
                            ' stays 1 for every later creditor.
                            If m_strSummaryStatement = "" And shoNoLetter = 0 Then
                                Timer4.Enabled = False
                                MsgBox("You do not have a statement letter set up for the Monthly Statement - Go to Preferences")
                                shoNoLetter = 1

                                Timer4.Enabled = True
                            End If

                        End If

                        ' strStatement is taken from m_strSummaryStatement whether or not the
                        ' first scan found a case. The second scan therefore runs for every entry
                        ' in the list.
                        strStatement = m_strSummaryStatement
                        If strStatement > "" Then
                            ' The second report's path comes from the first by dropping the last
                            ' five characters and adding "2.rpt", so rptCreditorStatus1.rpt
                            ' becomes rptCreditorStatus2.rpt and rptCreditorStatusH1.rpt becomes
                            ' rptCreditorStatusH2.rpt. This relies on the configured path ending
                            ' in "1.rpt"; any other ending still loses its last five characters.
                            strStatement = Strings.Left(strStatement, Len(strStatement) - 5)
                            strStatement = strStatement & "2.rpt"
                        End If
                        ' shoTemp is reset so that the second report depends only on the
                        ' CreditorID2 scan.
                        shoTemp = 0
                        shoDocument = 1
                        ' This one-line test gives the same start as the nested test in the first
                        ' pass: Collection only when the box is shown and checked.
                        If chkCollection.Visible = True And chkCollection.Checked = True Then shoDocument = 2
                        Do

                            ' This second scan looks for cases where the creditor is CreditorID2,
                            ' using the same start and status order as the first scan.
                            sqlCommand = "SELECT caseNumber FROM Judgment WHERE CreditorID2 = '"
                            sqlCommand = sqlCommand & strCreditorSQL & "'"
                            If p_shoDataBase > 1 Then
                                sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                            End If
                            sqlCommand = sqlCommand & " AND"
                            If shoDocument = 1 Then
                                sqlCommand = sqlCommand & " Judgment = TRUE;"
                            End If
                            If shoDocument = 2 Then
                                sqlCommand = sqlCommand & " Collection = TRUE;"
                            End If
                            If shoDocument = 3 Then
                                sqlCommand = sqlCommand & " Satisfied = TRUE;"
                            End If
                            If shoDocument = 4 Then
                                sqlCommand = sqlCommand & " PendingJudgment = TRUE;"
                            End If
                            If shoDocument = 5 Then
                                sqlCommand = sqlCommand & " PendingBK = TRUE;"
                            End If
                            If shoDocument = 6 Then
                                sqlCommand = sqlCommand & " Assigned = TRUE;"
                            End If
                            shoDocument1 = 1
                            If shoDocument = 7 Then
                                shoDocument1 = 0
                                If m_strUserDefinedType1 = "0" Or m_strUserDefinedType1 = "1" Then
                                    sqlCommand = sqlCommand & " UserDefined1 = TRUE;"
                                    shoDocument1 = 1
                                End If
                            End If
                            If shoDocument = 8 Then
                                shoDocument1 = 0
                                If m_strUserDefinedType2 = "0" Or m_strUserDefinedType2 = "1" Then
                                    sqlCommand = sqlCommand & " UserDefined2 = TRUE;"
                                    shoDocument1 = 1
                                End If
                            End If
                            If shoDocument = 9 Then
                                shoDocument1 = 0
                                If m_strUserDefinedType3 = "0" Or m_strUserDefinedType3 = "1" Then
                                    sqlCommand = sqlCommand & " UserDefined3 = TRUE;"
                                    shoDocument1 = 1
                                End If
                            End If
                            If shoDocument = 10 Then
                                sqlCommand = sqlCommand & " Closed = TRUE;"
                            End If
                            If p_shoDataBase > 1 Then
                                m_strSQL = sqlCommand
                                Call OnlineSQL()
                                sqlCommand = m_strSQL
                            End If
                            Select Case p_shoDataBase
                                Case 1
                                    If m_Connection.State = 0 Or m_Connection.State = 16 Then
                                        GetConnection()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_Connection)
                                Case 2
                                    If m_ConnectionDB2.State = 0 Or m_ConnectionDB2.State = 16 Then
                                        GetConnectionDB2()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB2)
                                Case 3
                                    If m_ConnectionDB3.State = 0 Or m_ConnectionDB3.State = 16 Then
                                        GetConnectionDB3()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB3)
                                Case 4
                                    If m_ConnectionDB4.State = 0 Or m_ConnectionDB4.State = 16 Then
                                        GetConnectionDB4()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB4)
                                Case 5
                                    If m_ConnectionDB5.State = 0 Or m_ConnectionDB5.State = 16 Then
                                        GetConnectionDB5()
                                    End If
                                    m_daDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB5)
                            End Select
                            m_recSelect.Clear()
                            If shoDocument1 = 1 Then
                                m_daDataAdapter.Fill(m_recSelect)
                            End If
                            If m_recSelect.Rows.Count > 0 Then
                                shoTemp = 1
                            End If

                            ' The step rules match the first scan. With a checked box only
                            ' Collection is tested, and with an unchecked box Collection is
                            ' skipped.
                            shoDocument = shoDocument + 1
                            If chkCollection.Visible = True Then
                                If chkCollection.Checked = True Then
                                    shoDocument = 11
                                Else
                                    If shoDocument = 2 Then
                                        shoDocument = 3
                                    End If
                                End If
                            End If
                        Loop While shoTemp <> 1 And shoDocument < 11

                        ' In this pass the statement table is stamped before Populate4Query runs,
                        ' while the first pass calls Populate4Query first.
                        If shoTemp = 1 Then
                            ' For creditor AB in slot 2, the stamp writes CreditorID = 'AB' and
                            ' slot 2's OnlineID to every row.
                            sqlCommand = "UPDATE MonthlyStatementsTable SET CreditorID = '" & strCreditorSQL & "', OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                            If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
                                GetConnectionW()
                            End If
                            m_commandW.CommandText = sqlCommand
                            m_commandW.ExecuteNonQuery()

                            ' This repeat loop continues the run-wide shoCheck count from the
                            ' first pass.
                            Do
                                shoCheck = shoCheck + 1

                                sqlCommand = "UPDATE MonthlyStatementsTable"
                                sqlCommand = sqlCommand & " SET CreditorID = '" & strCreditorSQL & "'"
                                sqlCommand = sqlCommand & " WHERE CreditorID = '" & strCreditorSQL & "'"
                                sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
                                If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
                                    GetConnectionW()
                                End If
                                m_commandW.CommandText = sqlCommand
                                shoAttachment = m_commandW.ExecuteNonQuery()

                            Loop Until shoCheck > 50 Or shoAttachment = 1

                            ' m_strCreditorID is assigned again because the second report can be
                            ' made for a creditor that the first scan did not match.
                            m_strCreditorID = strCreditorID
                            Call Populate4Query()

                            ' strStatement is empty only when m_strSummaryStatement is empty, so
                            ' this branch and the warning below follow the same path setting as
                            ' the first pass.
                            If strStatement > "" Then
                                shoZeroEmail = 0
                                If m_shoSendEmail = 1 Then

                                    ' The address is fetched again for the second report, with the
                                    ' same query as the first.
                                    sqlCommand = "SELECT C_PrimaryEmail FROM Creditors WHERE"
                                    sqlCommand = sqlCommand & " IDNumber = '" & strCreditorSQL & "'"
                                    If p_shoDataBase > 1 Then
                                        sqlCommand = sqlCommand & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                                    End If
                                    sqlCommand = sqlCommand & ";"
                                    Select Case p_shoDataBase
                                        Case 1
                                            If m_Connection.State = 0 Or m_Connection.State = 16 Then
                                                GetConnection()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_Connection)
                                        Case 2
                                            If m_ConnectionDB2.State = 0 Or m_ConnectionDB2.State = 16 Then
                                                GetConnectionDB2()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB2)
                                        Case 3
                                            If m_ConnectionDB3.State = 0 Or m_ConnectionDB3.State = 16 Then
                                                GetConnectionDB3()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB3)
                                        Case 4
                                            If m_ConnectionDB4.State = 0 Or m_ConnectionDB4.State = 16 Then
                                                GetConnectionDB4()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB4)
                                        Case 5
                                            If m_ConnectionDB5.State = 0 Or m_ConnectionDB5.State = 16 Then
                                                GetConnectionDB5()
                                            End If
                                            m_daDataAdapterC = New System.Data.OleDb.OleDbDataAdapter(sqlCommand, m_ConnectionDB5)
                                    End Select
                                    m_recSelectC.Clear()
                                    m_daDataAdapterC.Fill(m_recSelectC)
                                    If m_recSelectC.Rows.Count > 0 Then
                                        ' m_strPath now holds the derived "2.rpt" path, so
                                        ' CreatePDF gets the second report and not the first.
                                        m_strPath = strStatement
                                        m_strCreditor = strCreditorID
                                        m_strEmail = Trim(m_recSelectC.Rows(0).Item("C_PrimaryEmail").ToString)
                                        If m_strEmail > "" Then
                                            CreatePDF()
                                        End If
                                        If m_strEmail = "" Then
                                            shoZeroEmail = 1
                                        End If
                                    End If
                                    If m_recSelectC.Rows.Count = 0 Then
                                        shoZeroEmail = 1
                                    End If
                                End If

                                If m_shoSendEmail = 0 Or shoZeroEmail = 1 Then
                                    Try
                                        If m_shoHasAcc = 1 Then
                                            ' The derived path is used here. If that file cannot
                                            ' be loaded or printed, the Catch below shows the
                                            ' message tracked by shoNotOK.
                                            reportDocument1.FileName = strStatement
                                            reportDocument1.PrintToPrinter(1, True, 0, 0)
                                        End If

                                    Catch ex As Exception
                                        System.Windows.Forms.Cursor.Current = Cursors.Default
                                        ' The second pass has its own flag, shoNotOK, so a failure
                                        ' in this pass reports once even after the first pass has
                                        ' already shown its message.
                                        If shoNotOK = 0 Then
                                            Timer4.Enabled = False
                                            strMsg = "You have an invalid path for the Summary Statement letter - Go to Preferences."
                                            MsgBox(strMsg, vbCritical)
                                            shoNotOK = 1

                                            Timer4.Enabled = True
                                        End If
                                        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                                    End Try

                                End If
                            End If

                            ' This warning has its own once-per-run flag, shoNoLetter2, separate
                            ' from the first pass.
                            If strStatement = "" And shoNoLetter2 = 0 Then
                                Timer4.Enabled = False
                                MsgBox("You do not have a statement letter set up for the Monthly Statement - Go to Preferences")
                                shoNoLetter2 = 1

                                Timer4.Enabled = True
                            End If

                        End If

                    Next shoCount
                End If

                ' Blank strings clear the stamp on every row after the last creditor, so the table
                ' does not keep the last creditor's ID and OnlineID.
                sqlCommand = "UPDATE MonthlyStatementsTable SET CreditorID = '', OnlineID = '';"
                If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = sqlCommand
                m_commandW.ExecuteNonQuery()


                ' The same work tables are emptied again after the last creditor, and
                ' MonthlyStatementsTable is reset just above, so nothing from this run stays
                ' behind.
                sqlCommand = "DELETE Payment2.* FROM Payment2;"
                If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = sqlCommand
                m_commandW.ExecuteNonQuery()

                sqlCommand = "DELETE Creditors.* FROM Creditors;"
                If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = sqlCommand
                m_commandW.ExecuteNonQuery()

                sqlCommand = "DELETE Judgment.* FROM Judgment;"
                If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = sqlCommand
                m_commandW.ExecuteNonQuery()

                sqlCommand = "DELETE Payment1.* FROM Payment1;"
                If m_ConnectionW.State = 0 Or m_ConnectionW.State = 16 Then
                    GetConnectionW()
                End If
                m_commandW.CommandText = sqlCommand
                m_commandW.ExecuteNonQuery()

                ' Panel2 is hidden and Timer4 stopped only after the final cleanup, so the
                ' progress display stays up while the tables are emptied.
                Panel2.Visible = False
                Timer4.Enabled = False
                ' The controls locked before the prompt are unlocked here. The email button again
                ' depends on the three mail settings.
                cmdExit.Enabled = True
                cmdStatement.Enabled = True
                cmdSummary.Enabled = True

                cmdDebtorStatements.Enabled = True
                cmdGarnisheeStatements.Enabled = True
                txtStatementStart.Enabled = True
                txtStatementEnd.Enabled = True

                If m_strOutEmail > "" And m_strReplyTo > "" And m_strOutMail > "" Then
                    cmdSummaryEmail.Enabled = True
                End If


                lstCreditorList.Enabled = True
                ' chkNotice is reset after a finished run and after the no-statements message, but
                ' not when the user cancels.
                chkNotice.Checked = True
                chkNotice.Visible = False

                ' The previous default printer is restored last, after every report in the run has
                ' been sent to print or email.
                WshNetwork.SetDefaultPrinter(m_strOldPrinter)
                System.Windows.Forms.Cursor.Current = Cursors.Default

            End If
        End If
    End Sub

End Class
