Imports System.Threading
Imports System.Threading.Thread

Partial Public Class frmRPPhoneDialer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the Contact1 call list for a new campaign. In power-dialer mode it first offers to
    ''' save the previous campaign. When rdoResetAll is checked it marks older accounts as callable
    ''' again. It then empties Contact1, runs one account query against the database chosen by
    ''' p_shoDataBase, and fills Contact1. Manual mode (m_shoPowerDialer = 0) stores bare account
    ''' keys; power-dialer mode (m_shoPowerDialer = 1) stores full debtor detail rows. The action
    ''' buttons stay disabled until the end, where the outcome decides which ones come back.
    ''' </summary>
    Private Sub PopulateContact1DB()
        Dim strAcctFile As String = ""
        ' shoDB is a copy of the selected database number, 1 to 5. It indexes the per-database
        ' arrays p_strUserID, p_strOnlineID and p_shoIsAdmin, and it picks the connection and
        ' command pair that each statement runs on. A number outside 1 to 5 matches none of the
        ' Select Case branches below.
        Dim shoDB As Short = p_shoDataBase
        Dim strUserID As String
        Dim strSQL As String
        Dim strName As String
        Dim strMsg As String
        ' intReply holds the MsgBoxStyle flags that shape the prompt, not the user's answer; the
        ' answer comes back separately as a MsgBoxResult.
        Dim intReply As MsgBoxStyle
        Dim strTitle As String
        ' s walks the outer result rows, i walks the detail rows of one account in power-dialer
        ' mode, and j scans characters or list items. All three are Short, so the rows and strings
        ' they step through must stay inside the Short range.
        Dim s As Short
        Dim i As Short
        Dim j As Short
        ' shoRecCount holds the last row index, which is the count minus one. That is why each Do
        ' Until s > shoRecCount loop visits indexes 0 through count - 1 and then stops.
        Dim shoRecCount As Short
        Dim strAccountNumber As String
        Dim strData As String
        Dim lngDaysToCall As Long
        Dim decValue As Decimal
        Dim strCurrentRecoveryFees As String
        Dim strCurrentOJCFees As String
        Dim strCurrentCourtCosts As String
        Dim strCurrentBalance As String
        Dim strCurrentPrincipal As String
        Dim strCurrentFeeDue As String
        Dim strTotalDue As String
        Dim strNarrativeDocType As String
        Dim strJudgLastModified As String
        Dim strRemarks As String
        Dim strSilver As String
        Dim strUser9 As String
        Dim strUser10 As String
        Dim strLastResult As String
        Dim strRecNum As String
        Dim strIdNumber As String
        Dim strWhoOpened As String
        Dim strD_LAST_NAME As String
        Dim strD_FIRST_NAME As String
        Dim strD_ADDRESS As String
        Dim strD_CITY As String
        Dim strD_STATE As String
        Dim strD_ZIP As String
        Dim strD_Phone1 As String
        Dim strD_Phone2 As String
        Dim strD_EMAIL As String
        Dim strD_SPOUSE_NAME As String
        Dim strDoubleApostrophe As String
        Dim strTestLetter As String
        Dim strId1 As String
        Dim datTickDate As Date
        Dim decWork As Decimal
        Dim strWork As String
        ' lngAccounts receives the row count of the main account query. The closing block tests it
        ' for zero to decide between the "no accounts" message and starting the campaign.
        Dim lngAccounts As Long
        Dim strAwardDate As String
        Dim strSOLStartDate As String
        Dim strOnlineID As String
        Dim shoExist As Short
        Dim shoPDWork As Short
        ' shoFee acts as an ownership flag. With 1, statements are limited to rows whose
        ' WhoAssigned is the current user; with 0 they are unrestricted. Only an administrator who
        ' has not chosen rdoMyAccounts gets 0.
        Dim shoFee As Short
        Dim strDebtorSSN As String
        ' bytJudgment is a Boolean. It is concatenated into the Contact1 INSERT without quotes, so
        ' the SQL receives the bare word True or False.
        Dim bytJudgment As Boolean
        Dim strJudgmentTemp As String
        Dim strClientNotes As String
        Dim datTickDate1 As Date
        ' shoOk4Date is reused in the phone clean-up loops as a per-character flag, where 1 means
        ' the character is dropped from the result.
        Dim shoOk4Date As Short
        ' shoMonthsAgo holds the day count typed into txtDays, negated afterwards so that AddDays
        ' moves the cutoff date back from today.
        Dim shoMonthsAgo As Short
        ' shoMaxBar starts from m_shoBarMax and is raised to at least 1200 just below. It becomes
        ' the progress bar Maximum and the wrap point for m_shoStatusBar.
        Dim shoMaxBar As Short = m_shoBarMax

        ' SET PROGRESS BAR
        If shoMaxBar < 1200 Then shoMaxBar = 1200
        ' Maximum is set before any Value assignment, because the ProgressBar control rejects a
        ' Value greater than its Maximum.
        ProgressBar1.Maximum = shoMaxBar

        ' The buttons are disabled before any work starts because Application.DoEvents calls later
        ' in this method let clicks through. With the buttons off, the user cannot start a second
        ' build, save, reset or exit while Contact1 is half written.
        cmdPowerDialer.Enabled = False
        cmdSave.Enabled = False
        cmdManualDialer.Enabled = False
        cmdExit.Enabled = False
        cmdResetList.Enabled = False
        ' Each filter checkbox is cleared when its value is blank. This way the account query
        ' never adds a condition that compares a column against empty text.
        If lblCreditor.Text = "" Then chkCreditor.Checked = False
        If Trim(txtState.Text) = "" Then chkState.Checked = False
        If Trim(txtYear.Text) = "" Then chkYear.Checked = False
        ' The year filter later takes the last four characters of txtYear, so an entry shorter
        ' than four characters is treated as no year filter at all.
        If Len(Trim(txtYear.Text)) < 4 Then chkYear.Checked = False
        If Trim(txtValueHigh.Text) = "" Then chkAmountHigh.Checked = False
        If Trim(txtValueLow.Text) = "" Then chkAmountLow.Checked = False
        If lblLastResults.Text = "" Then chkLastResults.Checked = False
        ' Only in power-dialer mode can Contact1 still hold results of an earlier campaign, and
        ' that table is deleted further down. This block gives the user one chance to save those
        ' results first.
        If m_shoPowerDialer = 1 Then
            ' Only the first row's LastPop is read, so one row stands for the whole table. The
            ' power-dialer branch below writes Today into LastPop for every row it inserts, so all
            ' rows of one build carry the same date.
            strSQL = "SELECT LastPop FROM Contact1;"
            ' m_Connection6 is the connection the power-dialer Contact1 is read from and written
            ' to. It is reopened through GetConnection6 when it is Closed or Broken; an open
            ' connection is reused as it is.
            If m_Connection6.State = ConnectionState.Closed Or
                m_Connection6.State = ConnectionState.Broken Then
                GetConnection6()
            End If
            m_daDataAdapter =
                New OleDb.OleDbDataAdapter(strSQL, m_Connection6)
            ' m_recSelect is cleared first because Fill adds rows to whatever the table already
            ' holds. After clearing, row 0 is the LastPop row of this query.
            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            If m_recSelect.Rows.Count > 0 Then
                ' The value is read as text. An empty result, including a NULL turned into empty
                ' text by ToString, skips the prompt entirely.
                strData = Trim(m_recSelect.Rows(0).Item("LastPop").ToString)
                If strData > "" Then
                    datTickDate = CDate(strData)
                    ' lngDaysToCall counts whole calendar days from the stored LastPop date to
                    ' today. A list built earlier today gives 0, and one built yesterday gives 1.
                    lngDaysToCall = DateDiff(DateInterval.Day, datTickDate, Today)
                    strMsg = "Your last campaign was " _
                        & lngDaysToCall & " days ago. " _
                        & "Do you want to save the results " _
                        & "of the campaign? Be advised that " _
                        & "you could be overwriting information " _
                        & "in your database with outdated information " _
                        & "depending on how many days it has been " _
                        & "since this campaign."
                    ' The prompt uses the critical icon with Yes and No, and the second button
                    ' (No) is the default. Pressing Enter therefore leaves the old results
                    ' unsaved.
                    intReply = MsgBoxStyle.Critical + MsgBoxStyle.YesNo _
                        + MsgBoxStyle.DefaultButton2
                    strTitle = "Save Results of Last Campaign?"
                    Dim res As MsgBoxResult
                    res = MsgBox(strMsg, intReply, strTitle)
                    ' SaveCampaign has to run before the DELETE of Contact1 below. Reversing that
                    ' order would discard the previous results before they could be saved.
                    If res = MsgBoxResult.Yes Then
                        SaveCampaign()
                    End If
                End If
            End If
        End If

        ' RESET ACCOUNT NUMBERS FOR PHONE DIALING
        If rdoResetAll.Checked Then
            ' With rdoResetAll checked, accounts last called on or before a cutoff date become
            ' callable again. Val reads the leading number in txtDays, so "30" gives 30 and
            ' non-numeric text gives 0. After negation, AddDays(-30) puts the cutoff thirty days
            ' before today, while 0 puts it at today.
            shoMonthsAgo = (Val(txtDays.Text))
            shoMonthsAgo = -shoMonthsAgo
            datTickDate1 = Today.AddDays(shoMonthsAgo)
            shoFee = 1
            ' Non-administrators always keep shoFee = 1. An administrator gets 0 unless
            ' rdoMyAccounts is checked, which forces the WhoAssigned restriction back on.
            If p_shoIsAdmin(shoDB) = 1 Then shoFee = 0
            If rdoMyAccounts.Checked Then shoFee = 1
            ' The cutoff date is concatenated into the SQL through implicit Date-to-String
            ' conversion, so its text follows the current culture's date format. When shoFee is 0
            ' on database 1 no WHERE clause is added, so every Judgment row receives the new
            ' NewDate.
            strSQL = "UPDATE Judgment SET " _
                & "NewDate = '" & datTickDate1 & "'"
            If shoFee = 1 Then
                strSQL = strSQL _
                    & " WHERE WhoAssigned = '" & p_strUserID(shoDB) _
                    & "'"
            End If
            ' When shoFee = 1 the WHERE clause is already open, so the OnlineID condition joins it
            ' with AND; otherwise this condition opens the clause itself. In both branches the
            ' statement receives its closing semicolon here for databases 2 to 5.
            If shoDB > 1 Then
                If shoFee = 1 Then
                    strSQL = strSQL _
                    & " AND OnlineID = '" & p_strOnlineID(shoDB) _
                    & "';"
                Else
                    strSQL = strSQL _
                        & " WHERE OnlineID = '" & p_strOnlineID(shoDB) _
                        & "';"
                End If
            End If
            ' Database 1 runs on m_command and, when p_shoUseBK = 1, repeats the same text on
            ' m_command1 so both connections receive the change. Databases 2 to 5 each use their
            ' own connection and command pair, with a single retry on transient errors.
            Select Case shoDB
                Case 1
                    ' The semicolon is added only for database 1, because the shoDB > 1 block
                    ' above has already ended the statement for the other databases.
                    strSQL = strSQL + ";"
                    ' Each connection is reopened through its matching GetConnection routine when
                    ' it is Closed or Broken. After that, the command's text is replaced and the
                    ' command is executed.
                    If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQL
                    m_command.ExecuteNonQuery()
                    ' p_shoUseBK = 1 sends the identical statement to the second connection as
                    ' well, keeping the two copies of database 1 in step.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or
                            m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        m_command1.ExecuteNonQuery()
                    End If
                ' Database 2 reopens m_ConnectionDB2 if needed and runs the NewDate update under
                ' the retry rule described below.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or
                        m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    ' A failure whose message contains a network-error, record-lock or timeout
                    ' text is treated as temporary. The thread sleeps, and the same statement runs
                    ' exactly once more. Any other error, or a second failure, shows the error
                    ' number, message and stack trace, then leaves the method through Exit Sub, so
                    ' no later step of this method runs.
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        ' The message is upper-cased before the InStr checks, so the match does
                        ' not depend on the letter case the provider used.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' Sleep takes milliseconds, so with p_shoTimer = 100 the pause before
                            ' the retry lasts 700 milliseconds.
                            Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex1 As Exception
                                ' The retry also failed here. The critical message is shown and
                                ' the method ends, leaving the buttons disabled above untouched.
                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            ' Errors that do not match the three transient texts are reported at
                            ' once, without any retry.
                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 3 applies the same single-retry handling as database 2, only on
                ' m_ConnectionDB3 and m_commandDB3.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or
                        m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        ' The same three message texts decide whether this database 3 statement
                        ' gets its one retry.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 4 uses m_ConnectionDB4 and m_commandDB4 with the identical
                ' retry-once-then-exit handling.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or
                        m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        ' As for the other databases, only network, lock and timeout messages earn
                        ' a pause and a second attempt.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 5 uses m_ConnectionDB5 and m_commandDB5 with the same handling as
                ' databases 2 to 4.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or
                        m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The same p_shoTimer * 7 millisecond pause applies before the
                            ' database 5 retry.
                            Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
               & "     " & ex1.Message & "   " & ex1.StackTrace _
                  & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
               & "     " & ex.Message & "   " & ex.StackTrace _
                  & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select
            ' The ownership flag is recomputed with the same rules, so the selection below covers
            ' the same accounts that just received the new NewDate.
            shoFee = 1
            If p_shoIsAdmin(shoDB) = 1 Then shoFee = 0
            If rdoMyAccounts.Checked Then shoFee = 1
            ' Database 1 compares each debtor's LastDate with the NewDate just written into
            ' Judgment, joining Debtors to Judgment through DebtorIndex. Databases 2 to 5 compare
            ' LastDate with the cutoff text written straight into the query.
            If shoDB = 1 Then
                strSQL = "SELECT Debtors.IDNumber"
                strSQL = strSQL & " FROM ((Debtors"
                strSQL = strSQL & " INNER JOIN DebtorIndex ON Debtors.OnlineID = DebtorIndex.OnlineID AND Debtors.IDNumber = DebtorIndex.IDNumber)"
                strSQL = strSQL & " INNER JOIN Judgment ON DebtorIndex.OnlineID = Judgment.OnlineID AND DebtorIndex.AccountNumber = Judgment.AccountNumber)"
                strSQL = strSQL & " WHERE Debtors.LastDate <= Judgment.NewDate"
                ' Only debtors whose RecNum is '0', empty or NULL and whose DebtorIndex.MMInsert
                ' is empty or NULL are picked. Rows already at '1' are not touched again.
                strSQL = strSQL & " AND (Debtors.RecNum = '0' OR Debtors.RecNum = '' OR Debtors.RecNum IS NULL)"
                strSQL = strSQL & " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                ' With shoFee = 1 the candidates are limited to Judgment rows assigned to the
                ' current user, matching the filter the NewDate update used.
                If shoFee = 1 Then
                    strSQL = strSQL & " AND judgment.WhoAssigned = '" & p_strUserID(shoDB) & "'"
                End If

                strSQL = strSQL + ";"
                ' PREPARE ADAPTER
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                ' m_daDataAdapter and m_recSelect are shared by several unrelated queries in this
                ' method. Each use replaces the adapter and clears the table before Fill, so the
                ' rows read below belong only to the query just built.
                m_daDataAdapter =
                    New OleDb.OleDbDataAdapter(strSQL, m_Connection)

                ' POPULATE RECORDSET
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
                If m_recSelect.Rows.Count > 0 Then
                    ' For N rows, shoRecCount becomes N - 1. With 3 rows the loop visits indexes
                    ' 0, 1 and 2 and stops when s reaches 3.
                    shoRecCount = m_recSelect.Rows.Count
                    shoRecCount -= 1
                    s = 0
                    Do Until s > shoRecCount
                        strIdNumber = Trim(m_recSelect.Rows(s).Item("IDNumber").ToString)

                        ' Each selected debtor gets RecNum '1', which the main account query below
                        ' accepts along with empty and NULL. The IDNumber has its apostrophes
                        ' doubled so it fits inside the quoted SQL literal.
                        strSQL = "UPDATE Debtors SET RECNUM = '1'"
                        strSQL = strSQL _
                        & " WHERE IdNumber = '" _
                        & Replace(strIdNumber, "'", "''") & "';"

                        ' EXECUTE COMMAND
                        If m_Connection.State = ConnectionState.Closed Or
                            m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_command.CommandText = strSQL
                        ' The update runs directly without a retry on database 1. An error here is
                        ' not caught in this method and goes to the caller.
                        m_command.ExecuteNonQuery()
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or
                                m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQL
                            m_command1.ExecuteNonQuery()
                        End If
                        ' With p_shoHasOnline = 1, each flagged IDNumber is also logged in RPSyncD
                        ' together with p_strCompanyID. The log row goes to the same connections
                        ' as the update, including the second one when p_shoUseBK = 1.
                        If p_shoHasOnline = 1 Then
                            strSQL = "INSERT INTO RPSyncD (IDNumber, OnlineID"
                            strSQL = strSQL & ") VALUES ("
                            strSQL = strSQL & "'" & Replace(strIdNumber, "'", "''") & "',"
                            strSQL = strSQL & " '" & p_strCompanyID & "'"
                            strSQL = strSQL & ");"
                            ' EXECUTE COMMAND
                            If m_Connection.State = ConnectionState.Closed Or
                                m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_command.CommandText = strSQL
                            m_command.ExecuteNonQuery()
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or
                                    m_Connection1.State = ConnectionState.Broken Then
                                    GetConnection1()
                                End If
                                m_command1.CommandText = strSQL
                                m_command1.ExecuteNonQuery()
                            End If
                        End If
                        ' s advances only after both the update and the optional log insert have
                        ' run for the current row.
                        s += 1
                    Loop
                End If
            Else
                ' For databases 2 to 5 the cutoff datTickDate1 is embedded as text, and the
                ' selection is tied to this database's OnlineID through Judgment.OnlineID.
                strSQL = "SELECT Debtors.IDNumber"
                strSQL = strSQL & " FROM (Debtors INNER JOIN DebtorIndex ON"
                strSQL = strSQL & " Debtors.IDNumber = DebtorIndex.IDNumber"
                strSQL = strSQL & " AND Debtors.OnlineID = DebtorIndex.OnlineID)"
                strSQL = strSQL & " INNER JOIN Judgment ON"
                strSQL = strSQL & " DebtorIndex.AccountNumber = Judgment.AccountNumber"
                strSQL = strSQL & " AND DebtorIndex.OnlineID = Judgment.OnlineID"
                strSQL = strSQL & " WHERE Debtors.LastDate <= '" & datTickDate1 & "'"
                strSQL = strSQL & " AND (Debtors.RecNum = '0' OR Debtors.RecNum = '' OR Debtors.RecNum IS NULL)"
                strSQL = strSQL & " AND Judgment.OnlineID = '" & p_strOnlineID(shoDB) & "'"
                strSQL = strSQL & " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                ' The optional WhoAssigned condition keeps this selection aligned with the NewDate
                ' update above.
                If shoFee = 1 Then
                    strSQL = strSQL & " AND Judgment.WhoAssigned = '" & p_strUserID(shoDB) & "'"
                End If
                strSQL = strSQL + ";"

                ' PREPARE ADAPTER
                Select Case shoDB
                    ' Only databases 2 to 5 reach this branch, so there is no database 1 case. The
                    ' adapter is bound to the matching connection, which is reopened first if
                    ' needed.
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or
                            m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter =
                            New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or
                            m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter =
                            New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or
                            m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter =
                            New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or
                            m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter =
                            New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                End Select

                ' POPULATE RECORDSET
                m_recSelect.Clear()
                ' Fill adds to existing rows, which is why m_recSelect was cleared just before
                ' this call.
                m_daDataAdapter.Fill(m_recSelect)
                If m_recSelect.Rows.Count > 0 Then
                    shoRecCount = m_recSelect.Rows.Count
                    shoRecCount -= 1
                    s = 0
                    Do Until s > shoRecCount
                        strIdNumber = Trim(m_recSelect.Rows(s).Item("IDNumber").ToString)

                        ' The RecNum update is narrowed by OnlineID as well as IdNumber. When the
                        ' same IdNumber appears under another OnlineID, only the row of this
                        ' OnlineID changes.
                        strSQL = "UPDATE Debtors SET RECNUM = '1'"
                        strSQL = strSQL _
                        & " WHERE IdNumber = '" _
                        & Replace(strIdNumber, "'", "''") & "'"
                        strSQL = strSQL _
                        & " AND OnlineID = '" _
                        & p_strOnlineID(shoDB) _
                        & "';"

                        ' EXECUTE COMMAND
                        Select Case shoDB
                            ' A failure that survives the retry exits the method part way through
                            ' the rows. Rows already flagged keep RecNum '1', while later rows
                            ' keep their old value and get no RPSyncD entry.
                            Case 2
                                If m_ConnectionDB2.State = ConnectionState.Closed Or
                                    m_ConnectionDB2.State = ConnectionState.Broken Then
                                    GetConnectionDB2()
                                End If
                                m_commandDB2.CommandText = strSQL
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex As Exception
                                    ' The transient-error test is the same text match used for the
                                    ' NewDate update.
                                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                        ' The pause before the retry is p_shoTimer * 7
                                        ' milliseconds, just as in the other retry blocks.
                                        Sleep(p_shoTimer * 7)
                                        Try
                                            m_commandDB2.ExecuteNonQuery()
                                        Catch ex1 As Exception
                                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            ' Database 3 runs the per-row RecNum update on its own pair with the
                            ' same single retry.
                            Case 3
                                If m_ConnectionDB3.State = ConnectionState.Closed Or
                                    m_ConnectionDB3.State = ConnectionState.Broken Then
                                    GetConnectionDB3()
                                End If
                                m_commandDB3.CommandText = strSQL
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex As Exception
                                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                        Sleep(p_shoTimer * 7)
                                        Try
                                            m_commandDB3.ExecuteNonQuery()
                                        Catch ex1 As Exception
                                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            ' Database 4 handles the per-row update the same way, on m_commandDB4.
                            Case 4
                                If m_ConnectionDB4.State = ConnectionState.Closed Or
                                    m_ConnectionDB4.State = ConnectionState.Broken Then
                                    GetConnectionDB4()
                                End If
                                m_commandDB4.CommandText = strSQL
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex As Exception
                                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                        Sleep(p_shoTimer * 7)
                                        Try
                                            m_commandDB4.ExecuteNonQuery()
                                        Catch ex1 As Exception
                                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            ' Database 5 handles the per-row update the same way, on m_commandDB5.
                            Case 5
                                If m_ConnectionDB5.State = ConnectionState.Closed Or
                                    m_ConnectionDB5.State = ConnectionState.Broken Then
                                    GetConnectionDB5()
                                End If
                                m_commandDB5.CommandText = strSQL
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex As Exception
                                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                        Sleep(p_shoTimer * 7)
                                        Try
                                            m_commandDB5.ExecuteNonQuery()
                                        Catch ex1 As Exception
                                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                        End Select

                        ' InsertSync

                        strSQL = "INSERT INTO RPSyncD (IDNumber, OnlineID"
                        ' For databases 2 to 5 the RPSyncD log row is written on every pass,
                        ' without checking p_shoHasOnline. It carries p_strOnlineID for this
                        ' database rather than p_strCompanyID.
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & Replace(strIdNumber, "'", "''") & "',"
                        strSQL = strSQL & " '" _
                        & p_strOnlineID(shoDB) _
                        & "'"
                        strSQL = strSQL & ");"
                        ' The log insert uses the same connection as the RecNum update, chosen
                        ' with an If chain instead of Select Case. A database number outside 2 to
                        ' 5 writes no log row.
                        If shoDB = 2 Then
                            If m_ConnectionDB2.State = ConnectionState.Closed Or
                                m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_commandDB2.CommandText = strSQL
                            Try
                                ' A second failure here leaves this debtor flagged with RecNum '1'
                                ' but without its RPSyncD row, and the method stops.
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ElseIf shoDB = 3 Then
                            If m_ConnectionDB3.State = ConnectionState.Closed Or
                                m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_commandDB3.CommandText = strSQL
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ElseIf shoDB = 4 Then
                            If m_ConnectionDB4.State = ConnectionState.Closed Or
                                m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_commandDB4.CommandText = strSQL
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ElseIf shoDB = 5 Then
                            If m_ConnectionDB5.State = ConnectionState.Closed Or
                                m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_commandDB5.CommandText = strSQL
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                        ' This advances to the next selected debtor once its RecNum update and log
                        ' row are both done.
                        s += 1
                    Loop
                End If
            End If
        End If

        ' DELETE NEXT DUE ACCOUNTS
        strSQL = "DELETE Contact1.* FROM Contact1;"

        ' EXECUTE COMMAND
        If m_shoPowerDialer = 1 Then
            ' The power-dialer Contact1 is emptied on m_Connection6 and the manual one on
            ' m_Connection7; only the table of the current mode is cleared. The delete comes after
            ' the save prompt and after the reset, so any earlier campaign has already been
            ' offered for saving.
            If m_Connection6.State = ConnectionState.Closed Or
                m_Connection6.State = ConnectionState.Broken Then
                GetConnection6()
            End If
            m_command6.CommandText = strSQL
            m_command6.ExecuteNonQuery()
        End If
        If m_shoPowerDialer = 0 Then
            If m_Connection7.State = ConnectionState.Closed Or
                m_Connection7.State = ConnectionState.Broken Then
                GetConnection7()
            End If
            m_command7.CommandText = strSQL
            m_command7.ExecuteNonQuery()
        End If
        ' One tick on the progress bar marks the end of the preparation steps. m_shoStatusBar
        ' wraps to 0 once it passes shoMaxBar, so Value never goes above Maximum.
        m_shoStatusBar += 1
        If m_shoStatusBar > shoMaxBar Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        ' DoEvents lets the bar repaint and other pending window messages run while this long
        ' method keeps going.
        Application.DoEvents()

        ' SET BASE SQL STATEMENTS
        strUserID = p_strUserID(shoDB)

        ' populate recordset
        shoFee = 1


        ' The same ownership rule applies to the account query. shoFee = 1 adds a WhoAssigned
        ' condition near the end of the statement.
        If p_shoIsAdmin(shoDB) = 1 Then shoFee = 0
        If rdoMyAccounts.Checked Then shoFee = 1
        ' DISTINCT collapses the repeated rows produced by the joins, for example several debtors
        ' or payment rows for one account, into one row per AccountNumber and OnlineID pair.
        strSQL =
            "SELECT DISTINCT Judgment.AccountNumber, Judgment.OnlineID"
        ' Database 1 joins on IDNumber and AccountNumber alone. Databases 2 to 5 also match
        ' OnlineID in every join, so rows belonging to different online IDs never pair up.
        If shoDB = 1 Then
            strSQL = strSQL & " FROM ((Debtors"
            strSQL = strSQL & " INNER JOIN DebtorIndex ON Debtors.IDNumber = DebtorIndex.IDNumber)"
            strSQL = strSQL & " INNER JOIN Judgment ON DebtorIndex.AccountNumber = Judgment.AccountNumber)"
            strSQL = strSQL & " INNER JOIN Payment1 ON DebtorIndex.AccountNumber = Payment1.AccountNumber"
        Else
            strSQL = strSQL & " FROM ((Debtors"
            strSQL = strSQL & " INNER JOIN DebtorIndex ON Debtors.OnlineID = DebtorIndex.OnlineID AND Debtors.IDNumber = DebtorIndex.IDNumber)"
            strSQL = strSQL & " INNER JOIN Judgment ON DebtorIndex.OnlineID = Judgment.OnlineID AND DebtorIndex.AccountNumber = Judgment.AccountNumber)"
            strSQL = strSQL & " INNER JOIN Payment1 ON DebtorIndex.OnlineID = Payment1.OnlineID AND DebtorIndex.AccountNumber = Payment1.AccountNumber"
        End If
        ' The text comparison > '' keeps rows where at least one phone field holds non-empty text.
        ' A NULL phone fails the comparison, so a debtor with both phones NULL or empty is left
        ' out.
        strSQL = strSQL & " WHERE (Debtors.D_Phone1 > '' OR Debtors.D_Phone2 > '')"
        ' DoNotCall must be '0' or NULL. Any other stored value keeps the debtor out of the call
        ' list.
        strSQL = strSQL & " AND (Debtors.DoNotCall = '0' OR Debtors.DoNotCall IS NULL)"
        ' An account qualifies only when Judgment.WhoOpened is the current user or is empty or
        ' NULL. The surrounding parentheses keep these three alternatives together, so the ORs do
        ' not break out of the AND chain.
        strSQL = strSQL _
            & " AND (Judgment.WhoOpened = '" & p_strUserID(shoDB) & "'"
        strSQL = strSQL _
            & " OR Judgment.WhoOpened IS NULL"
        strSQL = strSQL & " OR Judgment.WhoOpened = '')"
        ' MMInsert must be empty or NULL, the same condition the reset step used when choosing
        ' which debtors to flag.
        strSQL = strSQL & " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
        If chkState.Checked = True Then
            ' Debtors.D_State must equal the text of txtState, with apostrophes doubled for the
            ' SQL literal.
            strSQL = strSQL & " AND Debtors.D_State = '" & Replace(txtState.Text, "'", "''") & "'"
        End If
        If chkYear.Checked = True Then
            ' LIKE with a leading % matches any AwardDate whose text ends in the last four
            ' characters of txtYear. A four-digit year entry therefore matches award dates stored
            ' as text ending in that year.
            strSQL = strSQL & " AND Judgment.AwardDate LIKE '%" & Replace(Microsoft.VisualBasic.Right(txtYear.Text, 4), "'", "''") & "'"
        End If
        If chkAmountHigh.Checked = True Then
            ' Val takes the leading numeric part of the text, so "250.50" gives 250.5. Str turns
            ' it back into text with a leading space for positive values, putting " 250.5" into
            ' the SQL unquoted as a number.
            strSQL = strSQL & " AND Payment1.CurrentBalance > " & Str(Val(txtValueHigh.Text))
        End If
        If chkAmountLow.Checked = True Then
            ' Both amount bounds are strict comparisons. With txtValueHigh 100 and txtValueLow
            ' 500, only balances strictly between 100 and 500 qualify, and a balance of exactly
            ' 100 or 500 is excluded.
            strSQL = strSQL & " AND Payment1.CurrentBalance < " & Str(Val(txtValueLow.Text))
        End If
        If chkLastResults.Checked = True Then
            ' Debtors.LastResult must equal the text currently shown in lblLastResults.
            strSQL = strSQL & " AND Debtors.LastResult = '" & Replace(lblLastResults.Text, "'", "''") & "'"
        End If
        If chkCreditor.Checked = True Then
            ' The creditor filter accepts an account when txtIdNumber matches either CreditorID or
            ' CreditorID2; the two tests sit in one parenthesised OR group.
            strSQL = strSQL & " AND (Judgment.CreditorID = '" & Replace(txtIdNumber.Text, "'", "''") & "'"
            strSQL = strSQL & " OR Judgment.CreditorID2 = '" & Replace(txtIdNumber.Text, "'", "''") & "')"
        End If

        ' RecNum must be '1', empty or NULL. A debtor left at '0' stays off the list until a reset
        ' run flags it with '1'.
        strSQL = strSQL & " AND (Debtors.RecNum = '1' OR Debtors.RecNum = '' OR Debtors.RecNum IS NULL)"

        ' Each status flag from here on must be False or NULL. An account with any of them set to
        ' True is left out of the call list.
        strSQL = strSQL & " AND (Judgment.ActiveDebtorExam = False OR Judgment.ActiveDebtorExam IS NULL)"
        strSQL = strSQL & " AND (Judgment.Active_Execution = False OR Judgment.Active_Execution IS NULL)"
        strSQL = strSQL & " AND (Judgment.ActivePayments = False OR Judgment.ActivePayments IS NULL)"
        ' The three user-defined flags are tested only when their matching m_strUserDefinedType
        ' value is "3". With any other value, that flag plays no part in the selection.
        If m_strUserDefinedType1 = "3" Then
            strSQL = strSQL & " AND (Judgment.UserDefined1 = False OR Judgment.UserDefined1 IS NULL)"
        End If
        If m_strUserDefinedType2 = "3" Then
            strSQL = strSQL & " AND (Judgment.UserDefined2 = False OR Judgment.UserDefined2 IS NULL)"
        End If
        If m_strUserDefinedType3 = "3" Then
            strSQL = strSQL & " AND (Judgment.UserDefined3 = False OR Judgment.UserDefined3 IS NULL)"
        End If
        strSQL = strSQL & " AND (Judgment.Assigned = False OR Judgment.Assigned IS NULL)"
        strSQL = strSQL & " AND (Judgment.Satisfied = False OR Judgment.Satisfied IS NULL)"
        strSQL = strSQL & " AND (Judgment.Closed = False OR Judgment.Closed IS NULL)"
        strSQL = strSQL & " AND (Judgment.PendingBK = False OR Judgment.PendingBK IS NULL)"
        strSQL = strSQL & " AND (Judgment.PendingJudgment = False OR Judgment.PendingJudgment IS NULL)"
        strSQL = strSQL & " AND (Judgment.Purged = False OR Judgment.Purged IS NULL)"
        strSQL = strSQL & " AND (Judgment.Solicitation = False OR Judgment.Solicitation IS NULL)"
        strSQL = strSQL & " AND (Judgment.ContractsOut = False OR Judgment.ContractsOut IS NULL)"

        ' With shoFee = 1 only accounts assigned to the current user are listed.
        If shoFee = 1 Then
            strSQL = strSQL & " AND Judgment.WhoAssigned = '" & p_strUserID(shoDB) & "'"
        End If
        ' For databases 2 to 5, the OnlineID condition and the closing semicolon are added here.
        ' The statement is then handed to OnlineSQL through the form field m_strSQL and read back
        ' from it. m_strSQL must be set before the call, and strSQL only picks up the result after
        ' it.
        If shoDB > 1 Then
            strSQL = strSQL & " AND Judgment.OnlineID = '" & p_strOnlineID(shoDB) & "';"
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If

        ' The account query uses its own adapter and table, m_daDataAdapterAccounts and
        ' m_recSelectAccounts. The power-dialer loop below refills m_recSelect for every account
        ' while it is still walking these account rows.
        Select Case shoDB
            Case 1
                ' Database 1 receives its semicolon here, because only the other databases went
                ' through the block above.
                strSQL = strSQL + ";"
                If m_Connection.State = ConnectionState.Closed Or
                    m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapterAccounts =
                    New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or
                    m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapterAccounts =
                    New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or
                    m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapterAccounts =
                    New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or
                    m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapterAccounts =
                    New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or
                    m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapterAccounts =
                    New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select

        ' POPULATE RECORDSET
        m_recSelectAccounts.Clear()
        m_daDataAdapterAccounts.Fill(m_recSelectAccounts)
        ' lngAccounts counts every account row found. This includes rows the manual branch later
        ' skips as duplicates of entries already in lstAccounts.
        lngAccounts += m_recSelectAccounts.Rows.Count

        ' RESET STATUS BAR
        If m_recSelectAccounts.Rows.Count > 0 Then
            ' In manual mode the bar is rescaled to the number of accounts. Each row then advances
            ' it by one, and the last row fills it.
            If m_shoPowerDialer = 0 Then  ' MANUAL CAMPAIGN
                m_shoStatusBar = 0

                ProgressBar1.Minimum = 0

                shoMaxBar = m_recSelectAccounts.Rows.Count
                ProgressBar1.Maximum = shoMaxBar

                s = 0
                shoRecCount = m_recSelectAccounts.Rows.Count
                shoRecCount -= 1
                Do Until s > shoRecCount
                    m_shoStatusBar += 1

                    If m_shoStatusBar > shoMaxBar Then
                        m_shoStatusBar = 0
                    End If

                    ProgressBar1.Value = m_shoStatusBar
                    Application.DoEvents()

                    ' Account number and OnlineID come from the distinct account row; no debtor
                    ' detail is fetched in this mode.
                    strAccountNumber =
                        Trim(m_recSelectAccounts.Rows(s).Item("AccountNumber").ToString)
                    strOnlineID = Trim(m_recSelectAccounts.Rows(s).Item("OnlineID").ToString)
                    ' strDebtorSSN holds the database number as text, "1" to "5", taken from shoDB
                    ' rather than read from any debtor column.
                    strDebtorSSN = Trim(CStr(shoDB))
                    shoExist = 0
                    ' strId1 joins account number, online ID and database number with '#'. For
                    ' example, account A1 with online ID X on database 2 gives "A1#X#2", and that
                    ' key is what lstAccounts stores and compares.
                    strId1 = strAccountNumber & "#" & strOnlineID & "#" & strDebtorSSN
                    ' Let's check to see if we already loaded this account in the
                    ' listbox. If this is a combined account, it would be a duplicate.
                    If lstAccounts.Items.Count > 0 Then
                        j = 0
                        Do Until j > (lstAccounts.Items.Count - 1)
                            If strId1 = lstAccounts.Items(j) Then shoExist = 1
                            j += 1
                        Loop
                    End If
                    If shoExist = 0 Then ' NOT IN LIST BOX YET
                        ' An account row with an empty account number is neither listed nor
                        ' inserted.
                        If strAccountNumber > "" Then
                            lstAccounts.Items.Add(strId1)
                            ' Manual mode stores only the account number, database number and
                            ' OnlineID in Contact1 on connection 7. The account number and
                            ' OnlineID have their apostrophes doubled with Replace.
                            strSQL = "INSERT INTO Contact1 ("
                            strSQL = strSQL & "ACCOUNTNO, strDatabase, OnlineID"
                            strSQL = strSQL & ") VALUES ("
                            strSQL = strSQL & "'" & Replace(strAccountNumber, "'", "''") & "', "
                            strSQL = strSQL & "'" & strDebtorSSN & "', "
                            strSQL = strSQL & "'" & Replace(strOnlineID, "'", "''") & "'"
                            strSQL = strSQL & ");"

                            ' EXECUTE COMMAND
                            If m_Connection7.State = ConnectionState.Closed Or
                                m_Connection7.State = ConnectionState.Broken Then
                                GetConnection7()
                            End If
                            m_command7.CommandText = strSQL
                            ' This insert runs directly on m_command7 without a retry; an error
                            ' here goes to the caller.
                            m_command7.ExecuteNonQuery()
                        End If
                    End If
                    s += 1
                Loop
            End If

            ' Power-dialer mode fetches full detail for each account and writes one Contact1 row
            ' per debtor row found, on connection 6.
            If m_shoPowerDialer = 1 Then  ' POWER DIALER
                m_shoStatusBar = 0

                ProgressBar1.Minimum = 0

                ' The bar is rescaled to the account count, as in manual mode. It moves once per
                ' account, not once per debtor row.
                shoMaxBar = m_recSelectAccounts.Rows.Count
                ProgressBar1.Maximum = shoMaxBar

                s = 0
                shoRecCount = m_recSelectAccounts.Rows.Count
                shoRecCount -= 1
                Do Until s > shoRecCount
                    m_shoStatusBar += 1

                    If m_shoStatusBar > shoMaxBar Then
                        m_shoStatusBar = 0
                    End If

                    ProgressBar1.Value = m_shoStatusBar
                    Application.DoEvents()

                    strAccountNumber = Trim(m_recSelectAccounts.Rows(s).Item("AccountNumber").ToString)
                    strOnlineID = Trim(m_recSelectAccounts.Rows(s).Item("OnlineID").ToString)
                    strDebtorSSN = Trim(CStr(shoDB))
                    ' The detail query pulls the debtor, payment and judgment columns that are
                    ' copied into the Contact1 fields further down.
                    strSQL = "SELECT Debtors.IdNumber, Debtors.D_LAST_NAME,"
                    strSQL = strSQL & " Debtors.D_FIRST_NAME, Debtors.D_ADDRESS, Debtors.D_CITY,"
                    strSQL = strSQL & " Debtors.D_State, Debtors.D_Zip, Debtors.D_Phone1,"
                    strSQL = strSQL & " Debtors.D_Phone2, Debtors.D_EMAIL,"
                    strSQL = strSQL & " Debtors.User9, Debtors.User10,"
                    strSQL = strSQL & " Debtors.LastResult, Debtors.RecNum, Debtors.LastDate,"
                    strSQL = strSQL & " Debtors.D_SPOUSE_NAME, Debtors.DoNotCall, Debtors.WhoOpened,"
                    strSQL = strSQL & " Payment1.CurrentPrincipal,"
                    strSQL = strSQL & " Payment1.CurrentRecoveryFees, Payment1.CurrentOJCFees,"
                    strSQL = strSQL & " Payment1.CurrentCourtCosts, Payment1.CurrentBalance,"
                    strSQL = strSQL & " Judgment.Settlement, Judgment.Remarks,"
                    strSQL = strSQL & " Judgment.CreditorsIDName, Judgment.AwardDate,"
                    strSQL = strSQL & " Judgment.SOLStartDate, Judgment.WhoAssigned, Judgment.Judgment,"
                    strSQL = strSQL & " Judgment.JC_Agreement_Name, Payment1.CurrentBalance, Judgment.ClientNotes"

                    ' Because strDebtorSSN is the database number as text, this test is the same
                    ' as shoDB = 1. Database 1 joins without OnlineID, while the others add
                    ' OnlineID to every join.
                    If strDebtorSSN = "1" Then
                        strSQL = strSQL & " FROM ((DebtorIndex INNER JOIN Debtors ON"
                        strSQL = strSQL & " DebtorIndex.IDNumber = Debtors.IDNumber) INNER JOIN"
                        strSQL = strSQL & " Payment1 ON DebtorIndex.AccountNumber ="
                        strSQL = strSQL & " Payment1.AccountNumber) INNER JOIN Judgment ON"
                        strSQL = strSQL & " DebtorIndex.AccountNumber = Judgment.AccountNumber"
                    Else
                        strSQL = strSQL & " FROM ((DebtorIndex INNER JOIN Debtors ON"
                        strSQL = strSQL & " DebtorIndex.IDNumber = Debtors.IDNumber"
                        strSQL = strSQL & " AND DebtorIndex.OnlineID = Debtors.OnlineID)"
                        strSQL = strSQL & " INNER JOIN Payment1 ON"
                        strSQL = strSQL & " DebtorIndex.AccountNumber = Payment1.AccountNumber"
                        strSQL = strSQL & " AND DebtorIndex.OnlineID = Payment1.OnlineID)"
                        strSQL = strSQL & " INNER JOIN Judgment ON"
                        strSQL = strSQL & " DebtorIndex.AccountNumber = Judgment.AccountNumber"
                        strSQL = strSQL & " AND DebtorIndex.OnlineID = Judgment.OnlineID"
                    End If
                    ' The WHERE clause opens a parenthesis that still has to be closed. For
                    ' databases 2 to 5 the OnlineID block closes it, and for database 1 the Case 1
                    ' branch below appends the ")".
                    strSQL = strSQL & " WHERE (DebtorIndex.AccountNumber = '"
                    strSQL = strSQL & Replace(strAccountNumber, "'", "''") & "'"
                    ' Every joined table is tied to the account row's own OnlineID. Detail rows
                    ' for the same account number under another online ID are therefore excluded.
                    If shoDB > 1 Then
                        strSQL = strSQL & " AND Debtors.OnlineID = '" & Replace(strOnlineID, "'", "''") & "'"
                        strSQL = strSQL & " AND Payment1.OnlineID = '" & Replace(strOnlineID, "'", "''") & "'"
                        strSQL = strSQL & " AND Judgment.OnlineID = '" & Replace(strOnlineID, "'", "''") & "'"
                        strSQL = strSQL & " AND DebtorIndex.OnlineID = '" & Replace(strOnlineID, "'", "''") & "'"
                        strSQL = strSQL & ")"
                    End If
                    ' PREPARE ADAPTER
                    Select Case shoDB
                        Case 1
                            ' Database 1 skipped the OnlineID block, so its closing parenthesis is
                            ' added here before the adapter is built.
                            strSQL = strSQL & ")"
                            If m_Connection.State = ConnectionState.Closed Or
                                m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_daDataAdapter =
                                New OleDb.OleDbDataAdapter(strSQL, m_Connection)
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or
                                m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_daDataAdapter =
                            New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or
                                m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_daDataAdapter =
                            New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or
                                m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_daDataAdapter =
                            New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or
                                m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_daDataAdapter =
                            New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
                    End Select
                    ' POPULATE RECORDSET
                    m_recSelect.Clear()
                    m_daDataAdapter.Fill(m_recSelect)
                    ' One account can link to several debtors through DebtorIndex, so each
                    ' returned row becomes its own Contact1 entry carrying the same account
                    ' number.
                    If m_recSelect.Rows.Count > 0 Then
                        ' SET WORK FIELDS
                        shoPDWork = m_recSelect.Rows.Count
                        shoPDWork -= 1
                        i = 0
                        Do Until i > shoPDWork
                            strIdNumber = Trim(m_recSelect.Rows(i).Item("IDNumber").ToString)
                            ' strWhoOpened is filled from Judgment.WhoAssigned, not from any
                            ' WhoOpened column.
                            strWhoOpened = Trim(m_recSelect.Rows(i).Item("WhoAssigned").ToString)
                            strD_LAST_NAME = Trim(m_recSelect.Rows(i).Item("D_LAST_NAME").ToString)
                            strD_FIRST_NAME = Trim(m_recSelect.Rows(i).Item("D_FIRST_NAME").ToString)
                            strD_ADDRESS = Trim(m_recSelect.Rows(i).Item("D_ADDRESS").ToString)
                            strD_CITY = Trim(m_recSelect.Rows(i).Item("D_CITY").ToString)
                            strD_STATE = Trim(m_recSelect.Rows(i).Item("D_State").ToString)
                            strD_ZIP = Trim(m_recSelect.Rows(i).Item("D_Zip").ToString)
                            strD_Phone1 = Trim(m_recSelect.Rows(i).Item("D_Phone1").ToString)
                            strD_Phone2 = Trim(m_recSelect.Rows(i).Item("D_Phone2").ToString)
                            strD_EMAIL = Trim(m_recSelect.Rows(i).Item("D_EMAIL").ToString)
                            strRemarks = Trim(m_recSelect.Rows(i).Item("Remarks").ToString)
                            strSilver = Trim(m_recSelect.Rows(i).Item("Settlement").ToString)
                            strUser9 = Trim(m_recSelect.Rows(i).Item("User9").ToString)
                            strUser10 = Trim(m_recSelect.Rows(i).Item("User10").ToString)
                            strLastResult = Trim(m_recSelect.Rows(i).Item("LastResult").ToString)
                            strRecNum = Trim(m_recSelect.Rows(i).Item("RecNum").ToString)
                            strD_SPOUSE_NAME = Trim(m_recSelect.Rows(i).Item("D_SPOUSE_NAME").ToString)
                            strCurrentPrincipal = Trim(m_recSelect.Rows(i).Item("CurrentPrincipal").ToString)
                            strCurrentRecoveryFees = Trim(m_recSelect.Rows(i).Item("CurrentRecoveryFees").ToString)
                            strCurrentOJCFees = Trim(m_recSelect.Rows(i).Item("CurrentOJCFees").ToString)
                            strCurrentCourtCosts = Trim(m_recSelect.Rows(i).Item("CurrentCourtCosts").ToString)
                            strCurrentBalance = Trim(m_recSelect.Rows(i).Item("CurrentBalance").ToString)
                            ' strNarrativeDocType holds CreditorsIDName and is written to the
                            ' COMPANY column of Contact1.
                            strNarrativeDocType = Trim(m_recSelect.Rows(i).Item("CreditorsIDName").ToString)
                            strJudgLastModified = Trim(m_recSelect.Rows(i).Item("JC_Agreement_Name").ToString)
                            strClientNotes = Trim(m_recSelect.Rows(i).Item("ClientNotes").ToString)

                            ' Default judgment to False
                            bytJudgment = False

                            ' Judgment is read as text, so only a value whose text is "True", in
                            ' any letter case, sets bytJudgment. Empty, NULL and anything else
                            ' leave it False.
                            strJudgmentTemp = Trim(m_recSelect.Rows(i).Item("Judgment").ToString)
                            If UCase(strJudgmentTemp) = "TRUE" Then
                                bytJudgment = True
                            End If
                            ' For an IdNumber starting with "RPS", the COMPANY value comes from
                            ' JC_Agreement_Name instead of CreditorsIDName.
                            If Trim(Microsoft.VisualBasic.Left(strIdNumber, 3)) = "RPS" Then
                                strNarrativeDocType =
                                strJudgLastModified
                            End If

                            ' Empty amounts become "$0.00" so that the CDec conversions below have
                            ' text to convert; CDec raises an error on an empty string.
                            If strCurrentPrincipal = "" Then
                                strCurrentPrincipal = "$0.00"
                            End If
                            If strCurrentRecoveryFees = "" Then
                                strCurrentRecoveryFees = "$0.00"
                            End If
                            If strCurrentOJCFees = "" Then
                                strCurrentOJCFees = "$0.00"
                            End If
                            If strCurrentCourtCosts = "" Then
                                strCurrentCourtCosts = "$0.00"
                            End If
                            If strCurrentBalance = "" Then
                                strCurrentBalance = "$0.00"
                            End If
                            strAwardDate =
                                Trim(m_recSelect.Rows(i).Item("AwardDate").ToString)
                            strSOLStartDate =
                                Trim(m_recSelect.Rows(i).Item("SOLStartDate").ToString)
                            ' An empty SOLStartDate takes the untrimmed AwardDate text; both are
                            ' trimmed further down.
                            If strSOLStartDate = "" Then
                                strSOLStartDate =
                                    strAwardDate
                            End If

                            ' SELECT FEE DUE AMOUNT
                            decWork =
                                CDec(strCurrentRecoveryFees) +
                                CDec(strCurrentOJCFees) + CDec(strCurrentCourtCosts)

                            ' FORMAT OUTPUT and GET TOTAL DUE
                            strCurrentFeeDue = FormatCurrency(decWork, -1,
TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            ' Total due is the balance minus the fee due and the principal. For
                            ' example, balance 500, principal 400, recovery fees 10, OJC fees 5
                            ' and court costs 2.50 give a fee due of 17.50. The total due is then
                            ' 500 - 17.50 - 400 = 82.50. strCurrentFeeDue is already currency text
                            ' and is converted back with CDec here.
                            decWork = CDec(strCurrentBalance) - CDec(strCurrentFeeDue) _
                            - CDec(strCurrentPrincipal)
                            ' Principal and balance are turned into currency text only after the
                            ' arithmetic above has used them as numbers. FormatCurrency with -1
                            ' uses the regional default number of decimal places.
                            strCurrentPrincipal =
                                FormatCurrency(strCurrentPrincipal, -1,
TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            strTotalDue = FormatCurrency(decWork, -1,
TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            strCurrentBalance = FormatCurrency(strCurrentBalance, -1,
TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                            ' convert 
                            If strSilver <> "1" Then
                                ' Settlement is treated as a percentage of the balance unless it
                                ' is exactly "1", and empty counts as 100 percent. For Settlement
                                ' "80" and a balance of $500.00, the result is 500 * 80 / 100 =
                                ' 400, stored as "$400.00".
                                If strSilver = "" Then
                                    strSilver = "100"
                                End If
                                decValue = CDec(strSilver)
                                ' strCurrentBalance was already formatted as currency text above,
                                ' so CDec converts that formatted text back to a number before the
                                ' percentage is applied.
                                decValue = CDec(strCurrentBalance) _
                                        * (decValue / 100)
                                strSilver = FormatCurrency(decValue, -1,
TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                            End If
                            ' A Settlement stored as exactly "1" bypasses the percentage
                            ' calculation and is written as the fixed text "$1.00".
                            If strSilver = "1" Then
                                strSilver = "$1.00"
                            End If

                            ' Text longer than 10 characters is cut at its first space, which
                            ' drops a time part that follows the date; shorter text is kept whole.
                            ' If a long value has no space, InStr returns 0 and Left with length 0
                            ' yields an empty string.
                            If Len(strAwardDate) > 10 Then
                                strAwardDate =
                                Trim(Microsoft.VisualBasic.Left(strAwardDate, InStr(strAwardDate, " ")))
                            End If
                            ' This second fallback only changes anything when AwardDate was empty
                            ' too, because the earlier fallback already copied AwardDate into any
                            ' empty SOLStartDate.
                            If strSOLStartDate = "" Then
                                strSOLStartDate =
                                strAwardDate
                            End If
                            ' SOLStartDate gets the same cut at the first space. This also covers
                            ' a value copied from AwardDate before AwardDate itself was trimmed.
                            If Len(strSOLStartDate) > 10 Then
                                strSOLStartDate =
                                Trim(Microsoft.VisualBasic.Left(strSOLStartDate, InStr(strSOLStartDate, " ")))
                            End If

                            ' RE SET record status flags
                            If strRecNum = "" Then
                                ' A debtor with an empty RecNum is written to Contact1 with RecNum
                                ' "1".
                                strRecNum = "1"
                            End If


                            ' NULLIFY ALL APOSTROPHES (I-NABLERS)
                            strWork = strD_LAST_NAME
                            ' Apostrophes in each text field are doubled character by character,
                            ' so the value can sit inside the single-quoted literals of the
                            ' Contact1 INSERT; "O'Neil" becomes "O''Neil". Fields without an
                            ' apostrophe skip the loop and stay unchanged. Each loop does the same
                            ' work as the Replace calls used elsewhere in this method.
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    ' Every character is appended once, and an apostrophe has
                                    ' already been appended a second time just before it.
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_LAST_NAME = strDoubleApostrophe
                            End If
                            ' The first name is doubled the same way and also feeds the combined
                            ' CONTACT name built later.
                            strWork = strD_FIRST_NAME
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_FIRST_NAME = strDoubleApostrophe
                            End If
                            ' Address, city, state and zip each get the same apostrophe doubling
                            ' before being inserted without further escaping.
                            strWork = strD_ADDRESS
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_ADDRESS = strDoubleApostrophe
                            End If
                            strWork = strD_CITY
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_CITY = strDoubleApostrophe
                            End If
                            strWork = strD_STATE
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_STATE = strDoubleApostrophe
                            End If
                            strWork = strD_ZIP
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_ZIP = strDoubleApostrophe
                            End If
                            ' Phone 1 is doubled first and then stripped of formatting characters
                            ' in the next block, so both passes work on the same value in turn.
                            strWork = strD_Phone1
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_Phone1 = strDoubleApostrophe
                            End If
                            strWork = strD_Phone1
                            ' The second pass removes '-', ' ', '(' and ')' and keeps every other
                            ' character, so "(12) 34-5" becomes "12345". It runs only when at
                            ' least one of those four characters is present; digits and other
                            ' symbols, including doubled apostrophes, are kept.
                            If InStr(strWork, "-") > 0 Or
InStr(strWork, " ") > 0 Or InStr(strWork, "(") > 0 Or
InStr(strWork, ")") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    ' The flag is reset for each character, so one dropped
                                    ' character does not affect the next.
                                    shoOk4Date = 0
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "-" Then
                                        shoOk4Date = 1
                                    End If
                                    If strTestLetter = " " Then
                                        shoOk4Date = 1
                                    End If
                                    If strTestLetter = "(" Then
                                        shoOk4Date = 1
                                    End If
                                    If strTestLetter = ")" Then
                                        shoOk4Date = 1
                                    End If
                                    If shoOk4Date = 0 Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & strTestLetter
                                    End If
                                    j += 1
                                Loop
                                strD_Phone1 = strDoubleApostrophe
                            End If
                            ' Phone 2 goes through the same two passes as phone 1: apostrophe
                            ' doubling, then removal of dashes, spaces and parentheses.
                            strWork = strD_Phone2
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_Phone2 = strDoubleApostrophe
                            End If
                            strWork = strD_Phone2
                            If InStr(strWork, "-") > 0 Or
InStr(strWork, " ") > 0 Or InStr(strWork, "(") > 0 Or
InStr(strWork, ")") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    shoOk4Date = 0
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "-" Then
                                        shoOk4Date = 1
                                    End If
                                    If strTestLetter = " " Then
                                        shoOk4Date = 1
                                    End If
                                    If strTestLetter = "(" Then
                                        shoOk4Date = 1
                                    End If
                                    If strTestLetter = ")" Then
                                        shoOk4Date = 1
                                    End If
                                    If shoOk4Date = 0 Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & strTestLetter
                                    End If
                                    j += 1
                                Loop
                                strD_Phone2 = strDoubleApostrophe
                            End If
                            ' The e-mail address is doubled the same way before it goes into the
                            ' Email column.
                            strWork = strD_EMAIL
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_EMAIL = strDoubleApostrophe
                            End If
                            ' Remarks is doubled once here and then used twice in the INSERT, for
                            ' NOTES and again for AccountRemarks.
                            strWork = strRemarks
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strRemarks = strDoubleApostrophe
                            End If
                            ' User9 and User10 are copied from Debtors into the Contact1 columns
                            ' of the same names after doubling.
                            strWork = strUser9
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strUser9 = strDoubleApostrophe
                            End If
                            strWork = strUser10
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strUser10 = strDoubleApostrophe
                            End If
                            ' LastResult is doubled before it is copied into Contact1.LASTRESULT.
                            strWork = strLastResult
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strLastResult = strDoubleApostrophe
                            End If
                            ' The COMPANY value is doubled after the "RPS" substitution, so either
                            ' source ends up with its apostrophes doubled.
                            strWork = strNarrativeDocType
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strNarrativeDocType = strDoubleApostrophe
                            End If
                            ' The spouse name is doubled and later stored in USER7.
                            strWork = strD_SPOUSE_NAME
                            If InStr(strWork, "'") > 0 Then
                                strDoubleApostrophe = ""
                                j = 1
                                Do Until j > Len(strWork)
                                    strTestLetter = Mid(strWork, j, 1)
                                    If strTestLetter = "'" Then
                                        strDoubleApostrophe _
                                    = strDoubleApostrophe & "'"
                                    End If
                                    strDoubleApostrophe _
                                = strDoubleApostrophe & strTestLetter
                                    j += 1
                                Loop
                                strD_SPOUSE_NAME = strDoubleApostrophe
                            End If
                            ' The column list and the VALUES list must keep the same order and
                            ' count. USER1 to USER4 receive principal, total due, fee due and
                            ' balance; USER5 and USER6 receive the award and SOL start dates;
                            ' USER7 receives the spouse name; and USER8 receives the settlement
                            ' value.
                            strSQL = "INSERT INTO Contact1 ("
                            strSQL = strSQL & "ACCOUNTNO, COMPANY, FIRSTNAME, LASTNAME,"
                            strSQL = strSQL & " CONTACT, PHONE1, ADDRESS1, CITY, STATE, ZIP,"
                            strSQL = strSQL & " NOTES, USER1, USER2, USER3, USER4, USER5,"
                            strSQL = strSQL & " USER6, USER7, USER8, USER9, USER10, PHONE2,"
                            strSQL = strSQL & " LASTRESULT, RECNUM, IdNumber, Email, LastPop"
                            ' This branch runs only with m_shoPowerDialer = 1, so the IsJudgment,
                            ' AccountRemarks and ClientNotes columns are always included here.
                            ' Their values are added by the matching check near the end of the
                            ' VALUES list.
                            If m_shoPowerDialer = 1 Then
                                strSQL = strSQL & ", IsJudgment, AccountRemarks, ClientNotes"
                            End If
                            strSQL = strSQL & ", strDatabase, OnlineID"
                            strSQL = strSQL & ") VALUES ("
                            strSQL = strSQL & "'" & Replace(strAccountNumber, "'", "''") & "', "
                            ' COMPANY receives CreditorsIDName, or JC_Agreement_Name for "RPS"
                            ' debtors, with its apostrophes already doubled.
                            strSQL = strSQL & "'" & strNarrativeDocType & "', "
                            strSQL = strSQL & "'" & strD_FIRST_NAME & "', "
                            strSQL = strSQL & "'" & strD_LAST_NAME & "',"
                            ' CONTACT combines first and last name with a space and is cut to 50
                            ' characters. A 60-character combination keeps only its first 50.
                            strName = strD_FIRST_NAME & " " & strD_LAST_NAME
                            If Len(strName) > 50 Then
                                strName = Microsoft.VisualBasic.Left(strName, 50)
                            End If
                            strSQL = strSQL & "'" & strName & "', "
                            ' These text values were already doubled above, so they are inserted
                            ' as they stand. The account number, the award and SOL dates, RecNum,
                            ' IdNumber and OnlineID go through Replace inline instead.
                            strSQL = strSQL & "'" & strD_Phone1 & "', "
                            strSQL = strSQL & "'" & strD_ADDRESS & "', "
                            strSQL = strSQL & "'" & strD_CITY & "', "
                            strSQL = strSQL & "'" & strD_STATE & "', "
                            strSQL = strSQL & "'" & strD_ZIP & "', "
                            strSQL = strSQL & "'" & strRemarks & "', "
                            strSQL = strSQL & "'" & strCurrentPrincipal & "', "
                            strSQL = strSQL & "'" & strTotalDue & "', "
                            strSQL = strSQL & "'" & strCurrentFeeDue & "', "
                            strSQL = strSQL & "'" & strCurrentBalance & "', "
                            strSQL = strSQL & "'" & Replace(strAwardDate, "'", "''") & "', "
                            strSQL = strSQL & "'" & Replace(strSOLStartDate, "'", "''") & "', "
                            strSQL = strSQL & "'" & strD_SPOUSE_NAME & "', "
                            strSQL = strSQL & "'" & strSilver & "', "
                            strSQL = strSQL & "'" & strUser9 & "', "
                            strSQL = strSQL & "'" & strUser10 & "', "
                            strSQL = strSQL & "'" & strD_Phone2 & "', "
                            strSQL = strSQL & "'" & strLastResult & "', "
                            strSQL = strSQL & "'" & Replace(strRecNum, "'", "''") & "', "
                            strSQL = strSQL & "'" & Replace(strIdNumber, "'", "''") & "', "
                            strSQL = strSQL & "'" & strD_EMAIL & "', "
                            ' LastPop receives today's date. On the next power-dialer build, this
                            ' value decides how many days the save prompt reports.
                            strSQL = strSQL & "'" & Today & "', "
                            ' The Boolean is written unquoted as True or False, Remarks is reused
                            ' for AccountRemarks, and ClientNotes is escaped with Replace here
                            ' because no loop above handled it.
                            If m_shoPowerDialer = 1 Then strSQL = strSQL & bytJudgment & ", '" & strRemarks & "', '" & Replace(strClientNotes, "'", "''") & "', "
                            strSQL = strSQL & "'" & strDebtorSSN & "', "
                            strSQL = strSQL & "'" & Replace(strOnlineID, "'", "''") & "'"
                            strSQL = strSQL & ");"

                            ' EXECUTE COMMAND
                            If m_Connection6.State = ConnectionState.Closed Or
                                m_Connection6.State = ConnectionState.Broken Then
                                GetConnection6()
                            End If
                            m_command6.CommandText = strSQL
                            ' The Contact1 row is written on m_command6 without a retry; an error
                            ' here goes to the caller.
                            m_command6.ExecuteNonQuery()
                            ' CHECK TO SEE IF validation EMPLOYEE AND FOR MASTER USER

                            If p_shoMaster = 1 Then
                                ' The debtor row in Debtors is stamped with the current user in
                                ' WhoOpened, except that a master user (p_shoMaster = 1) writes an
                                ' empty value instead.
                                strSQL = "UPDATE Debtors SET WhoOpened = ''"
                            Else
                                strSQL = "UPDATE Debtors SET WhoOpened = '" & strUserID & "'"
                            End If
                            strSQL = strSQL _
                            & " WHERE IdNumber = '" _
                            & Replace(strIdNumber, "'", "''") & "'"
                            ' For databases 2 to 5 the update is limited to the account's OnlineID
                            ' and closed with a semicolon here. Database 1 gets its semicolon in
                            ' Case 1 below.
                            If shoDB > 1 Then
                                strSQL = strSQL _
                            & " AND OnlineID = '" _
                            & Replace(strOnlineID, "'", "''") _
                            & "';"
                            End If
                            ' EXECUTE COMMAND
                            Select Case shoDB
                                ' Database 1 writes WhoOpened on m_command and mirrors it onto
                                ' m_command1 when p_shoUseBK = 1, with no retry.
                                Case 1
                                    strSQL = strSQL + ";"
                                    If m_Connection.State = ConnectionState.Closed Or
                                        m_Connection.State = ConnectionState.Broken Then
                                        GetConnection()
                                    End If
                                    m_command.CommandText = strSQL
                                    m_command.ExecuteNonQuery()
                                    If p_shoUseBK = 1 Then
                                        If m_Connection1.State = ConnectionState.Closed Or
                                            m_Connection1.State = ConnectionState.Broken Then
                                            GetConnection1()
                                        End If
                                        m_command1.CommandText = strSQL
                                        m_command1.ExecuteNonQuery()
                                    End If
                                ' If this fails after the retry, the debtor's Contact1 row is
                                ' already inserted while Debtors.WhoOpened stays unchanged, and
                                ' the method stops.
                                Case 2
                                    If m_ConnectionDB2.State = ConnectionState.Closed Or
                                        m_ConnectionDB2.State = ConnectionState.Broken Then
                                        GetConnectionDB2()
                                    End If
                                    m_commandDB2.CommandText = strSQL
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex As Exception
                                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                            Sleep(p_shoTimer * 7)
                                            Try
                                                m_commandDB2.ExecuteNonQuery()
                                            Catch ex1 As Exception
                                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                              & "     " & ex1.Message & "   " & ex1.StackTrace _
                                 & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        Else
                                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If
                                    End Try
                                ' Database 3 stamps WhoOpened through m_commandDB3 under the same
                                ' retry-once rule.
                                Case 3
                                    If m_ConnectionDB3.State = ConnectionState.Closed Or
                                        m_ConnectionDB3.State = ConnectionState.Broken Then
                                        GetConnectionDB3()
                                    End If
                                    m_commandDB3.CommandText = strSQL
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex As Exception
                                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                            Sleep(p_shoTimer * 7)
                                            Try
                                                m_commandDB3.ExecuteNonQuery()
                                            Catch ex1 As Exception
                                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        Else
                                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If
                                    End Try
                                ' Database 4 stamps WhoOpened through m_commandDB4 under the same
                                ' retry-once rule.
                                Case 4
                                    If m_ConnectionDB4.State = ConnectionState.Closed Or
                                        m_ConnectionDB4.State = ConnectionState.Broken Then
                                        GetConnectionDB4()
                                    End If
                                    m_commandDB4.CommandText = strSQL
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex As Exception
                                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                            Sleep(p_shoTimer * 7)
                                            Try
                                                m_commandDB4.ExecuteNonQuery()
                                            Catch ex1 As Exception
                                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        Else
                                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If
                                    End Try
                                ' Database 5 stamps WhoOpened through m_commandDB5 under the same
                                ' retry-once rule.
                                Case 5
                                    If m_ConnectionDB5.State = ConnectionState.Closed Or
                                        m_ConnectionDB5.State = ConnectionState.Broken Then
                                        GetConnectionDB5()
                                    End If
                                    m_commandDB5.CommandText = strSQL
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex As Exception
                                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                            Sleep(p_shoTimer * 7)
                                            Try
                                                m_commandDB5.ExecuteNonQuery()
                                            Catch ex1 As Exception
                                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex1.Message & "   " & ex1.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        Else
                                            MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End If
                                    End Try
                            End Select
                            ' RPSyncLockID records each debtor placed in the power-dialer list
                            ' when online sync is on or a database above 1 is selected. The code
                            ' indexes with p_shoDataBase directly, which equals shoDB because
                            ' shoDB was copied from it at the start and never changed.
                            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                                strSQL = "INSERT INTO RPSyncLockID (IDNumber, OnlineID"
                                strSQL = strSQL & ") VALUES ("
                                strSQL = strSQL & "'" & Replace(strIdNumber, "'", "''") & "',"
                                strSQL = strSQL & " '" _
                        & p_strOnlineID(p_shoDataBase) _
                        & "'"
                                strSQL = strSQL & ");"
                                Select Case p_shoDataBase
                                    ' On database 1 the lock row is written on m_command, and also
                                    ' on m_command1 when p_shoUseBK = 1, without a retry.
                                    Case 1
                                        If m_Connection.State = ConnectionState.Closed Or
                                            m_Connection.State = ConnectionState.Broken Then
                                            GetConnection()
                                        End If
                                        m_command.CommandText = strSQL
                                        m_command.ExecuteNonQuery()
                                        If p_shoUseBK = 1 Then ' BACK UP SERVER
                                            If m_Connection1.State = ConnectionState.Closed Or
                                                m_Connection1.State = ConnectionState.Broken Then
                                                GetConnection1()
                                            End If
                                            m_command1.CommandText = strSQL
                                            m_command1.ExecuteNonQuery()
                                        End If
                                    ' If the retry fails here, the debtor already has its Contact1
                                    ' row and WhoOpened stamp but no RPSyncLockID row.
                                    Case 2
                                        If m_ConnectionDB2.State = ConnectionState.Closed Or
                                            m_ConnectionDB2.State = ConnectionState.Broken Then
                                            GetConnectionDB2()
                                        End If
                                        m_commandDB2.CommandText = strSQL
                                        Try
                                            m_commandDB2.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB2.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                                 & "     " & ex1.Message & "   " & ex1.StackTrace _
                                    & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    ' Database 3 writes the lock row with the same single retry.
                                    Case 3
                                        If m_ConnectionDB3.State = ConnectionState.Closed Or
                                            m_ConnectionDB3.State = ConnectionState.Broken Then
                                            GetConnectionDB3()
                                        End If
                                        m_commandDB3.CommandText = strSQL
                                        Try
                                            m_commandDB3.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB3.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                                 & "     " & ex1.Message & "   " & ex1.StackTrace _
                                    & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    ' Database 4 writes the lock row with the same single retry.
                                    Case 4
                                        If m_ConnectionDB4.State = ConnectionState.Closed Or
                                            m_ConnectionDB4.State = ConnectionState.Broken Then
                                            GetConnectionDB4()
                                        End If
                                        m_commandDB4.CommandText = strSQL
                                        Try
                                            m_commandDB4.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB4.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                                 & "     " & ex1.Message & "   " & ex1.StackTrace _
                                    & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    ' Database 5 writes the lock row with the same single retry.
                                    Case 5
                                        If m_ConnectionDB5.State = ConnectionState.Closed Or
                                            m_ConnectionDB5.State = ConnectionState.Broken Then
                                            GetConnectionDB5()
                                        End If
                                        m_commandDB5.CommandText = strSQL
                                        Try
                                            m_commandDB5.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB5.ExecuteNonQuery()
                                                Catch ex1 As Exception
                                                    MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                                 & "     " & ex1.Message & "   " & ex1.StackTrace _
                                    & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("DraraFen - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) _
                & "     " & ex.Message & "   " & ex.StackTrace _
                   & "     Please contact support at support@dialer-support.example. Send error message and what you were doing at the time of the error. You should now close and restart DraraFen.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                End Select
                            End If
                            ' This moves to the next debtor row of the same account. s advances to
                            ' the next account only after all of that account's debtor rows are
                            ' written.
                            i += 1
                        Loop
                    End If
                    s += 1
                Loop
            End If
        End If
        ' lngAccounts is 0 only when the account query returned no rows. The user is told, and the
        ' buttons disabled at the start come back.
        If lngAccounts = 0 Then
            MsgBox("You do not have any accounts to call for the criteria you selected! You may want to " _
          & "'reset' your accounts in the event that they all have been called!", MsgBoxStyle.Critical)
            ' The power-dialer and save buttons return only when m_shoHasDialer = 1, while the
            ' manual, exit and reset buttons always return. Panel3 is hidden afterwards.
            If m_shoHasDialer = 1 Then
                cmdPowerDialer.Enabled = True
                cmdSave.Enabled = True
            End If
            cmdManualDialer.Enabled = True
            cmdExit.Enabled = True
            cmdResetList.Enabled = True
            Panel3.Visible = False
        Else
            cmdManualDialer.Enabled = True
            ' In power-dialer mode every button comes back. MsgBox is modal, so this method does
            ' not return until the user presses OK; the message asks the user to wait until the
            ' campaign is finished.
            If m_shoPowerDialer = 1 Then
                cmdPowerDialer.Enabled = True
                cmdSave.Enabled = True
                cmdExit.Enabled = True
                cmdResetList.Enabled = True
                MsgBox("Start your Power Dialer now! Do not click OK until you are done with your power dialer campaign.      YOU MUST SAVE THE RESULTS FROM YOUR CAMPAIGN!")
            Else

                ' In manual mode no message is shown. m_shoWhereToGo is set to 1 and this form
                ' closes straight away.
                If m_shoPowerDialer = 0 Then
                    m_shoWhereToGo = 1
                    Me.Close()

                End If
            End If
        End If
    End Sub
End Class
