' Refreshes the collection menu's work queues for the database chosen by p_shoDataBase.
' PopulateListBoxes reads its day windows from PreferencesOther and writes today's date into
' Judgment, Debtors and LetterTable. It then runs one SELECT per queue and adds a '#'-delimited
' key to that queue's list box for each qualifying row. At the end it copies the list counts into
' labels and enables the matching radio buttons. Every step picks its connection and command with
' the same 1-to-5 selector, and all reads share m_daDataAdapter and the m_recSelect table, so each
' result must be read before the next Fill. SqlLiteral escapes the text values spliced into the
' SQL.
Imports System.Data.OleDb

Partial Public Class frmRPCollection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs strictly top to bottom: preferences, date stamps on Judgment and Debtors, late
    ''' payments, PopReviewWIP and the LetterTable stamp. Next come the admin-only queues
    ''' (garnishments, possible garnishments, debtor exams, possible exams, expiring agreements,
    ''' address checks, contracts out), and last the SOL and letter-review queues for every user.
    ''' The stamps must come first because the agreement and SOL queries compare against the stored
    ''' CurrentDate column. A failed write on databases 2 to 5 shows a message and leaves the
    ''' method, so later queues stay empty and the count labels are not refreshed.
    ''' </summary>
    Private Sub PopulateListBoxes()
        Dim strEmpty As String = ""
        Dim strWildCard As String = ""
        ' lngC indexes the rows in most loops. shoI is a Short whose range ends at 32,767, and
        ' only the contracts-out loop uses it.
        Dim shoI As Short
        Dim lngC As Long
        Dim strName As String
        Dim strLastName As String
        Dim strFirstName As String
        Dim strDebtor2 As String
        Dim strDebtor3 As String
        Dim strDebtor4 As String
        Dim strGarnishee As String
        Dim strType As String
        ' shoDebtors first counts the non-blank debtor names on a garnishment row and is then
        ' reused as the character width allowed for each name.
        Dim shoDebtors As Short
        Dim strDebtorName As String
        Dim strAccountNumber As String
        Dim strStartDate As String

        Dim strSQL As String
        Dim strCurrentDate As String
        Dim strDueDate As String
        Dim shoWIP As Short
        ' shoDue holds a Date: the due date of the late-payment row being checked, or today when
        ' the row has none.
        Dim shoDue As Date
        Dim strIDNumber As String
        Dim strAddress1 As String
        Dim strCity1 As String
        Dim strState1 As String
        Dim strZip As String
        Dim strAddressDate As String
        Dim strVerifyDate As String
        ' datPromiseDate receives a debtor's address date and datLetterReviewDate a letter row's
        ' review date. Both are declared once for the whole method, so a value survives from one
        ' row to the next unless it is assigned again.
        Dim datPromiseDate As Date
        Dim datLetterReviewDate As Date
        Dim strEndDate As String
        Dim strMailName As String
        Dim strJudgment As String
        Dim strCollection As String
        Dim shoAddressError As Short
        Dim shoVerified As Short
        Dim intDaysVerify As Long
        Dim intDaysLast As Long
        Dim datLastDate As Date
        Dim strDebtPool As String

        ' shoOnlineID chooses which connection and command set is used (1 to 5). It also chooses
        ' which entry of p_shoIsAdmin, p_strUserID and p_strOnlineID applies, and every user
        ' filter, OnlineID filter and list key below is built from those entries.
        Dim shoOnlineID As Short = p_shoDataBase

        ' Every queue is emptied before any query runs. If the method exits early, the queues it
        ' never reached are left empty rather than showing the previous refresh's entries.
        lstLatePayments.Items.Clear()
        lstGarnishments.Items.Clear()
        lstPossGarnishments.Items.Clear()
        lstDebtorExams.Items.Clear()
        lstPossDebtorExams.Items.Clear()
        lstExpiringAgreements.Items.Clear()
        lstVerifyAddresses.Items.Clear()
        lstContractsOut.Items.Clear()
        lstExpiringSOL.Items.Clear()
        lstReviewLetters.Items.Clear()

        'get verify days
        strSQL = "SELECT VerifyDays, ExpiringAgreement, ExpiringSOL"
        ' Only the first row of PreferencesOther is used, and this query always goes through
        ' m_Connection, whichever database is selected.
        strSQL += " FROM PreferencesOther;"

        ' A connection is re-established only when its state is Closed or Broken; any other state
        ' is used as it is. The same guard comes before every command and adapter in this method.
        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
            GetConnection()
        End If
        ' m_daDataAdapter is reassigned for each query in this method, so it only ever refers to
        ' the most recent query.
        m_daDataAdapter = New OleDbDataAdapter(strSQL, m_Connection)

        ' m_recSelect is a shared DataTable, and Fill adds to whatever rows it already holds, so
        ' it is cleared before every Fill. Clear drops the rows but keeps columns left by earlier
        ' queries, which does not matter because every read below looks up its columns by name.
        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)
        If m_recSelect.Rows.Count > 0 Then
            ' These values are read as text and converted with Val, so a blank preference gives
            ' 0. If PreferencesOther has no row, the members keep whatever values they had before.
            m_lngVerifyDays = Val(Trim(m_recSelect.Rows(0)("VerifyDays").ToString))

            ' With ExpiringSOL stored as '45', m_lngExpiringSOL becomes 45. Text such as '45 days'
            ' also gives 45, because Val stops reading at the first character that is not part of
            ' a number.
            m_lngExpiringSOL = Val(Trim(m_recSelect.Rows(0)("ExpiringSOL").ToString))

            m_lngExpiringAgreement = Val(Trim(m_recSelect.Rows(0)("ExpiringAgreement").ToString))

        End If

        ' Assigning Today to a String formats it with the current culture's short date pattern and
        ' no time part. That text is what gets written into the CurrentDate and TodayDate columns.
        strCurrentDate = Today
        'update status bar
        m_shoStatusBar2 += 1
        ' The progress counter advances by one for each query step and each row read, and wraps to
        ' 0 once it passes m_shoBarMax2. The bar therefore cycles to show activity rather than
        ' percent done; with m_shoBarMax2 = 100 the values run 99, 100, 0, 1. ProgressBar2.Value
        ' throws if a value falls outside the bar's Minimum to Maximum range.
        If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
        ProgressBar2.Value = m_shoStatusBar2
        ProgressBar2.Refresh()
        ' DoEvents lets the form process pending window messages, so the window repaints and other
        ' event handlers can run between rows while this method is still reading m_recSelect.
        System.Windows.Forms.Application.DoEvents()
        'my accounts or all 
        m_shoMyAccounts = 1
        If p_shoIsAdmin(shoOnlineID) = 1 Then m_shoMyAccounts = 0
        If rdoMyAccounts.Checked = True Then m_shoMyAccounts = 1
        ' The Judgment stamp ignores m_shoMyAccounts. On database 1 it has no WHERE clause at all
        ' and touches every Judgment row.
        strSQL = "UPDATE Judgment SET CurrentDate = '" & strCurrentDate & "'"
        ' For databases 2 to 5 the OnlineID filter also ends the statement with its semicolon.
        ' Database 1 gets its semicolon inside the Select Case instead.
        If shoOnlineID > 1 Then strSQL = strSQL & " WHERE OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "';"

        ' Executes strSQL on the selected database. Case 1 uses m_command and, when p_shoUseBK is
        ' 1, repeats the same text on m_command1. Cases 2 to 5 each use their own connection and
        ' command with a single retry. Any other value of shoOnlineID executes nothing.
        Select Case shoOnlineID
            Case 1
                strSQL += ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                ' Database 1 has no Try here, so an exception from ExecuteNonQuery leaves this
                ' method and propagates to the caller.
                m_command.ExecuteNonQuery()

                ' The second write uses identical SQL text, so both databases get the same stamp.
                ' It runs only after the write through m_command has succeeded.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    m_command1.ExecuteNonQuery()
                End If

            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If

                m_commandDB2.CommandText = strSQL
                ' Retry rule shared by every write on databases 2 to 5. An error whose upper-cased
                ' message contains 'GENERAL NETWORK ERROR', 'COULD NOT UPDATE; CURRENTLY LOCKED'
                ' or 'TIMEOUT EXPIRED' gets one more attempt after a pause. Any other error, or a
                ' failed second attempt, is shown in a critical message box and ends the method.
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        ' Thread.Sleep takes milliseconds, so the pause is seven times p_shoTimer.
                        ' With p_shoTimer = 500 the UI thread blocks for 3,500 ms before the
                        ' retry, and the window does not repaint during that time.
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch exc As Exception
                            ' The message shows Err.Number, the exception's message and its stack
                            ' trace. Exit Sub follows, so later queues stay empty and the labels
                            ' and radio buttons keep their earlier state.
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try


            ' Same write and single retry as case 2, but on m_ConnectionDB3 and m_commandDB3.
            ' Cases 4 and 5 repeat the pattern on their own connection and command.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If

                m_commandDB3.CommandText = strSQL
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If

                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If

                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

        End Select

        ' Stamps today's date on every debtor linked through DebtorIndex to a Judgment row and
        ' sets NeedVerify to FALSE. Database 1 uses an UPDATE with the joins in its target.
        ' Databases 2 to 5 use the UPDATE ... FROM ... JOIN form, and only that path limits the
        ' update to the current OnlineID and to DebtorIndex rows with no MMInsert value.
        If shoOnlineID = 1 Then
            strSQL = "UPDATE Debtors INNER JOIN"
            strSQL += " (DebtorIndex INNER JOIN Judgment ON"
            strSQL += " (Judgment.OnlineID = DebtorIndex.OnlineID)"
            strSQL += " AND (DebtorIndex.AccountNumber = Judgment.AccountNumber))"
            strSQL += " ON (Debtors.OnlineID = DebtorIndex.OnlineID)"
            strSQL += " AND (Debtors.IDNumber = DebtorIndex.IDNumber)"
            strSQL = strSQL & " SET Debtors.CurrentDate = '" & strCurrentDate & "',"
            strSQL += " Debtors.NeedVerify = FALSE"
            ' On database 1 the WhoAssigned limit goes in the WHERE clause. With m_shoMyAccounts
            ' at 0, every joined debtor is updated.
            If m_shoMyAccounts = 1 Then strSQL = strSQL & " WHERE Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
            strSQL += ";"
        Else
            strSQL = "UPDATE Debtors"
            strSQL = strSQL & " SET Debtors.CurrentDate = '" & strCurrentDate & "',"
            strSQL += " Debtors.NeedVerify = FALSE"
            strSQL += " FROM Debtors"
            strSQL += " JOIN DebtorIndex ON ((Debtors.OnlineID = DebtorIndex.OnlineID)"
            strSQL += " AND (Debtors.IDNumber = DebtorIndex.IDNumber))"
            strSQL += " JOIN Judgment ON ((DebtorIndex.OnlineID = Judgment.OnlineID)"
            strSQL += " AND (DebtorIndex.AccountNumber = Judgment.AccountNumber))"
            If m_shoMyAccounts = 1 Then
                ' Here the WhoAssigned test is added to the Judgment join condition, ahead of the
                ' WHERE clause. For an inner join this limits the updated debtors just as a WHERE
                ' test would.
                strSQL = strSQL & " AND Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
                strSQL = strSQL & " WHERE Debtors.OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
                ' Rows with any non-empty MMInsert are left alone. Both '' and NULL are tested
                ' because a NULL never compares equal to ''.
                strSQL += " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL);"
            Else
                strSQL = strSQL & " WHERE Debtors.OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
                strSQL += " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL);"
            End If
        End If
        ' For databases 2 to 5 the statement is handed to OnlineSQL through m_strSQL, and whatever
        ' OnlineSQL leaves in m_strSQL is what runs. The same hand-off wraps most of the queries
        ' below.
        If shoOnlineID > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If

        ' Runs the Debtors stamp with the same per-database dispatch, second write on database 1
        ' and single retry as the Judgment stamp above.
        Select Case shoOnlineID
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.ExecuteNonQuery()

                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    m_command1.ExecuteNonQuery()
                End If

            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If

                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If

                m_commandDB3.CommandText = strSQL
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If

                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If

                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

        End Select


        'Late Payments accounts start
        strSQL = "SELECT DebtorLetters.AccountNumber, DebtorLetters.JCAgreementName,"
        ' Late payments: accounts whose DebtorLetters row has Letter12 set, Letter1 to Letter11
        ' false or NULL, and no MMInsert value. The due-date test is done row by row in the loop,
        ' not in SQL.
        strSQL += " DebtorLetters.JDAgreementName, DebtorLetters.LastPaymentDate,"
        strSQL += " DebtorLetters.LastDate2, DebtorLetters.LastDueDate,"
        strSQL += " Judgment.DebtPool"
        strSQL += " FROM DebtorLetters INNER JOIN Judgment ON"
        strSQL += " (Judgment.OnlineID = DebtorLetters.OnlineID) AND"
        strSQL += " (DebtorLetters.AccountNumber = Judgment.AccountNumber)"
        strSQL += " WHERE (DebtorLetters.Letter1 = FALSE OR DebtorLetters.Letter1 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter2 = FALSE OR DebtorLetters.Letter2 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter3 = FALSE OR DebtorLetters.Letter3 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter4 = FALSE OR DebtorLetters.Letter4 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter5 = FALSE OR DebtorLetters.Letter5 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter6 = FALSE OR DebtorLetters.Letter6 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter7 = FALSE OR DebtorLetters.Letter7 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter8 = FALSE OR DebtorLetters.Letter8 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter9 = FALSE OR DebtorLetters.Letter9 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter10 = FALSE OR DebtorLetters.Letter10 IS NULL) AND"
        strSQL += " (DebtorLetters.Letter11 = FALSE OR DebtorLetters.Letter11 IS NULL) AND"
        ' Letter12 must be TRUE outright, so a NULL there excludes the row. For Letter1 to
        ' Letter11, a NULL passes the test.
        strSQL += " DebtorLetters.Letter12 = TRUE"
        strSQL += " AND (DebtorLetters.MMInsert = '' OR DebtorLetters.MMInsert IS NULL)"
        If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"

        If shoOnlineID > 1 Then
            ' For databases 2 to 5 this OnlineID test also supplies the closing semicolon before
            ' the OnlineSQL hand-off.
            strSQL = strSQL & " AND Judgment.OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "';"
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If


        ' Chooses the connection for the read. Reads have no retry: an exception from Fill leaves
        ' the method.
        Select Case shoOnlineID
            Case 1
                strSQL += ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                ' Reads on database 1 go through m_Connection only; m_Connection1 is only written
                ' to in this method.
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

        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        shoWIP = 0
        If m_recSelect.Rows.Count > 0 Then
            For lngC = 0 To m_recSelect.Rows.Count - 1
                'update status bar
                m_shoStatusBar2 += 1
                If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                ProgressBar2.Value = m_shoStatusBar2
                ProgressBar2.Refresh()
                System.Windows.Forms.Application.DoEvents()
                ' strAccountNumber starts as the bare account number and becomes the full list key
                ' only if the row qualifies.
                strAccountNumber = Trim(m_recSelect.Rows(lngC)("AccountNumber").ToString)


                strDueDate = Trim(m_recSelect.Rows(lngC)("LastDueDate").ToString)

                shoDue = Today
                If strDueDate > "" Then
                    ' The due-date text is converted to a Date using the current culture, and text
                    ' that is not a date throws InvalidCastException here. A blank due date leaves
                    ' shoDue at today, and since today is not earlier than today, that row is not
                    ' listed.
                    shoDue = strDueDate
                End If

                strDebtPool = Trim(m_recSelect.Rows(lngC)("DebtPool").ToString)

                ' Only accounts whose last due date is strictly before today are listed; an
                ' account due today is not yet counted as late.
                If shoDue < Today And strWildCard = strEmpty Then
                    shoWIP += 1
                    ' Builds the list key: the id, then '#', the user id, '####', the OnlineID,
                    ' '#####', the database number, '######' and the debt pool. For example,
                    ' account A100, user U1, OnlineID OL7 on database 2 with pool P3 gives
                    ' A100#U1####OL7#####2######P3. Every queue uses this layout; the
                    ' possible-garnishment and address queues start it with a debtor IDNumber
                    ' instead of an account number.
                    strAccountNumber = strAccountNumber & "#" & p_strUserID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "####" & p_strOnlineID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "#####" & Trim(CStr(shoOnlineID))
                    strAccountNumber = strAccountNumber & "######" & strDebtPool
                    lstLatePayments.Items.Add(strAccountNumber)
                End If
            Next
        End If

        'update review WIP
        PopReviewWIP()

        ' Today is read again, so if midnight passes during the earlier steps, LetterTable gets
        ' the later date while Judgment and Debtors keep the earlier one. PopReviewWIP has already
        ' run at this point, after the late-payment queue was filled.
        strCurrentDate = Today
        ' On database 1 there is no WHERE clause, so every LetterTable row is stamped. Databases 2
        ' to 5 stamp only the current OnlineID's rows.
        strSQL = "UPDATE LetterTable SET TodayDate = '" & strCurrentDate & "'"
        If shoOnlineID > 1 Then strSQL = strSQL & " WHERE OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "';"

        ' Same dispatch, second write on database 1 and single retry as the Judgment stamp.
        Select Case shoOnlineID
            Case 1
                strSQL += ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                m_command.ExecuteNonQuery()

                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    m_command1.ExecuteNonQuery()
                End If

            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If

                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If

                m_commandDB3.CommandText = strSQL
                Try
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If

                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If

                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)

                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch exc As Exception
                            MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Collection Menu Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

        End Select

        ' Everything up to the matching End If is skipped for non-admins, which leaves the
        ' garnishment, exam, agreement, address and contracts-out queues empty with counts of 0.
        ' The SOL and letter-review queues after it are filled for every user.
        If p_shoIsAdmin(shoOnlineID) = 1 Then 'only look for garnishments as admin

            'active garnishments start
            strSQL = "SELECT Garnishments.AccountNumber, Garnishments.DebtorName1,"
            ' Active garnishments: Garnishments rows joined to their Judgment row, sorted by
            ' EndDate.
            strSQL += " Garnishments.DebtorName2, Garnishments.DebtorName3,"
            strSQL += " Garnishments.DebtorName4, Garnishments.GarnisheeName,"
            strSQL += " Garnishments.StartDate, Garnishments.EndDate,"
            strSQL += " Garnishments.Type, Judgment.DebtPool"
            strSQL += " FROM Garnishments INNER JOIN Judgment ON"
            strSQL += " (Judgment.OnlineID = Garnishments.OnlineID) AND"
            strSQL += " (Garnishments.AccountNumber = Judgment.AccountNumber)"
            ' ActiveGarnishment must be TRUE, so NULL or FALSE excludes the row.
            strSQL += " WHERE Garnishments.ActiveGarnishment = TRUE"
            If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
            If shoOnlineID > 1 Then
                strSQL = strSQL & " AND Garnishments.OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If

            ' ORDER BY and the semicolon are added after the OnlineSQL hand-off, so for databases
            ' 2 to 5 OnlineSQL receives the query without them.
            strSQL += " ORDER BY Garnishments.EndDate;"
            Select Case shoOnlineID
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

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            If m_recSelect.Rows.Count > 0 Then
                For lngC = 0 To m_recSelect.Rows.Count - 1
                    'update status bar
                    m_shoStatusBar2 += 1
                    If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                    ProgressBar2.Value = m_shoStatusBar2
                    ProgressBar2.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    strAccountNumber = Trim(m_recSelect.Rows(lngC)("AccountNumber").ToString)

                    strName = Trim(m_recSelect.Rows(lngC)("DebtorName1").ToString)

                    strDebtor2 = Trim(m_recSelect.Rows(lngC)("DebtorName2").ToString)

                    strDebtor3 = Trim(m_recSelect.Rows(lngC)("DebtorName3").ToString)

                    strDebtor4 = Trim(m_recSelect.Rows(lngC)("DebtorName4").ToString)

                    strGarnishee = Trim(m_recSelect.Rows(lngC)("GarnisheeName").ToString)

                    strStartDate = Trim(m_recSelect.Rows(lngC)("StartDate").ToString)

                    strEndDate = Trim(m_recSelect.Rows(lngC)("EndDate").ToString)

                    ' Keeps the EndDate text only up to and including its first space, which drops
                    ' a trailing time part. If the text has no space, InStr returns 0 and the
                    ' result is empty.
                    strEndDate = Strings.Left(strEndDate, InStr(strEndDate, " "))
                    strType = Trim(m_recSelect.Rows(lngC)("Type").ToString)

                    strDebtPool = Trim(m_recSelect.Rows(lngC)("DebtPool").ToString)

                    shoDebtors = 0
                    If strName > "" Then shoDebtors += 1
                    If strDebtor2 > "" Then shoDebtors += 1
                    If strDebtor3 > "" Then shoDebtors += 1
                    If strDebtor4 > "" Then shoDebtors += 1
                    ' Shares a 60-character budget evenly among the non-blank debtor names. With
                    ' two names each gets Int(60 / 2) = 30, with three each gets 20, and with four
                    ' each gets 15. With no names, shoDebtors stays 0.
                    If shoDebtors > 0 Then shoDebtors = Int(60 / shoDebtors)
                    If Len(strName) > shoDebtors Then strName = Strings.Left(strName, shoDebtors)
                    If Len(strDebtor2) > shoDebtors Then strName = Strings.Left(strDebtor2, shoDebtors)
                    If Len(strDebtor3) > shoDebtors Then strName = Strings.Left(strDebtor3, shoDebtors)
                    If Len(strDebtor4) > shoDebtors Then strName = Strings.Left(strDebtor4, shoDebtors)
                    strDebtorName = strName
                    If strDebtor2 > "" Then strDebtorName = strDebtorName & ", "
                    strDebtorName = strDebtorName & strDebtor2
                    If strDebtor3 > "" Then strDebtorName = strDebtorName & ", "
                    strDebtorName = strDebtorName & strDebtor3
                    If strDebtor4 > "" Then strDebtorName = strDebtorName & ", "
                    strDebtorName = strDebtorName & strDebtor4

                    ' Same key layout as the late-payment queue, with the garnishment's account
                    ' number first.
                    strAccountNumber = strAccountNumber & "#" & p_strUserID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "####" & p_strOnlineID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "#####" & Trim(CStr(shoOnlineID))
                    strAccountNumber = strAccountNumber & "######" & strDebtPool
                    lstGarnishments.Items.Add(strAccountNumber)
                Next
            End If

            'possible garnishments start
            strSQL = "SELECT Debtors.IDNumber, Judgment.DebtPool"
            ' Possible garnishments: debtors linked through DebtorIndex to a Judgment row, with no
            ' active payment or execution, no MMInsert value, and Active_Debtor, Poss_Execution
            ' and Judgment all set. The results are sorted by last name.
            strSQL += " FROM (Debtors INNER JOIN DebtorIndex ON"
            strSQL += " (Debtors.IDNumber = DebtorIndex.IDNumber)"
            strSQL += " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
            strSQL += " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
            strSQL += " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
            strSQL += " Judgment.OnlineID)"
            strSQL += " WHERE (Debtors.Active_Payment = FALSE OR Debtors.Active_Payment IS NULL)"
            strSQL += " AND (Debtors.Active_Execution = FALSE OR"
            strSQL += " Debtors.Active_Execution IS NULL) AND Debtors.Active_Debtor = TRUE AND"
            ' Active_Debtor, Poss_Execution and Judgment must each be TRUE outright, so NULL
            ' excludes the debtor. The payment and execution flags accept NULL as false.
            strSQL += " Debtors.Poss_Execution = TRUE AND Debtors.Judgment = TRUE"
            strSQL += " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
            If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
            ' The OnlineID test comes before ORDER BY here, so for databases 2 to 5 OnlineSQL
            ' receives the full statement, including ORDER BY and the semicolon.
            If shoOnlineID > 1 Then strSQL = strSQL & " AND Debtors.OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
            strSQL += " ORDER BY Debtors.D_LAST_NAME;"

            If shoOnlineID > 1 Then
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If

            Select Case shoOnlineID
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

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            If m_recSelect.Rows.Count > 0 Then
                For lngC = 0 To m_recSelect.Rows.Count - 1
                    'update status bar
                    m_shoStatusBar2 += 1
                    If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                    ProgressBar2.Value = m_shoStatusBar2
                    ProgressBar2.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    strIDNumber = Trim(m_recSelect.Rows(lngC)("IDNumber").ToString)

                    strDebtPool = Trim(m_recSelect.Rows(lngC)("DebtPool").ToString)

                    ' The key starts with the debtor's IDNumber. A debtor tied to several matching
                    ' judgments appears once for each, because the joins yield one row per
                    ' judgment.
                    strIDNumber = strIDNumber & "#" & p_strUserID(shoOnlineID)
                    strIDNumber = strIDNumber & "####" & p_strOnlineID(shoOnlineID)
                    strIDNumber = strIDNumber & "#####" & Trim(CStr(shoOnlineID))
                    strIDNumber = strIDNumber & "######" & strDebtPool
                    lstPossGarnishments.Items.Add(strIDNumber)
                Next
            End If

            'active debtor exams start
            strSQL = "SELECT DebtorExams.AccountNumber, Judgment.DebtPool"
            ' Active debtor exams: DebtorExams rows with a non-empty FileDate, joined to their
            ' Judgment row and sorted by ExamDate.
            strSQL += " FROM DebtorExams INNER JOIN Judgment ON"
            strSQL += " (Judgment.OnlineID = DebtorExams.OnlineID) AND"
            strSQL += " (DebtorExams.AccountNumber = Judgment.AccountNumber)"
            ' FileDate > '' excludes both empty strings and NULLs, since a comparison with NULL is
            ' never true.
            strSQL += " WHERE DebtorExams.FileDate > ''"
            If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
            ' This statement, with its OnlineID test and ORDER BY, goes to the database as built
            ' here, without the OnlineSQL hand-off.
            If shoOnlineID > 1 Then strSQL = strSQL & " AND DebtorExams.OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
            strSQL += " ORDER BY DebtorExams.ExamDate;"
            Select Case shoOnlineID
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

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            If m_recSelect.Rows.Count > 0 Then
                For lngC = 0 To m_recSelect.Rows.Count - 1
                    'update status bar
                    m_shoStatusBar2 += 1
                    If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                    ProgressBar2.Value = m_shoStatusBar2
                    ProgressBar2.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    strDebtPool = Trim(m_recSelect.Rows(lngC)("DebtPool").ToString)

                    strAccountNumber = Trim(m_recSelect.Rows(lngC)("AccountNumber").ToString)

                    strAccountNumber = strAccountNumber & "#" & p_strUserID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "####" & p_strOnlineID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "#####" & Trim(CStr(shoOnlineID))
                    strAccountNumber = strAccountNumber & "######" & strDebtPool
                    lstDebtorExams.Items.Add(strAccountNumber)
                Next
            End If

            'possible debtor exams start
            strSQL = "SELECT AccountNumber, DebtPool"
            ' Possible debtor exams read Judgment alone: no active exam, execution or payments,
            ' with PossDebtorExam and Judgment both TRUE. The results are sorted by County.
            strSQL += " FROM Judgment WHERE (ActiveDebtorExam = FALSE OR ActiveDebtorExam IS NULL) AND"
            strSQL += " (Active_Execution = FALSE OR Active_Execution IS NULL) AND PossDebtorExam = TRUE AND"
            ' ActivePayments is the Judgment table's column, separate from the
            ' Debtors.Active_Payment flag tested for possible garnishments.
            strSQL += " Judgment = TRUE AND (ActivePayments = FALSE OR ActivePayments IS NULL)"
            If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
            If shoOnlineID > 1 Then strSQL = strSQL & " AND OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
            strSQL += " ORDER BY County;"

            If shoOnlineID > 1 Then
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If

            Select Case shoOnlineID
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

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            If m_recSelect.Rows.Count > 0 Then
                strVerifyDate = ""
                For lngC = 0 To m_recSelect.Rows.Count - 1
                    'update status bar
                    m_shoStatusBar2 += 1
                    If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                    ProgressBar2.Value = m_shoStatusBar2
                    ProgressBar2.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    strDebtPool = Trim(m_recSelect.Rows(lngC)("DebtPool").ToString)

                    strAccountNumber = Trim(m_recSelect.Rows(lngC)("AccountNumber").ToString)

                    strAccountNumber = strAccountNumber & "#" & p_strUserID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "####" & p_strOnlineID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "#####" & Trim(CStr(shoOnlineID))
                    strAccountNumber = strAccountNumber & "######" & strDebtPool
                    lstPossDebtorExams.Items.Add(strAccountNumber)
                Next
            End If

            'expiring agreements start
            strSQL = "SELECT AccountNumber, DebtPool"
            ' Expiring agreements: Judgment rows not marked Satisfied, Closed, PendingBK or Purged
            ' (NULL counts as false) whose stored CurrentDate has reached Agreement_Expires minus
            ' the preference window.
            strSQL += " FROM Judgment WHERE"
            strSQL += " (Satisfied = FALSE OR Satisfied IS NULL)"
            strSQL += " AND (Closed = FALSE OR Closed IS NULL)"
            strSQL += " AND (PendingBK = FALSE OR PendingBK IS NULL)"
            strSQL += " AND (Purged = FALSE OR Purged IS NULL)"
            If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
            If shoOnlineID > 1 Then strSQL = strSQL & " AND OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
            ' The window m_lngExpiringAgreement is spliced in as a number, and the subtraction and
            ' comparison happen in the database. With 30 the clause reads CurrentDate >=
            ' Agreement_Expires - 30, which matches agreements within 30 units of expiry or
            ' already past it. A blank preference gives 0, so only agreements at or past expiry
            ' match. The result depends on the CurrentDate stamp written at the start.
            strSQL = strSQL & " AND CurrentDate >= Agreement_Expires - " & m_lngExpiringAgreement
            strSQL += " ORDER BY Agreement_Expires;"
            If shoOnlineID > 1 Then
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If

            Select Case shoOnlineID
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

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            If m_recSelect.Rows.Count > 0 Then
                For lngC = 0 To m_recSelect.Rows.Count - 1
                    'update status bar
                    m_shoStatusBar2 += 1
                    If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                    ProgressBar2.Value = m_shoStatusBar2
                    ProgressBar2.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    strDebtPool = Trim(m_recSelect.Rows(lngC)("DebtPool").ToString)

                    strAccountNumber = Trim(m_recSelect.Rows(lngC)("AccountNumber").ToString)

                    strAccountNumber = strAccountNumber & "#" & p_strUserID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "####" & p_strOnlineID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "#####" & Trim(CStr(shoOnlineID))
                    strAccountNumber = strAccountNumber & "######" & strDebtPool
                    lstExpiringAgreements.Items.Add(strAccountNumber)
                Next
            End If

            'verify addresses start
            strSQL = "SELECT Debtors.IDNumber, Debtors.Address_Date,"
            ' Address checks: active debtors with VerifiedAddress TRUE, no active execution and no
            ' MMInsert value. The address and date tests run in the loop below.
            strSQL += " Debtors.Address_Verified_Date, Debtors.D_Last_Name,"
            strSQL += " Debtors.D_First_Name, Debtors.D_Address,"
            strSQL += " Debtors.D_City, Debtors.D_State, Debtors.D_Zip,"
            strSQL += " Debtors.D_MAILNAME, Debtors.Judgment,"
            strSQL += " Debtors.Collection, Judgment.DebtPool"
            strSQL += " FROM (Debtors INNER JOIN DebtorIndex ON"
            strSQL += " (Debtors.IDNumber = DebtorIndex.IDNumber)"
            strSQL += " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
            strSQL += " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
            strSQL += " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
            strSQL += " Judgment.OnlineID)"
            strSQL += " WHERE Debtors.Active_Debtor = TRUE AND"
            strSQL += " Debtors.VerifiedAddress = TRUE AND (Debtors.Active_Execution = FALSE OR Debtors.Active_Execution IS NULL)"
            strSQL += " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"


            If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
            If shoOnlineID > 1 Then
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If

            Select Case shoOnlineID
                Case 1
                    ' Only database 1 gets a closing semicolon here.
                    strSQL += ";"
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

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)

            shoWIP = 0
            If m_recSelect.Rows.Count > 0 Then
                For lngC = 0 To m_recSelect.Rows.Count - 1
                    'update status bar
                    m_shoStatusBar2 += 1
                    If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                    ProgressBar2.Value = m_shoStatusBar2
                    ProgressBar2.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    shoAddressError = 0
                    shoVerified = 0
                    ' shoAddressError and shoVerified are reset at the top of each row, so one
                    ' row's result never carries into the next.
                    strIDNumber = Trim(m_recSelect.Rows(lngC)("IDNumber").ToString)

                    strAddressDate = Trim(m_recSelect.Rows(lngC)("Address_Date").ToString)

                    strVerifyDate = Trim(m_recSelect.Rows(lngC)("Address_Verified_Date").ToString)

                    strLastName = Trim(m_recSelect.Rows(lngC)("D_Last_Name").ToString)

                    strFirstName = Trim(m_recSelect.Rows(lngC)("D_First_Name").ToString)

                    strAddress1 = Trim(m_recSelect.Rows(lngC)("D_Address").ToString)

                    strCity1 = Trim(m_recSelect.Rows(lngC)("D_City").ToString)

                    strState1 = Trim(m_recSelect.Rows(lngC)("D_State").ToString)

                    strZip = Trim(m_recSelect.Rows(lngC)("D_Zip").ToString)

                    strMailName = Trim(m_recSelect.Rows(lngC)("D_MAILNAME").ToString)

                    strDebtPool = Trim(m_recSelect.Rows(lngC)("DebtPool").ToString)

                    strJudgment = Trim(m_recSelect.Rows(lngC)("Judgment").ToString)

                    ' Boolean columns come back from ToString as 'True' or 'False', so the
                    ' upper-cased compare with 'TRUE' detects a set flag. A NULL gives an empty
                    ' string and does not count.
                    If UCase(strJudgment) = "TRUE" Then
                        shoVerified = 1
                    End If

                    strCollection = Trim(m_recSelect.Rows(lngC)("Collection").ToString)

                    ' A debtor needs either the Judgment or the Collection flag set to be checked
                    ' further.
                    If UCase(strCollection) = "TRUE" Then
                        shoVerified = 1
                    End If

                    ' A blank street, city, state or zip marks the address incomplete, and the row
                    ' is skipped.
                    If strAddress1 = "" Then shoAddressError = 1
                    If strCity1 = "" Then shoAddressError = 1
                    If strState1 = "" Then shoAddressError = 1
                    If strZip = "" Then shoAddressError = 1
                    If shoAddressError = 0 And shoVerified = 1 Then
                        ' A blank address or verified date counts as 1/1/2000, so it is always old.
                        If strAddressDate = "" Then strAddressDate = "1/1/2000"
                        If strVerifyDate = "" Then strVerifyDate = "1/1/2000"
                        ' CDate parses with the current culture, so a stored value that is not a
                        ' date throws here and leaves the method.
                        datPromiseDate = CDate(strAddressDate)
                        datLastDate = CDate(strVerifyDate)
                        ' Counts the days from the address date and from the verified date to
                        ' today. A date in the future gives a negative count.
                        intDaysVerify = DateDiff(DateInterval.Day, datPromiseDate, Today)
                        intDaysLast = DateDiff(DateInterval.Day, datLastDate, Today)

                        ' Both counts must reach m_lngVerifyDays. With 90, an address dated 120
                        ' days ago but verified 40 days ago gives 120 and 40, so that debtor is
                        ' not listed. Two blank dates fall back to the default above, far older
                        ' than 90 days, so they qualify. With m_lngVerifyDays at 0, every
                        ' complete, flagged address not dated in the future is listed.
                        If intDaysVerify >= m_lngVerifyDays And intDaysLast >= m_lngVerifyDays Then
                            shoWIP += 1
                            strIDNumber = strIDNumber & "#" & p_strUserID(shoOnlineID)
                            strIDNumber = strIDNumber & "####" & p_strOnlineID(shoOnlineID)
                            strIDNumber = strIDNumber & "#####" & Trim(CStr(shoOnlineID))
                            strIDNumber = strIDNumber & "######" & strDebtPool
                            lstVerifyAddresses.Items.Add(strIDNumber)
                        End If
                    End If
                Next
            End If

            ' Contracts out: Judgment rows with ContractsOut TRUE, sorted by LastWorked.
            strSQL = "SELECT AccountNumber, DebtPool FROM Judgment WHERE"
            strSQL += " ContractsOut = True"
            If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
            ' When lblAccountStatus shows any text, only accounts whose OtherStatus equals that
            ' text exactly are listed. SqlLiteral doubles any apostrophe in the label text first.
            If lblAccountStatus.Text > "" Then strSQL = strSQL & " AND Judgment.OtherStatus = '" & SqlLiteral(lblAccountStatus.Text) & "'"
            If shoOnlineID > 1 Then strSQL = strSQL & " AND OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
            strSQL += " ORDER BY LastWorked;"
            ' The previous adapter is disposed before a new one is assigned below. Its Fill has
            ' already completed, so the rows loaded in m_recSelect are unaffected.
            m_daDataAdapter.Dispose()
            If shoOnlineID > 1 Then
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If

            Select Case shoOnlineID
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

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            lstContractsOut.Items.Clear()
            If m_recSelect.Rows.Count > 0 Then
                ' shoI is a Short, so this loop handles at most 32,768 rows (indexes 0 to 32,767).
                ' A larger result throws OverflowException when the loop bound is converted.
                For shoI = 0 To m_recSelect.Rows.Count - 1
                    'update status bar
                    m_shoStatusBar2 += 1
                    If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                    ProgressBar2.Value = m_shoStatusBar2
                    ProgressBar2.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    strDebtPool = Trim(m_recSelect.Rows(shoI)("DebtPool").ToString)

                    strAccountNumber = Trim(m_recSelect.Rows(shoI)("AccountNumber").ToString)


                    strAccountNumber = strAccountNumber & "#" & p_strUserID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "####" & p_strOnlineID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "#####" & Trim(CStr(shoOnlineID))
                    strAccountNumber = strAccountNumber & "######" & strDebtPool
                    lstContractsOut.Items.Add(strAccountNumber)
                Next
            End If
        End If


        'statute of limitations start
        strSQL = "SELECT AccountNumber, DebtPool"
        ' Expiring SOL uses the same exclusions as expiring agreements but compares against
        ' SOLDate minus m_lngExpiringSOL. It runs for every user, not only admins.
        strSQL += " FROM Judgment WHERE"
        strSQL += " (Satisfied = FALSE OR Satisfied IS NULL)"
        strSQL += " AND (Closed = FALSE OR Closed IS NULL)"
        strSQL += " AND (PendingBK = FALSE OR PendingBK IS NULL)"
        strSQL += " AND (Purged = FALSE OR Purged IS NULL)"
        If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
        If shoOnlineID > 1 Then strSQL = strSQL & " AND OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "'"
        ' With m_lngExpiringSOL at 60 the clause becomes CurrentDate >= SOLDate - 60.
        ' m_shoMyAccounts still decides whether WhoAssigned limits the rows.
        strSQL = strSQL & " AND CurrentDate >= SOLDate - " & m_lngExpiringSOL
        strSQL += " ORDER BY SOLDate;"
        If shoOnlineID > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If
        Select Case shoOnlineID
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

        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        If m_recSelect.Rows.Count > 0 Then
            For lngC = 0 To m_recSelect.Rows.Count - 1
                'update status bar
                m_shoStatusBar2 += 1
                If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                ProgressBar2.Value = m_shoStatusBar2
                ProgressBar2.Refresh()
                System.Windows.Forms.Application.DoEvents()
                strAccountNumber = Trim(m_recSelect.Rows(lngC)("AccountNumber").ToString)

                strDebtPool = Trim(m_recSelect.Rows(lngC)("DebtPool").ToString)

                strAccountNumber = strAccountNumber & "#" & p_strUserID(shoOnlineID)
                strAccountNumber = strAccountNumber & "####" & p_strOnlineID(shoOnlineID)
                strAccountNumber = strAccountNumber & "#####" & Trim(CStr(shoOnlineID))
                strAccountNumber = strAccountNumber & "######" & strDebtPool
                lstExpiringSOL.Items.Add(strAccountNumber)
            Next
        End If

        'review letters start
        strSQL = "SELECT DebtorLetters.LetterReviewDate, DebtorLetters.AccountNumber,"
        ' Letter reviews: DebtorLetters rows with a non-empty LetterReviewDate and no MMInsert
        ' value. Whether the review is due is decided row by row below.
        strSQL += " DebtorLetters.IdNumber, Judgment.DebtPool"
        strSQL += " FROM DebtorLetters INNER JOIN Judgment ON"
        strSQL += " (Judgment.OnlineID = DebtorLetters.OnlineID) AND"
        strSQL += " (DebtorLetters.AccountNumber = Judgment.AccountNumber)"
        strSQL += " WHERE DebtorLetters.LetterReviewDate > ''"
        strSQL += " AND (DebtorLetters.MMInsert = '' OR DebtorLetters.MMInsert IS NULL)"
        If m_shoMyAccounts = 1 Then strSQL = strSQL & " AND Judgment.WhoAssigned = '" & SqlLiteral(p_strUserID(shoOnlineID)) & "'"
        ' For databases 2 to 5 this adds the OnlineID filter and the closing semicolon, and the
        ' statement then runs as built, without the OnlineSQL hand-off.
        If shoOnlineID > 1 Then
            strSQL = strSQL & " AND DebtorLetters.OnlineID = '" & SqlLiteral(p_strOnlineID(shoOnlineID)) & "';"
        End If

        ' Same read dispatch as the earlier queues; only database 1 appends its own semicolon.
        Select Case shoOnlineID
            Case 1
                strSQL += ";"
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

        m_recSelect.Clear()
        m_daDataAdapter.Fill(m_recSelect)

        If m_recSelect.Rows.Count > 0 Then
            For lngC = 0 To m_recSelect.Rows.Count - 1
                'update status bar
                m_shoStatusBar2 += 1
                If m_shoStatusBar2 > m_shoBarMax2 Then m_shoStatusBar2 = 0
                ProgressBar2.Value = m_shoStatusBar2
                ProgressBar2.Refresh()
                System.Windows.Forms.Application.DoEvents()
                ' strAccountNumber briefly holds the review-date text before it is reused for the
                ' account number below.
                strAccountNumber = Trim(m_recSelect.Rows(lngC)("LetterReviewDate").ToString)

                If strAccountNumber > "" Then
                    ' The text converts to a Date using the current culture, and text that is not
                    ' a date throws InvalidCastException. If the trimmed text is blank, the
                    ' variable keeps its earlier value: the previous row's date, or Date's default
                    ' for the first row.
                    datLetterReviewDate = strAccountNumber
                End If

                strDebtPool = Trim(m_recSelect.Rows(lngC)("DebtPool").ToString)

                ' Reviews dated today or earlier are listed; a future review date keeps the
                ' account off the list.
                If datLetterReviewDate <= Today Then

                    strAccountNumber = Trim(m_recSelect.Rows(lngC)("AccountNumber").ToString)

                    strAccountNumber = strAccountNumber & "#" & p_strUserID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "####" & p_strOnlineID(shoOnlineID)
                    strAccountNumber = strAccountNumber & "#####" & Trim(CStr(shoOnlineID))
                    strAccountNumber = strAccountNumber & "######" & strDebtPool
                    lstReviewLetters.Items.Add(strAccountNumber)

                End If

            Next
        End If


        ' Assigning the integer count to Text stores its decimal form, so an empty queue's label
        ' reads '0', which the tests below rely on.
        lblLatePayments.Text = lstLatePayments.Items.Count()
        ' lstWIP and lstReview are neither cleared nor filled in this method; their counts reflect
        ' what they hold after PopReviewWIP has run.
        lblWIPDue.Text = lstWIP.Items.Count()
        lblActiveGarnishments.Text = lstGarnishments.Items.Count()
        lblPossGarnishments.Text = lstPossGarnishments.Items.Count()
        lblActiveDebtorExams.Text = lstDebtorExams.Items.Count()
        lblPossDebtorExams1.Text = lstPossDebtorExams.Items.Count()
        lblAgreementsDue.Text = lstExpiringAgreements.Items.Count()
        lblVerifyAddresses1.Text = lstVerifyAddresses.Items.Count()
        lblContractsOut.Text = lstContractsOut.Items.Count()
        lblSOLDue.Text = lstExpiringSOL.Items.Count()
        lblReviewsDue.Text = lstReview.Items.Count()
        lblReviewLettersDue.Text = lstReviewLetters.Items.Count()

        ' Each label is trimmed and compared with '0'. A radio button is only ever enabled here,
        ' never disabled, so a button turned on by an earlier refresh stays enabled even when its
        ' count drops to 0.
        If Trim(lblReviewsDue.Text) <> "0" Then rdoReviews.Enabled = True
        If Trim(lblReviewLettersDue.Text) <> "0" Then rdoReviewLetters.Enabled = True
        If Trim(lblWIPDue.Text) <> "0" Then rdoWIP.Enabled = True
        If Trim(lblSOLDue.Text) <> "0" Then rdoExpiringSOL.Enabled = True
        If Trim(lblAgreementsDue.Text) <> "0" Then rdoExpiringAgreements.Enabled = True
        If Trim(lblLatePayments.Text) <> "0" Then rdoLatePayments.Enabled = True
        If Trim(lblActiveGarnishments.Text) <> "0" Then rdoGarnishments.Enabled = True
        If Trim(lblPossGarnishments.Text) <> "0" Then rdoPossGarnishments.Enabled = True
        If Trim(lblActiveDebtorExams.Text) <> "0" Then rdoDebtorExams.Enabled = True
        If Trim(lblPossDebtorExams1.Text) <> "0" Then rdoPossDebtorExams.Enabled = True
        If Trim(lblContractsOut.Text) <> "0" Then rdoContractsOut.Enabled = True
        If Trim(lblVerifyAddresses1.Text) <> "0" Then rdoVerifyAddresses.Enabled = True
    End Sub

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted SQL literal by doubling each apostrophe: a'b
    ''' becomes a''b, and a value with no apostrophe comes back unchanged. The user ids, OnlineIDs
    ''' and status text spliced into quotes above pass through it. The date text and the numeric
    ''' preference windows are concatenated without it.
    ''' </summary>
    Private Function SqlLiteral(ByVal strValue As String) As String
        Return Replace(strValue, "'", "''")
    End Function

End Class
