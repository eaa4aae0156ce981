Partial Public Class frmRPToDoList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the to-do lists for the selected database. On the first run (m_shoPopDone = 0) every
    ''' section is filled. Afterwards only the section named in p_strLastToDo is rebuilt, and that
    ''' section's view is reopened at the end. A failing step shows a message and returns, and most
    ''' such steps also close the form.
    ''' </summary>
    Private Sub PopulateLists()

        ' The wait cursor is set and messages are pumped before DisableButtons, so the cursor
        ' change shows at once. The cursor is set back to Default only near the very end of the
        ' method, after the view named in p_strLastToDo has been reopened. A run that returns
        ' early never reaches that reset.
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' Cleared before each run. The checks after every DoEvents call read it, and a handler
        ' that runs during DoEvents can set it to 1 to stop the run and close the form.
        m_shoCancel = 0
        ' DisableButtons is paired with EnableButtons near the end of the method. Every Exit Sub
        ' below returns before that call, so the buttons come back only on a run that reaches the
        ' end. That end is reached both by a full first pass and by a pass that rebuilds only the
        ' section named in p_strLastToDo.
        DisableButtons()
        System.Windows.Forms.Application.DoEvents()

        ' Row index for most section loops, running from 0 to Rows.Count - 1 of m_recSelect. The
        ' contracts-out section uses the Short l_intLoop instead.
        Dim l_intCount As Long
        ' Everything from the user filter onward reads this copy, so all lists and updates in the
        ' run target the same database.
        Dim l_shoCurrentDatabase As Short = p_shoDataBase

        ' Holds each statement while it is built. The same variable serves every query and update
        ' in turn, so a section must finish building and running its statement before the next
        ' section assigns to it. For databases 2 to 5 the text also makes a round trip through
        ' m_strSQL and OnlineSQL before it runs.
        Dim l_strSQL As String
        ' Holds the finished list line, the visible columns followed by the key tail, just before
        ' it is added to a list box.
        Dim l_strResult As String
        ' Scratch text for single column values read from a row. It is usually trimmed ToString
        ' output that is then compared with "TRUE", parsed with Val or CDate, or padded into a
        ' column.
        Dim l_strValue As String
        ' strHeader is shared by all sections and rebuilt on every listed row. Each section builds
        ' the same text on every row, so its heading label gets that text. A section whose query
        ' returns no rows never assigns its label, which then keeps the text from an earlier run.
        Dim strHeader As String = ""
        ' Holds the trimmed AccountNumber that becomes the key after the first "#" in the
        ' late-payment, exam, possible-exam, agreement and SOL lines.
        Dim l_strCaseNumber As String

        Dim l_strID As String                   'debtor id number
        Dim l_strLastName As String           'debtor last name
        Dim l_strFirstName As String          'debtor first name
        Dim l_strDOB As String                  'debtor's DOB
        Dim l_strCreditorName As String         'creditor name
        Dim l_strDebtorName As String           'debtor name
        Dim l_strExpireDate As String           'expire date
        Dim l_strDueDate As String              'due date
        Dim l_strDate As String                 'date
        Dim l_strPayDate As String              'Date of last payment
        ' In the late-payments loop this holds the parsed LastDueDate, or today when that column
        ' is empty. It is also the value shown in the Due Date column.
        Dim l_dtmTodayDate As DateTime          'day after due date for payment
        ' In the late-payments loop this holds LastDate2 as trimmed text. It is compared as text
        ' with LastPaymentDate.
        Dim l_strDueTodayDate As String         'date of last due date orig amount
        Dim l_strCurAddress As String           'current address
        Dim l_strCurCity As String              'current address city
        Dim l_strCurState As String             'current address state
        Dim l_strCurZip As String               'current address zip
        Dim l_strCurrentMailName As String      'current mail name
        ' Holds the plain county of the current row in the possible-exam loop. When a new group
        ' starts it then briefly holds the heading line built from that county.
        Dim l_strCounty As String
        ' County of the last heading written to the possible-exam list. A row whose county differs
        ' from it starts a new group.
        Dim l_strCountyOld As String
        Dim l_strAddressDate As String
        Dim l_strAddressVerifiedDate As String
        Dim l_dtmAddressDate As DateTime        'current Address Date 
        Dim l_dtmAddressVerifiedDate As DateTime 'current Address Verified Date
        Dim l_strAssignedTo As String
        ' In the verify-addresses loop this holds the whole days from the address date to today.
        Dim l_lngDaysSinceGarn As Long
        ' In the verify-addresses loop this holds the whole days from the address-verified date to
        ' today.
        Dim l_lngDaysInYear As Long
        ' Set to 1 when any of address, city, state or zip is empty for the current verify row. It
        ' is reset to 0 for each row.
        Dim l_lngVerifyCheck As Long
        ' Set to 1 when the current verify row has its Judgment or Collection flag set. It is
        ' reset to 0 for each row.
        Dim l_shoVerifyJudgment As Short
        ' Rows affected by the LetterTable update, as returned by ExecuteNonQuery. It stays at the
        ' Long default of 0 when printing is not scheduled for this database.
        Dim l_lngDidChange As Long
        ' Holds Agreement_Expires in the expiring-agreements loop and SOLDate in the expiring-SOL
        ' loop. The Date below holds its parsed value in both loops.
        Dim l_strAgreementExpire As String
        Dim l_dtmAgreementExpire As Date
        ' Every section that reads this variable fills it with WhoAssigned and shows it as the
        ' user column.
        Dim l_strAccountStatus As String
        ' The type label for the expiring-agreement and SOL lines. It is rebuilt from empty on
        ' each row, so one row's type never carries into the next.
        Dim l_strAccountType As String
        ' Holds today's short-date text. It is written into Judgment and Debtors so the expiring
        ' queries can compare against a stored CurrentDate column.
        Dim l_strCurrentDate As String
        ' LastWorked as trimmed text in the contracts-out loop. The Date below holds its parsed
        ' value or the 1/1/1900 placeholder.
        Dim l_strLastWorkedDate As String
        Dim l_dtmLastWorkedDate As Date

        ' 1 restricts every list to one user's WhoAssigned accounts, and 0 shows all users.
        Dim l_shoFilter As Short = 0
        ' Starts at 0 and receives the due-letter count only when printing is scheduled. As a
        ' Short it holds counts up to 32767.
        Dim l_shoNeedToPrint As Short

        ' With 0, each section below clears its list box before refilling. It is set to 1 only
        ' after all sections finish.
        m_shoListClear = 0   'clears list boxes
        ' Value must stay within 0 to m_shoBarMax or the ProgressBar throws, so the counter below
        ' wraps to 0 instead of growing past the maximum.
        ProgressBar1.Maximum = m_shoBarMax
        ' With Minimum 0 and Value 0 the bar starts empty. m_shoStatusBar mirrors Value for the
        ' whole run, and every stage and every fetched row advances both by one.
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        m_shoStatusBar = 0
        ' Panel3 is made visible at the start of every run, and nothing in this method hides it
        ' again.
        Panel3.Visible = True
        System.Windows.Forms.Application.DoEvents()
        ' First cancel check. Nothing has been deleted or updated yet, so closing here leaves the
        ' database as it was.
        If m_shoCancel = 1 Then
            Me.Close()
            Exit Sub
        End If
        ' Reads the four preference values that later queries depend on: the address-age limit,
        ' the SOL and agreement windows in days, and the flag that drops dead-end and SSI debtors
        ' from the verify list. These values must be loaded before those sections build their SQL,
        ' because each one is pasted into the statement text.
        l_strSQL = "SELECT VerifyDays, ExpiringAgreement, ExpiringSOL,"
        l_strSQL = l_strSQL & " DontVerify FROM PreferencesOther"
        ' Databases 2 to 5 share tables scoped by OnlineID, and their statement ends here with its
        ' semicolon. Database 1 has no OnlineID filter and gets its semicolon in the Case below.
        If p_shoDataBase > 1 Then
            ' p_strOnlineID is indexed by database number, and its value is pasted into the
            ' statement as a quoted literal.
            l_strSQL = l_strSQL & " WHERE OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If

        ' Each case reopens its own connection only when it is Closed or Broken, then wraps it in
        ' a new adapter for this statement. A database number outside 1 to 5 matches the empty
        ' Case Else. That case builds no adapter, so the Fill below uses whichever adapter
        ' m_daDataAdapter already holds.
        Select Case p_shoDataBase
            Case 1
                ' Database 1 ends the statement with a bare semicolon, so it reads the table with
                ' no WHERE.
                l_strSQL = l_strSQL & ";"
                'open recordset.
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
            Case 2
                'open recordset.
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
            Case 3
                'open recordset.
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
            Case 4
                'open recordset.
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
            Case 5
                'open recordset.
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
            Case Else
        End Select
        ' m_recSelect is shared by every section. Fill appends to the rows already there, so the
        ' table is cleared before each query.
        m_recSelect.Clear()
        ' m_recSelect is a DataTable, as its Rows and Clear members show. Clear removes rows only,
        ' so columns added by an earlier Fill stay in the table. Each section reads just the
        ' columns it selected, and it reads them by name.
        m_daDataAdapter.Fill(m_recSelect)
        ' With no preferences row the m_ values keep what they held before this run.
        If m_recSelect.Rows.Count > 0 Then
            Try
                ' Only the first preference row is read. For databases 2 to 5 the WHERE limits the
                ' rows to the current OnlineID, while database 1 reads the first row of the whole
                ' table.
                l_strValue = Trim(m_recSelect.Rows(0).Item("VerifyDays").ToString)
                ' Val reads the leading number and gives 0 for empty text, so "" gives 0 and "45"
                ' gives 45. With VerifyDays 0 every complete address passes the age check below.
                m_lngVerifyDays = Val(l_strValue)

                l_strValue = Trim(m_recSelect.Rows(0).Item("ExpiringSOL").ToString)
                ' Number of days before SOLDate at which an account enters the expiring-SOL list.
                ' Val gives 0 for empty text, and then rows appear only from the SOL date on.
                m_lngExpiringSOL = Val(l_strValue)

                l_strValue = Trim(m_recSelect.Rows(0).Item("ExpiringAgreement").ToString)
                ' Number of days before Agreement_Expires used by the expiring-agreements window.
                ' It is read the same way, so "30" gives 30 and "" gives 0.
                m_lngExpiringAgreement = Val(l_strValue)

                l_strValue = Trim(m_recSelect.Rows(0).Item("DontVerify").ToString)
                ' The Boolean column comes back through ToString as "True" or "False", so the
                ' check compares the upper-cased text.
                If UCase(l_strValue) = "TRUE" Then
                    ' Only a true value changes the field here. With "False" or an empty value the
                    ' field keeps whatever it already held. The field is read by the
                    ' verify-addresses query further down.
                    m_shoDontVerify = 1
                End If
            Catch ex As Exception
                ' Any failure while reading or converting these values ends the run. The message
                ' is shown and the form closes before any data is changed.
                MsgBox("Error getting Preferences Other")
                Me.Close()
                Exit Sub
            End Try
        End If
        ' One step per stage and per row. For example, with m_shoBarMax 100 the 101st step resets
        ' the bar to 0 and it starts filling again.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ' Refresh repaints the bar at once. The DoEvents that follows then handles pending input,
        ' including a click that sets m_shoCancel.
        ProgressBar1.Refresh()
        System.Windows.Forms.Application.DoEvents()
        ' A cancel at this point still changes nothing in the database. The preference values have
        ' only been loaded into fields.
        If m_shoCancel = 1 Then
            Me.Close()
            Exit Sub
        End If
        ' Own accounts are the default. An admin who ticks chkAdmin sees all accounts. A name
        ' picked in lstWhoAssigned overrides both, admins included.
        l_shoFilter = 1
        ' User IDs and admin flags are kept per database number, so the same login can be an admin
        ' in one database and not in another.
        l_strAssignedTo = p_strUserID(l_shoCurrentDatabase)
        ' Both conditions are needed. A non-admin who ticks chkAdmin still gets the own-accounts
        ' filter, and an admin with the box clear sees only their own accounts.
        If chkAdmin.Checked = True And p_shoIsAdmin(l_shoCurrentDatabase) = 1 Then
            l_shoFilter = 0
        End If
        ' lstWhoAssigned takes part only when m_blnWhoAssigned is True and the control shows some
        ' text. Its trimmed text then replaces the logged-in user in every WHERE on WhoAssigned
        ' for the rest of the run, and it reaches PopReviewWip and PopGarnishment through
        ' m_strWhoAccount.
        If m_blnWhoAssigned = True And lstWhoAssigned.Text > "" Then
            l_shoFilter = 1
            l_strAssignedTo = Trim(lstWhoAssigned.Text)
        End If
        If chkSeeIndy.Checked = False Then    'user wanted to see their own records
            'code no longer used, was for seeing your own debtors work on a court you
        End If

        Try
            ' Review is emptied on the m_ConnectionW connection on every run, before PopReviewWip
            ' is called further down.
            l_strSQL = "DELETE Review.* FROM Review;"

            'open recordset.
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                ' m_ConnectionW is checked and reopened the same way as the per-database
                ' connections. This delete always runs on it, whatever p_shoDataBase is.
                GetConnectionW()
            End If
            m_commandW.CommandText = l_strSQL
            ' The whole Review table is emptied, with no OnlineID or user condition.
            m_commandW.ExecuteNonQuery()

        Catch ex As Exception
            ' A failed delete closes the form before any date is written.
            MsgBox("Error Deleting Review.")
            Me.Close()
            Exit Sub
        End Try
        Try
            ' Today converts to a short-date string in the current culture. The same text is
            ' written to Judgment and Debtors and is what the expiring-agreement and SOL queries
            ' compare against, so these updates must run before those queries.
            l_strCurrentDate = Today

            ' The user filter is not applied here. Database 1 sets CurrentDate on every Judgment
            ' row, and databases 2 to 5 set it on every row of their OnlineID. Accounts of any
            ' user therefore carry today's text when the expiring queries later compare against
            ' it.
            l_strSQL = "UPDATE Judgment SET CurrentDate = '" & l_strCurrentDate & "'"
            If l_shoCurrentDatabase > 1 Then
                l_strSQL = l_strSQL & " WHERE OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "';"
            End If

            Select Case l_shoCurrentDatabase
                Case 1
                    l_strSQL = l_strSQL & ";"
                    'Sets the current date to today
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = l_strSQL
                    ' Database 1 runs without the retry used for databases 2 to 5. An error here
                    ' goes to the outer Catch, which shows a short message and closes the form.
                    m_command.ExecuteNonQuery()
                    ' When p_shoUseBK is 1, the same database 1 statement is also run on
                    ' m_Connection1.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = l_strSQL
                        ' The backup statement runs only after the main update has succeeded. A
                        ' failure on it also reaches the outer Catch and closes the form, with the
                        ' main database already updated.
                        m_command1.ExecuteNonQuery()
                    End If
                Case 2
                    'Sets the current date to today
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    ' CommandText is set before the Try so the retry below can run the exact same
                    ' statement again without rebuilding it.
                    m_commandDB2.CommandText = l_strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Only these three message texts trigger a retry. The code waits
                        ' p_shoTimer * 7 milliseconds, e.g. 3500 ms when p_shoTimer is 500, then
                        ' runs the same command once more. Matching is on the English text of the
                        ' message. Any other error, or a second failure, shows the details and
                        ' returns with the form still open.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                              InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                              InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' Sleep runs on the UI thread, so the form neither repaints nor
                            ' responds during the wait.
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                'Sets the current date to today
                                m_commandDB2.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                ' This Exit Sub skips Me.Close, EnableButtons and the cursor
                                ' reset, and m_shoPopDone keeps its value. The form stays open
                                ' with its buttons still disabled.
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                            ' A first failure with any other message comes straight to this branch
                            ' without waiting or retrying.
                            Exit Sub
                        End If
                    End Try
                Case 3
                    'Sets the current date to today
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = l_strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Same single retry on the listed message texts as for database 2.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                              InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                              InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                'Sets the current date to today
                                m_commandDB3.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    'Sets the current date to today
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = l_strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Same single retry on the listed message texts as for database 2.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                              InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                              InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                'Sets the current date to today
                                m_commandDB4.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    'Sets the current date to today
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = l_strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Same single retry on the listed message texts as for database 2.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                              InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                              InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                'Sets the current date to today
                                m_commandDB5.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Any other database number runs no update, and the run continues to the next
                ' stage.
                Case Else
            End Select
        Catch ex As Exception
            ' Reached by exceptions raised outside the inner Try blocks, such as a failure in the
            ' database 1 update or its backup copy. Unlike the retry paths for databases 2 to 5,
            ' this path closes the form.
            MsgBox("Error updating current date for judgment table")
            Me.Close()
            Exit Sub
        End Try
        ' Second progress step, taken once the Judgment dates are written.
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then
            m_shoStatusBar = 0
        End If
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Application.DoEvents()
        ' A cancel from here on leaves Review already emptied and CurrentDate already written to
        ' Judgment.
        If m_shoCancel = 1 Then
            Me.Close()
            Exit Sub
        End If
        'debtor table

        Try
            If l_shoCurrentDatabase = 1 Then
                ' When the verify-addresses section runs in this pass, every debtor on an account
                ' in scope gets NeedVerify reset to FALSE here. Only that section sets it back to
                ' TRUE, one debtor at a time.
                ' Database 1 uses the UPDATE ... INNER JOIN ... SET form, and databases 2 to 5 use
                ' UPDATE ... SET ... FROM ... JOIN.
                l_strSQL = "UPDATE Debtors INNER JOIN"
                ' The join limits the update to debtors that DebtorIndex links to a Judgment row.
                ' That link is what lets the WhoAssigned filter on Judgment apply to Debtors.
                l_strSQL = l_strSQL & " (DebtorIndex INNER JOIN Judgment ON"
                l_strSQL = l_strSQL & " (Judgment.OnlineID = DebtorIndex.OnlineID)"
                l_strSQL = l_strSQL & " AND (DebtorIndex.AccountNumber = Judgment.AccountNumber))"
                l_strSQL = l_strSQL & " ON (Debtors.OnlineID = DebtorIndex.OnlineID)"
                l_strSQL = l_strSQL & " AND (Debtors.IDNumber = DebtorIndex.IDNumber)"
                ' Debtors receive the same CurrentDate text as Judgment, taken from the single
                ' value captured before both updates.
                l_strSQL = l_strSQL & " SET Debtors.CurrentDate = '" & l_strCurrentDate & "'"
                ' On a later run that rebuilds some other section, NeedVerify keeps the values the
                ' last verify pass left.
                If m_shoPopDone = 0 Or p_strLastToDo = "verifyaddresses" Then
                    l_strSQL = l_strSQL & ", Debtors.NeedVerify = FALSE"
                End If
                ' Database 1 gets no OnlineID condition. Its joins only require matching OnlineID
                ' values among the three tables.
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " WHERE Judgment.WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                End If
                ' The database 1 statement ends with its semicolon here, so its Case below adds
                ' none. The other database 1 paths in this method add it in the Case instead.
                l_strSQL = l_strSQL & ";"
            Else
                ' Databases 2 to 5 always carry the judgment.OnlineID condition, with or without
                ' the user condition, so the update stays within the current OnlineID.
                l_strSQL = "UPDATE Debtors"
                l_strSQL = l_strSQL & " SET Debtors.CurrentDate = '" & l_strCurrentDate & "'"
                If m_shoPopDone = 0 Or p_strLastToDo = "verifyaddresses" Then
                    l_strSQL = l_strSQL & ", Debtors.NeedVerify = FALSE"
                End If
                l_strSQL = l_strSQL & " FROM Debtors"
                l_strSQL = l_strSQL & " JOIN DebtorIndex ON ((Debtors.OnlineID = DebtorIndex.OnlineID)"
                l_strSQL = l_strSQL & " AND (Debtors.IDNumber = DebtorIndex.IDNumber))"
                l_strSQL = l_strSQL & " JOIN Judgment ON ((DebtorIndex.OnlineID = Judgment.OnlineID)"
                l_strSQL = l_strSQL & " AND (DebtorIndex.AccountNumber = Judgment.AccountNumber))"
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " WHERE Judgment.WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                    l_strSQL = l_strSQL & " AND judgment.OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "';"
                Else
                    l_strSQL = l_strSQL & " WHERE judgment.OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "';"
                End If
            End If
            'open recordset.
            If l_shoCurrentDatabase > 1 Then
                ' OnlineSQL takes its input and gives its result through m_strSQL, so the text is
                ' copied in before the call and back out after it.
                m_strSQL = l_strSQL
                OnlineSQL()
                l_strSQL = m_strSQL
            End If
            Select Case l_shoCurrentDatabase
                Case 1
                    'set the current date to today
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = l_strSQL
                    ' As with the Judgment update, database 1 has no retry. A failure goes to the
                    ' Catch at the end of this block, which closes the form.
                    m_command.ExecuteNonQuery()
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = l_strSQL
                        m_command1.ExecuteNonQuery()
                    End If
                Case 2
                    'set the current date to today
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = l_strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Same single retry on the listed message texts, with the same wait.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                              InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                              InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                'set the current date to today
                                m_commandDB2.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 3
                    'set the current date to today
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = l_strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                              InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                              InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                'set the current date to today
                                m_commandDB3.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    'set the current date to today
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = l_strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                              InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                              InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                'set the current date to today
                                m_commandDB4.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    'set the current date to today
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = l_strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                              InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                              InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                'set the current date to today
                                m_commandDB5.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case Else
            End Select
        Catch ex As Exception
            ' A failure here leaves Judgment already dated and Review already emptied.
            MsgBox("Error setting current date for debtors")
            Me.Close()
            Exit Sub
        End Try

        'lstLatePayments
        If m_shoPopDone = 0 Or p_strLastToDo = "latepayments" Then      'populate just 1 section
            If m_shoListClear = 0 Then
                ' The list is cleared before the query runs, so a failed query leaves it empty
                ' when the form closes.
                lstLatePayments.Items.Clear()
            End If
            Try
                ' Pulls each account's letter record with its agreement names, payment dates and
                ' assignee. DebtorLetters supplies the fields, and the join to Judgment supplies
                ' WhoAssigned for both the user column and the filter.
                l_strSQL = "SELECT DebtorLetters.AccountNumber,"
                l_strSQL = l_strSQL & " DebtorLetters.JCAgreementName,"
                l_strSQL = l_strSQL & " DebtorLetters.JDAgreementName,"
                l_strSQL = l_strSQL & " DebtorLetters.LastPaymentDate,"
                l_strSQL = l_strSQL & " DebtorLetters.LastDate2,"
                l_strSQL = l_strSQL & " DebtorLetters.LastDueDate,"
                l_strSQL = l_strSQL & " Judgment.WhoAssigned"
                l_strSQL = l_strSQL & " FROM DebtorLetters INNER JOIN Judgment ON"
                l_strSQL = l_strSQL & " (Judgment.OnlineID = DebtorLetters.OnlineID) AND"
                l_strSQL = l_strSQL & " (DebtorLetters.AccountNumber = Judgment.AccountNumber)"
                ' Lists only rows where Letter12 is the one letter flag set, with Letter1 to
                ' Letter11 false or null, and MMInsert is empty or null.
                l_strSQL = l_strSQL & " WHERE (DebtorLetters.Letter1 = False OR DebtorLetters.Letter1 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter2 = False OR DebtorLetters.Letter2 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter3 = False OR DebtorLetters.Letter3 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter4 = False OR DebtorLetters.Letter4 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter5 = False OR DebtorLetters.Letter5 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter6 = False OR DebtorLetters.Letter6 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter7 = False OR DebtorLetters.Letter7 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter8 = False OR DebtorLetters.Letter8 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter9 = False OR DebtorLetters.Letter9 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter10 = False OR DebtorLetters.Letter10 IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorLetters.Letter11 = False OR DebtorLetters.Letter11 IS NULL)"
                l_strSQL = l_strSQL & " AND DebtorLetters.Letter12 = TRUE"
                l_strSQL = l_strSQL & " AND (DebtorLetters.MMInsert = '' OR DebtorLetters.MMInsert IS NULL)"
                ' The assignee is quoted with embedded apostrophes doubled. For example, ab'c is
                ' sent as 'ab''c', which keeps the literal intact.
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " AND Judgment.WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                End If
                ' For databases 2 to 5 the OnlineID condition and the closing semicolon are added,
                ' and the statement then goes through OnlineSQL. Database 1 gets its semicolon in
                ' the Case below instead.
                If l_shoCurrentDatabase > 1 Then
                    l_strSQL = l_strSQL & " AND judgment.OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "';"
                    m_strSQL = l_strSQL
                    OnlineSQL()
                    l_strSQL = m_strSQL
                End If
                Select Case l_shoCurrentDatabase
                    Case 1
                        l_strSQL = l_strSQL & ";"
                        'open recordset.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                    Case 2
                        'open recordset.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                    Case 3
                        'open recordset.
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                    Case 4
                        'open recordset.
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                    Case 5
                        'open recordset.
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    Case Else
                End Select

                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                ' The Try covers building the statement, opening the connection and Fill. If any
                ' of these fails, the run ends and the form closes.
                MsgBox("Error populating late payments")
                Me.Close()
                Exit Sub
            End Try
            ' With no rows the loop and the heading update are skipped. The list stays empty after
            ' the clear above, and lblLatePaymentsHead keeps its earlier text.
            If m_recSelect.Rows.Count > 0 Then
                Try
                    For l_intCount = 0 To m_recSelect.Rows.Count - 1
                        m_shoStatusBar = m_shoStatusBar + 1
                        If m_shoStatusBar > m_shoBarMax Then
                            m_shoStatusBar = 0
                        End If
                        ProgressBar1.Value = m_shoStatusBar
                        ProgressBar1.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        ' A cancel partway through leaves the rows added so far in the list box
                        ' before the form closes.
                        If m_shoCancel = 1 Then
                            Me.Close()
                            Exit Sub
                        End If

                        ' The key written after the first "#" is this trimmed AccountNumber, so it
                        ' matches the stored value without surrounding spaces.
                        l_strCaseNumber = Trim(m_recSelect.Rows(l_intCount).Item("AccountNumber").ToString)
                        ' l_strAccountStatus holds WhoAssigned here and is shown under the "User"
                        ' heading.
                        l_strAccountStatus = Trim(m_recSelect.Rows(l_intCount).Item("WhoAssigned").ToString)
                        l_strCreditorName = Trim(m_recSelect.Rows(l_intCount).Item("JCAgreementName").ToString)
                        l_strDebtorName = Trim(m_recSelect.Rows(l_intCount).Item("JDAgreementName").ToString)
                        ' Both payment dates are kept as text, and the past-due test compares them
                        ' as strings. Two values for the same day match only when their ToString
                        ' text is identical.
                        l_strPayDate = Trim(m_recSelect.Rows(l_intCount).Item("LastPaymentDate").ToString)
                        l_strDueTodayDate = Trim(m_recSelect.Rows(l_intCount).Item("LastDate2").ToString)
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("LastDueDate").ToString)
                        ' With no LastDueDate the date stays at today, which is not earlier than
                        ' today, so the row is never listed.
                        l_dtmTodayDate = CDate(Today)
                        If l_strValue > "" Then
                            ' CDate parses the column's ToString text in the current culture, the
                            ' same culture that produced it. A value that is not a date throws,
                            ' and the Catch below closes the form.
                            l_dtmTodayDate = CDate(l_strValue)
                        End If
                        ' Listed only when the due date is before today and LastPaymentDate equals
                        ' LastDate2, both compared as trimmed text.
                        If l_dtmTodayDate < Today And l_strPayDate = l_strDueTodayDate Then      'the account is past due, user needs to work account
                            l_strValue = l_strDebtorName + Space(50)
                            strHeader = "Debtor Name" + Space(50)
                            ' The header is built to the same widths. The name is cut or padded to
                            ' 50 and followed by 5 spaces. The user fills columns 56 to 67 (12
                            ' chars), then 5 spaces, then the creditor up to column 105 (33
                            ' chars), then 5 spaces and the due date. A 60-char debtor name is cut
                            ' to its first 50.
                            l_strValue = Strings.Left(l_strValue, 50) & Space(5)
                            strHeader = Strings.Left(strHeader, 50) & Space(5)
                            l_strValue = l_strValue & l_strAccountStatus & Space(20)
                            l_strValue = Strings.Left(l_strValue, 67) & Space(5)
                            strHeader = strHeader & "User" & Space(50)
                            strHeader = Strings.Left(strHeader, 67) & Space(5)
                            l_strValue = l_strValue & l_strCreditorName & Space(50)
                            l_strValue = Strings.Left(l_strValue, 105) & Space(5)
                            strHeader = strHeader & "Creditor Name" & Space(50)
                            strHeader = Strings.Left(strHeader, 105) & Space(5)
                            ' CStr gives the current culture's short date. The 100 spaces after it
                            ' separate the visible columns from the key.
                            l_strValue = l_strValue & CStr(l_dtmTodayDate) & Space(100)
                            strHeader = strHeader & "Due Date"
                            ' Everything after the first "#" is the row's key. Here it is the
                            ' AccountNumber, then "####" and the OnlineID, then "#####" and the
                            ' database number. The same tail is built for every list.
                            l_strValue = l_strValue & "#" & l_strCaseNumber
                            l_strResult = l_strValue & Space(50)
                            l_strResult = l_strResult & "####" & p_strOnlineID(l_shoCurrentDatabase)
                            l_strResult = l_strResult & "#####" & Trim(CStr(l_shoCurrentDatabase))
                            lstLatePayments.Items.Add(l_strResult)
                        End If
                    Next l_intCount
                    ' Runs even when no row passed the due check. strHeader is then still empty
                    ' and the heading is cleared.
                    lblLatePaymentsHead.Text = strHeader
                Catch ex As Exception
                    ' An error in any row, such as a bad LastDueDate, leaves the rows added so far
                    ' in the list and closes the form.
                    MsgBox("Error populating late payment list box")
                    Me.Close()
                    Exit Sub
                End Try
            End If
        End If

        ' These carry this run's user filter in form fields and are set before PopReviewWip and
        ' PopGarnishment are called.
        m_strWhoAccount = l_strAssignedTo
        m_shoMyAccounts = l_shoFilter    'filter those with no letter being printed on todo items
        ' PopReviewWip runs on every call, whether or not p_strLastToDo names a section. It runs
        ' after the two fields above are set and after Review was emptied at the start of the run.
        PopReviewWip()
        ' Set again after PopReviewWip so the wait cursor shows while the remaining sections load.
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        'lstPossGarnishments
        PopGarnishment()
        ' When this section is rebuilt on a later run, PossGarnishment also reopens its view at
        ' the end of the method.
        If m_shoPopDone = 0 Or p_strLastToDo = "possgarnishments" Then      'populate just 1 section
            If m_shoListClear = 0 Then
                lstPossGarnishments.Items.Clear()
            End If

            Try
                ' Pulls each debtor's ID, names, birth date and status flags along with the
                ' account's assignee. A debtor that DebtorIndex links to several accounts comes
                ' back once per account, so the debtor can appear more than once in the list.
                l_strSQL = "SELECT Debtors.IDNumber, Debtors.D_LAST_NAME,"
                l_strSQL = l_strSQL & " Debtors.D_FIRST_NAME, Debtors.D_DOB,"
                l_strSQL = l_strSQL & " Debtors.Active_Payment,"
                l_strSQL = l_strSQL & " Debtors.Active_Execution,"
                l_strSQL = l_strSQL & " Debtors.Poss_Execution, Debtors.Judgment,"
                l_strSQL = l_strSQL & " Judgment.WhoAssigned"
                l_strSQL = l_strSQL & " FROM (Debtors INNER JOIN DebtorIndex ON"
                l_strSQL = l_strSQL & " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                l_strSQL = l_strSQL & " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                l_strSQL = l_strSQL & " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                l_strSQL = l_strSQL & " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                l_strSQL = l_strSQL & " Judgment.OnlineID)"
                ' Selects active debtors with no active payment or execution, with both
                ' Poss_Execution and Judgment set, and with an empty or null MMInsert.
                l_strSQL = l_strSQL & " WHERE (Debtors.Active_Payment = False OR Debtors.Active_Payment IS NULL)"
                l_strSQL = l_strSQL & " AND (Debtors.Active_Execution = False OR Debtors.Active_Execution IS NULL)"
                l_strSQL = l_strSQL & " AND (Debtors.Active_Payment = False OR Debtors.Active_Payment IS NULL)"
                l_strSQL = l_strSQL & " And Debtors.Active_Debtor = True"
                l_strSQL = l_strSQL & " AND Debtors.Poss_Execution = TRUE AND Debtors.Judgment = TRUE"
                l_strSQL = l_strSQL & " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " AND Judgment.WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                End If
                If l_shoCurrentDatabase > 1 Then
                    ' No semicolon here because the ORDER BY follows.
                    l_strSQL = l_strSQL & " AND Debtors.OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "'"
                End If
                ' Rows come back sorted by last name, and the list shows them in that order.
                l_strSQL = l_strSQL & " ORDER BY Debtors.D_LAST_NAME;"
                If l_shoCurrentDatabase > 1 Then
                    m_strSQL = l_strSQL
                    OnlineSQL()
                    l_strSQL = m_strSQL
                End If
                ' The statement already ends with the semicolon after ORDER BY, so no case adds
                ' one.
                Select Case l_shoCurrentDatabase
                    Case 1
                        'open recordset.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                    Case 2
                        'open recordset.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                    Case 3
                        'open recordset.
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                    Case 4
                        'open recordset.
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                    Case 5
                        'open recordset.
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    Case Else
                End Select
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                MsgBox("Error getting possible garnishment data")
                Me.Close()
                Exit Sub
            End Try
            ' With no rows the list stays cleared, and lblPossGarnishmentsHead keeps its earlier
            ' text.
            If m_recSelect.Rows.Count > 0 Then
                Try
                    For l_intCount = 0 To m_recSelect.Rows.Count - 1

                        m_shoStatusBar = m_shoStatusBar + 1
                        If m_shoStatusBar > m_shoBarMax Then
                            m_shoStatusBar = 0
                        End If
                        ProgressBar1.Value = m_shoStatusBar
                        ProgressBar1.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        If m_shoCancel = 1 Then
                            Me.Close()
                            Exit Sub
                        End If

                        l_strID = Trim(m_recSelect.Rows(l_intCount).Item("IDNumber").ToString)
                        ' The code reads D_Last_Name and D_First_Name, while the query selects
                        ' D_LAST_NAME and D_FIRST_NAME. DataRow lookup by column name falls back
                        ' to a case-insensitive match, so both spellings find the same columns.
                        l_strLastName = Trim(m_recSelect.Rows(l_intCount).Item("D_Last_Name").ToString)
                        l_strFirstName = Trim(m_recSelect.Rows(l_intCount).Item("D_First_Name").ToString)
                        ' D_DOB is shown as its ToString text, with no parsing or reformatting.
                        l_strDOB = Trim(m_recSelect.Rows(l_intCount).Item("D_DOB").ToString)
                        l_strAccountStatus = Trim(m_recSelect.Rows(l_intCount).Item("WhoAssigned").ToString)
                        l_strResult = l_strLastName
                        strHeader = "Debtor Name" & Space(100)
                        ' The comma goes in only when both names are present, so a lone first or
                        ' last name shows without one.
                        If l_strLastName > "" And l_strFirstName > "" Then
                            l_strResult = l_strResult & ", "
                        End If
                        ' For example, last name "Ab" and first name "Cd" give "Ab, Cd". The 80
                        ' spaces pad the name well past the 48-character cut that follows.
                        l_strResult = l_strResult & l_strFirstName & Space(80)
                        ' The name is cut to 48 chars plus a space. The user runs up to column 65
                        ' (16 chars), then 5 spaces and the DOB as stored. The key is IDNumber,
                        ' after 300 spaces.
                        l_strResult = Strings.Left(l_strResult, 48) & " "
                        strHeader = Strings.Left(strHeader, 48) & " "
                        strHeader = strHeader & "User" & Space(80)
                        l_strResult = l_strResult & l_strAccountStatus & Space(80)
                        l_strResult = Strings.Left(l_strResult, 65)
                        strHeader = Strings.Left(strHeader, 65)
                        l_strResult = l_strResult & Space(5) & l_strDOB
                        strHeader = strHeader & Space(5) & "DOB"
                        ' The 300 spaces push the IDNumber key far past the visible columns.
                        l_strResult = l_strResult & Space(300) & "#" & l_strID
                        l_strResult = l_strResult & Space(50)
                        l_strResult = l_strResult & "####" & p_strOnlineID(l_shoCurrentDatabase)
                        l_strResult = l_strResult & "#####" & Trim(CStr(l_shoCurrentDatabase))
                        lstPossGarnishments.Items.Add(l_strResult)
                    Next l_intCount
                    lblPossGarnishmentsHead.Text = strHeader
                Catch ex As Exception
                    MsgBox("Error populating possible garnishment list box")
                    Me.Close()
                    Exit Sub
                End Try
            End If

        End If

        'lstDebtorExams
        If m_shoPopDone = 0 Or p_strLastToDo = "debtorexams" Then      'populate just 1 section
            If m_shoListClear = 0 Then
                lstDebtorExams.Items.Clear()
            End If
            Try
                ' Reads the exam's own agreement names, date, time and served date. Judgment is
                ' joined only for the user filter and the OnlineID match.
                l_strSQL = "SELECT DebtorExams.AccountNumber,"
                l_strSQL = l_strSQL & " DebtorExams.JC_Agreement_Name,"
                l_strSQL = l_strSQL & " DebtorExams.JD_Agreement_Name,"
                l_strSQL = l_strSQL & " DebtorExams.ExamDate, DebtorExams.ExamTime,"
                l_strSQL = l_strSQL & " DebtorExams.ServedDate"
                l_strSQL = l_strSQL & " FROM DebtorExams INNER JOIN Judgment ON"
                l_strSQL = l_strSQL & " (Judgment.OnlineID = DebtorExams.OnlineID) AND"
                l_strSQL = l_strSQL & " (DebtorExams.AccountNumber = Judgment.AccountNumber)"
                ' FileDate > '' drops both empty and null dates, since a comparison with null is
                ' not true.
                l_strSQL = l_strSQL & " WHERE DebtorExams.FileDate > ''"
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " AND Judgment.WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                End If
                ' The OnlineID condition is placed on DebtorExams. The join keeps it equal to
                ' Judgment's OnlineID.
                If l_shoCurrentDatabase > 1 Then
                    l_strSQL = l_strSQL & " AND DebtorExams.OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "'"
                End If
                ' The semicolon after ORDER BY closes the statement for every database, so no case
                ' adds one.
                l_strSQL = l_strSQL & " ORDER BY DebtorExams.ExamDate;"
                Select Case l_shoCurrentDatabase
                    Case 1
                        'open recordset.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                    Case 2
                        'open recordset.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                    Case 3
                        'open recordset.
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                    Case 4
                        'open recordset.
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                    Case 5
                        'open recordset.
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    Case Else
                End Select
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                MsgBox("Error getting debtor exam data")
                Me.Close()
                Exit Sub
            End Try
            ' With no exam rows the list stays empty, and lblDebtorExamsHead keeps its earlier
            ' text.
            If m_recSelect.Rows.Count > 0 Then
                Try
                    For l_intCount = 0 To m_recSelect.Rows.Count - 1
                        m_shoStatusBar = m_shoStatusBar + 1
                        If m_shoStatusBar > m_shoBarMax Then
                            m_shoStatusBar = 0
                        End If
                        ProgressBar1.Value = m_shoStatusBar
                        ProgressBar1.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        If m_shoCancel = 1 Then
                            Me.Close()
                            Exit Sub
                        End If

                        l_strCaseNumber = Trim(m_recSelect.Rows(l_intCount).Item("AccountNumber").ToString)
                        l_strCreditorName = Trim(m_recSelect.Rows(l_intCount).Item("JC_Agreement_Name").ToString)
                        l_strDebtorName = Trim(m_recSelect.Rows(l_intCount).Item("JD_Agreement_Name").ToString)
                        l_strDate = Trim(m_recSelect.Rows(l_intCount).Item("ExamDate").ToString)
                        ' Keeps the text up to and including the first space, dropping a time
                        ' part. With no space InStr gives 0 and the date becomes empty.
                        l_strDate = Strings.Left(l_strDate, InStr(l_strDate, " "))
                        ' l_strExpireDate takes ExamTime and l_strDueDate takes ServedDate here.
                        ' Both are shown as stored, without the cut applied to the exam date.
                        l_strExpireDate = Trim(m_recSelect.Rows(l_intCount).Item("ExamTime").ToString)
                        l_strDueDate = Trim(m_recSelect.Rows(l_intCount).Item("ServedDate").ToString)
                        l_strResult = l_strDebtorName + Space(30)
                        strHeader = "Debtor Name(s)" + Space(30)
                        ' The name takes 30 chars, then 5 spaces, then the creditor up to column
                        ' 65 (30 chars). Exam date, exam time and served date each take 5 spaces
                        ' and 10 chars, ending at columns 80, 95 and 110. The key is
                        ' AccountNumber.
                        l_strResult = Strings.Left(l_strResult, 30) & Space(5) & l_strCreditorName & Space(65)
                        l_strResult = Strings.Left(l_strResult, 65)
                        strHeader = Strings.Left(strHeader, 30) & Space(5) & "Creditor Name(s)" & Space(65)
                        strHeader = Strings.Left(strHeader, 65)
                        ' Each date or time field is padded and then cut, so any text longer than
                        ' 10 characters loses its end. For example, a served date whose ToString
                        ' includes a time keeps only its first 10 characters.
                        l_strResult = l_strResult & Space(5) & l_strDate & Space(80)
                        l_strResult = Strings.Left(l_strResult, 80)
                        strHeader = strHeader & Space(5) & "Exam Date" & Space(80)
                        strHeader = Strings.Left(strHeader, 80)
                        l_strResult = l_strResult & Space(5) & l_strExpireDate & Space(95)
                        l_strResult = Strings.Left(l_strResult, 95)
                        strHeader = strHeader & Space(5) & "Exam Time" & Space(95)
                        strHeader = Strings.Left(strHeader, 95)
                        l_strResult = l_strResult & Space(5) & l_strDueDate & Space(110)
                        l_strResult = Strings.Left(l_strResult, 110)
                        strHeader = strHeader & Space(5) & "Served Date" & Space(110)
                        strHeader = Strings.Left(strHeader, 110)
                        ' The 10 spaces put "#" at column 121, and the heading puts "Casenumber"
                        ' at the same column.
                        l_strResult = l_strResult & Space(10) & "#" & l_strCaseNumber
                        l_strResult = l_strResult & Space(50)
                        strHeader = strHeader & Space(10) & "Casenumber"
                        strHeader = strHeader & Space(50)
                        l_strResult = l_strResult & "####" & p_strOnlineID(l_shoCurrentDatabase)
                        l_strResult = l_strResult & "#####" & Trim(CStr(l_shoCurrentDatabase))
                        lstDebtorExams.Items.Add(l_strResult)
                    Next l_intCount
                    lblDebtorExamsHead.Text = strHeader
                Catch ex As Exception
                    MsgBox("Error populating debtor exam list box")
                    Me.Close()
                    Exit Sub
                End Try
            End If
        End If

        'lstPossDebtorExams

        If m_shoPopDone = 0 Or p_strLastToDo = "possdebtorexams" Then      'populate just 1 section
            If m_shoListClear = 0 Then
                lstPossDebtorExams.Items.Clear()
            End If

            Try
                ' DISTINCT gives one row per account even when the account has several matching
                ' garnishments.
                l_strSQL = "SELECT DISTINCT Garnishments.AccountNumber,"
                l_strSQL = l_strSQL & " Judgment.JC_Agreement_Name,"
                l_strSQL = l_strSQL & " Judgment.JD_Agreement_Name,"
                l_strSQL = l_strSQL & " Judgment.County FROM Garnishments"
                l_strSQL = l_strSQL & " INNER JOIN Judgment ON"
                l_strSQL = l_strSQL & " (Judgment.OnlineID = Garnishments.OnlineID)"
                l_strSQL = l_strSQL & " AND (Garnishments.AccountNumber = Judgment.AccountNumber)"
                ' These four flags are compared with = True or = False only. A null in any of them
                ' fails its test and keeps the account out.
                l_strSQL = l_strSQL & " WHERE Garnishments.DebtorExam = True"
                l_strSQL = l_strSQL & " AND Garnishments.ActiveGarnishment = False"
                l_strSQL = l_strSQL & " AND Judgment.Judgment = True"
                l_strSQL = l_strSQL & " AND Judgment.ActivePayments = False"
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " AND Judgment.WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                End If
                If l_shoCurrentDatabase > 1 Then
                    ' The OnlineID condition is placed on Judgment, and the ORDER BY follows it
                    ' with the closing semicolon.
                    l_strSQL = l_strSQL & " AND Judgment.OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "'"
                End If
                ' Ordering by County is what lets the loop below start a new heading each time the
                ' county changes.
                l_strSQL = l_strSQL & " ORDER BY Judgment.County;"
                If l_shoCurrentDatabase > 1 Then
                    m_strSQL = l_strSQL
                    OnlineSQL()
                    l_strSQL = m_strSQL
                End If
                Select Case l_shoCurrentDatabase
                    Case 1
                        'open recordset.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                    Case 2
                        'open recordset.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                    Case 3
                        'open recordset.
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                    Case 4
                        'open recordset.
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                    Case 5
                        'open recordset.
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    Case Else
                End Select
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                MsgBox("Error getting possible debtor exam data")
                Me.Close()
                Exit Sub
            End Try
            ' With no rows nothing is added, not even a county heading.
            If m_recSelect.Rows.Count > 0 Then
                Try
                    ' Starting empty gives the first row a heading, unless its county is itself
                    ' empty.
                    l_strCountyOld = ""
                    For l_intCount = 0 To m_recSelect.Rows.Count - 1
                        m_shoStatusBar = m_shoStatusBar + 1
                        If m_shoStatusBar > m_shoBarMax Then
                            m_shoStatusBar = 0
                        End If
                        ProgressBar1.Value = m_shoStatusBar
                        ProgressBar1.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        If m_shoCancel = 1 Then
                            Me.Close()
                            Exit Sub
                        End If

                        l_strCaseNumber = Trim(m_recSelect.Rows(l_intCount).Item("AccountNumber").ToString)
                        l_strCreditorName = Trim(m_recSelect.Rows(l_intCount).Item("JC_Agreement_Name").ToString)
                        l_strDebtorName = Trim(m_recSelect.Rows(l_intCount).Item("JD_Agreement_Name").ToString)
                        ' A null county reads as empty text through ToString.
                        l_strCounty = Trim(m_recSelect.Rows(l_intCount).Item("County").ToString)
                        If l_strCounty <> l_strCountyOld Then
                            ' l_strCountyOld takes the plain county before the next line turns
                            ' l_strCounty into heading text, so the following row compares against
                            ' the plain name.
                            l_strCountyOld = l_strCounty
                            ' Heading and blank rows end in "#gomerisagoodboy" in place of a key.
                            ' The two blank rows separate counties and are not added before the
                            ' first heading. These rows count toward lblPossDebtorExams1.
                            l_strResult = Space(200) & "#gomerisagoodboy"
                            ' The heading and blank lines carry a fixed marker after "#" instead
                            ' of an AccountNumber. They also have no OnlineID or database tail, so
                            ' their key part differs from every account line.
                            l_strCounty = "***  " & l_strCounty & " County  ***" + Space(200) & "#gomerisagoodboy"
                            If l_intCount > 0 Then
                                lstPossDebtorExams.Items.Add(l_strResult)
                                lstPossDebtorExams.Items.Add(l_strResult)
                            End If
                            lstPossDebtorExams.Items.Add(l_strCounty)
                        End If
                        l_strResult = l_strDebtorName + Space(40)
                        strHeader = "Debtor Name" & Space(40)
                        ' The name takes 40 chars, then 5 spaces, then the creditor up to column
                        ' 70 (25 chars), then 30 spaces before the AccountNumber key.
                        l_strResult = Strings.Left(l_strResult, 40) & Space(5) & l_strCreditorName & Space(85)
                        l_strResult = Strings.Left(l_strResult, 70)
                        strHeader = Strings.Left(strHeader, 40) & Space(5) & "Creditor Name" & Space(85)
                        strHeader = Strings.Left(strHeader, 70)
                        ' The 30 spaces put "#" at column 101, which is also where the heading
                        ' puts "Account Number".
                        l_strResult = l_strResult & Space(30) & "#" & l_strCaseNumber
                        strHeader = strHeader & Space(30) & "Account Number"
                        l_strResult = l_strResult & Space(50)
                        l_strResult = l_strResult & "####" & p_strOnlineID(l_shoCurrentDatabase)
                        l_strResult = l_strResult & "#####" & Trim(CStr(l_shoCurrentDatabase))
                        lstPossDebtorExams.Items.Add(l_strResult)
                    Next l_intCount
                    lblPossDebtorExamsHead.Text = strHeader
                Catch ex As Exception
                    MsgBox("Error populating possible debtor exam list box")
                    Me.Close()
                    Exit Sub
                End Try
            End If
        End If

        'lstExpiringAgreemnts
        If m_shoPopDone = 0 Or p_strLastToDo = "expiringagreements" Then      'populate just 1 section
            If m_shoListClear = 0 Then
                lstExpiringAgreements.Items.Clear()
            End If
            Try
                l_strSQL = "SELECT AccountNumber, JD_Agreement_Name, Agreement_Expires,"
                l_strSQL = l_strSQL & " Assigned, Collection, Judgment, PendingJudgment, Solicitation,"
                l_strSQL = l_strSQL & " UserDefined1, UserDefined2, UserDefined3, ContractsOut"
                l_strSQL = l_strSQL & " FROM Judgment WHERE"
                ' Satisfied, closed, PendingBK, purged and contracts-out accounts are all
                ' excluded. Here a null flag counts as not set.
                l_strSQL = l_strSQL & " (Satisfied = FALSE OR Satisfied IS NULL) AND"
                l_strSQL = l_strSQL & " (Closed = FALSE OR Closed IS NULL) AND"
                l_strSQL = l_strSQL & " (PendingBK = FALSE OR PendingBK IS NULL) AND"
                l_strSQL = l_strSQL & " (Purged = FALSE OR Purged IS NULL) AND"
                l_strSQL = l_strSQL & " (ContractsOut = FALSE OR ContractsOut IS NULL)"
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " AND Judgment.WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                End If
                If l_shoCurrentDatabase > 1 Then
                    l_strSQL = l_strSQL & " AND OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "'"
                End If
                ' Lists rows whose stored CurrentDate has reached m_lngExpiringAgreement days
                ' before Agreement_Expires, and rows already past expiry stay listed. For example,
                ' an expiry of 3/31 with 30 days appears from 3/1, and with 0 days only from the
                ' expiry date on.
                l_strSQL = l_strSQL & " AND CurrentDate >= Agreement_Expires - " & m_lngExpiringAgreement
                ' Ascending order puts dates that have already passed ahead of those still coming.
                l_strSQL = l_strSQL & " ORDER BY Agreement_Expires;"
                If l_shoCurrentDatabase > 1 Then
                    m_strSQL = l_strSQL
                    OnlineSQL()
                    l_strSQL = m_strSQL
                End If
                Select Case l_shoCurrentDatabase
                    Case 1
                        'open recordset.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                    Case 2
                        'open recordset.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                    Case 3
                        'open recordset.
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                    Case 4
                        'open recordset.
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                    Case 5
                        'open recordset.
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    Case Else
                End Select
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                MsgBox("Error getting expiring agreements data")
                Me.Close()
                Exit Sub
            End Try
            ' With no rows the list stays empty, and its heading label keeps its earlier text.
            If m_recSelect.Rows.Count > 0 Then
                Try
                    For l_intCount = 0 To m_recSelect.Rows.Count - 1
                        m_shoStatusBar = m_shoStatusBar + 1
                        If m_shoStatusBar > m_shoBarMax Then
                            m_shoStatusBar = 0
                        End If
                        ProgressBar1.Value = m_shoStatusBar
                        ProgressBar1.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        If m_shoCancel = 1 Then
                            Me.Close()
                            Exit Sub
                        End If
                        l_strCaseNumber = Trim(m_recSelect.Rows(l_intCount).Item("AccountNumber").ToString)
                        l_strDebtorName = Trim(m_recSelect.Rows(l_intCount).Item("JD_Agreement_Name").ToString)
                        l_strAgreementExpire = Trim(m_recSelect.Rows(l_intCount).Item("Agreement_Expires").ToString)
                        ' An empty Agreement_Expires makes CDate throw, and the catch below then
                        ' ends the run and closes the form.
                        l_dtmAgreementExpire = CDate(l_strAgreementExpire)
                        ' Later checks overwrite earlier ones. From highest, the precedence is
                        ' Contracts Out, Solicitation, Pending Judgment, Judgment, Collection,
                        ' Assigned, then UserDefined3, 2 and 1. A user-defined flag maps type "1"
                        ' to Collection, "3" to Solicitation and anything else to Judgment. With
                        ' no flag set the type is empty.
                        l_strAccountType = ""
                        ' For example, a row with UserDefined2 and Collection both true, and
                        ' m_strUserDefinedType2 "3", first gets "Solicitation" from UserDefined2.
                        ' Collection is checked later, so the row ends as "Collection".
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("UserDefined1").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Judgment"
                            If m_strUserDefinedType1 = "1" Then
                                l_strAccountType = "Collection"
                            End If
                            If m_strUserDefinedType1 = "3" Then
                                l_strAccountType = "Solicitation"
                            End If
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("UserDefined2").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Judgment"
                            If m_strUserDefinedType2 = "1" Then
                                l_strAccountType = "Collection"
                            End If
                            If m_strUserDefinedType2 = "3" Then
                                l_strAccountType = "Solicitation"
                            End If
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("UserDefined3").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Judgment"
                            If m_strUserDefinedType3 = "1" Then
                                l_strAccountType = "Collection"
                            End If
                            If m_strUserDefinedType3 = "3" Then
                                l_strAccountType = "Solicitation"
                            End If
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Assigned").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Assigned"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Collection").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Collection"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Judgment").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Judgment"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("PendingJudgment").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Pending Judgment"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Solicitation").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Solicitation"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("ContractsOut").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Contracts Out"
                        End If
                        ' The date is cut to 13 chars, and the name runs to column 55 (42 chars),
                        ' followed by 5 spaces and the type. Left 120 pads the line before the
                        ' key. A short date longer than 13 chars is cut.
                        l_strResult = CStr(l_dtmAgreementExpire) & Space(15)
                        strHeader = "Date" & Space(15)
                        l_strResult = Strings.Left(l_strResult, 13) & l_strDebtorName & Space(65)
                        strHeader = Strings.Left(strHeader, 13) & "Debtor Name" & Space(65)
                        l_strResult = Strings.Left(l_strResult, 55) & Space(5) & l_strAccountType & Space(25)
                        strHeader = Strings.Left(strHeader, 55) & Space(5) & "Account Type"
                        ' After the pad to 120 and 30 spaces, "#" sits at column 151, ahead of the
                        ' AccountNumber key.
                        l_strResult = Strings.Left(l_strResult, 120) & Space(30) & "#" & l_strCaseNumber
                        l_strResult = l_strResult & Space(50)
                        l_strResult = l_strResult & "####" & p_strOnlineID(l_shoCurrentDatabase)
                        l_strResult = l_strResult & "#####" & Trim(CStr(l_shoCurrentDatabase))
                        lstExpiringAgreements.Items.Add(l_strResult)
                    Next l_intCount
                    lblExpiringAgreementsHead.Text = strHeader
                Catch ex As Exception
                    MsgBox("Error populating expiring agreements list box")
                    Me.Close()
                    Exit Sub
                End Try
            End If
        End If
        ' Short loop counter used only by the contracts-out section, whose loop can therefore
        ' index at most 32767 rows.
        Dim l_intLoop As Short
        'lstVerifyAddresses
        If m_shoPopDone = 0 Or p_strLastToDo = "verifyaddresses" Then      'populate just 1 section
            If m_shoListClear = 0 Then
                lstVerifyAddresses.Items.Clear()
            End If
            Try
                ' Reads the two address dates, the name, the current address parts and the
                ' Judgment and Collection flags. The loop checks these in code rather than in SQL.
                l_strSQL = "SELECT Debtors.IDNumber, Debtors.Address_Date,"
                l_strSQL = l_strSQL & " Debtors.Address_Verified_Date,"
                l_strSQL = l_strSQL & " Debtors.D_Last_Name, Debtors.D_First_Name,"
                l_strSQL = l_strSQL & " Debtors.D_Address, Debtors.D_City,"
                l_strSQL = l_strSQL & " Debtors.D_State, Debtors.D_Zip,"
                l_strSQL = l_strSQL & " Debtors.D_MAILNAME, Debtors.Judgment,"
                l_strSQL = l_strSQL & " Debtors.Collection"
                l_strSQL = l_strSQL & " FROM (Debtors INNER JOIN DebtorIndex ON"
                l_strSQL = l_strSQL & " (Debtors.IDNumber = DebtorIndex.IDNumber)"
                l_strSQL = l_strSQL & " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
                l_strSQL = l_strSQL & " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
                l_strSQL = l_strSQL & " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
                l_strSQL = l_strSQL & " Judgment.OnlineID)"
                ' Only active debtors already flagged VerifiedAddress, with no active execution
                ' and no MMInsert, are fetched. The remaining rules run in the loop.
                l_strSQL = l_strSQL & " WHERE Debtors.Active_Debtor = TRUE"
                l_strSQL = l_strSQL & " AND Debtors.VerifiedAddress = TRUE"
                l_strSQL = l_strSQL & " AND (Debtors.Active_Execution = FALSE OR Debtors.Active_Execution IS NULL)"
                l_strSQL = l_strSQL & " AND (DebtorIndex.MMInsert = '' OR DebtorIndex.MMInsert IS NULL)"
                ' With the DontVerify preference set, dead-end and SSI debtors are left out.
                If m_shoDontVerify = 1 Then
                    l_strSQL = l_strSQL & " AND (Debtors.Dead_End = FALSE OR Debtors.Dead_End IS NULL)"
                    l_strSQL = l_strSQL & " AND (Debtors.SSI = FALSE OR Debtors.SSI IS NULL)"
                End If
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " AND Judgment.WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                End If
                If l_shoCurrentDatabase > 1 Then
                    ' The semicolon here ends the statement for databases 2 to 5. Database 1 adds
                    ' its own in the Case below.
                    l_strSQL = l_strSQL & " AND Debtors.OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "';"
                    m_strSQL = l_strSQL
                    OnlineSQL()
                    l_strSQL = m_strSQL
                End If
                Select Case l_shoCurrentDatabase
                    Case 1
                        l_strSQL = l_strSQL & ";"
                        'open recordset.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                    Case 2
                        'open recordset.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                    Case 3
                        'open recordset.
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                    Case 4
                        'open recordset.
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                    Case 5
                        'open recordset.
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    Case Else
                End Select
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                MsgBox("Error getting verify address data")
                Me.Close()
                Exit Sub
            End Try
            ' With no rows nothing is listed and no debtor is set back to TRUE. After the reset
            ' earlier in the run, every debtor in scope keeps NeedVerify FALSE.
            If m_recSelect.Rows.Count > 0 Then
                Try
                    For l_intCount = 0 To m_recSelect.Rows.Count - 1
                        m_shoStatusBar = m_shoStatusBar + 1
                        If m_shoStatusBar > m_shoBarMax Then
                            m_shoStatusBar = 0
                        End If
                        ProgressBar1.Value = m_shoStatusBar
                        ProgressBar1.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        If m_shoCancel = 1 Then
                            Me.Close()
                            Exit Sub
                        End If
                        ' Both flags are reset for each row, so one debtor's result cannot carry
                        ' into the next.
                        l_lngVerifyCheck = 0
                        l_shoVerifyJudgment = 0
                        l_strID = Trim(m_recSelect.Rows(l_intCount).Item("IDNumber").ToString)
                        l_strAddressDate = Trim(m_recSelect.Rows(l_intCount).Item("Address_Date").ToString)
                        l_strAddressVerifiedDate = Trim(m_recSelect.Rows(l_intCount).Item("Address_Verified_Date").ToString)
                        l_strLastName = Trim(m_recSelect.Rows(l_intCount).Item("D_Last_Name").ToString)
                        l_strFirstName = Trim(m_recSelect.Rows(l_intCount).Item("D_First_Name").ToString)
                        l_strCurAddress = Trim(m_recSelect.Rows(l_intCount).Item("D_Address").ToString)
                        l_strCurCity = Trim(m_recSelect.Rows(l_intCount).Item("D_City").ToString)
                        l_strCurState = Trim(m_recSelect.Rows(l_intCount).Item("D_State").ToString)
                        l_strCurZip = Trim(m_recSelect.Rows(l_intCount).Item("D_Zip").ToString)
                        l_strCurrentMailName = Trim(m_recSelect.Rows(l_intCount).Item("D_MAILNAME").ToString)
                        ' Either Judgment or Collection being true is enough. These two checks can
                        ' only raise the flag, never clear it.
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Judgment").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_shoVerifyJudgment = 1
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Collection").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_shoVerifyJudgment = 1
                        End If

                        ' A debtor is listed only with all four address parts filled and a
                        ' Judgment or Collection flag set.
                        If l_strCurAddress = "" Then
                            l_lngVerifyCheck = 1
                        End If
                        If l_strCurCity = "" Then
                            l_lngVerifyCheck = 1
                        End If
                        If l_strCurState = "" Then
                            l_lngVerifyCheck = 1
                        End If
                        If l_strCurZip = "" Then
                            l_lngVerifyCheck = 1
                        End If
                        If l_lngVerifyCheck = 0 And l_shoVerifyJudgment = 1 Then
                            ' The comma goes in only when there is a first name. A row with a
                            ' first name but no last name therefore shows ", " followed by the
                            ' first name.
                            If l_strFirstName > "" Then
                                l_strLastName = l_strLastName & ", " & l_strFirstName
                            End If
                            ' The four parts are joined with ", " in address, city, state, zip
                            ' order. For example, parts A, B, C and D give "A, B, C, D".
                            l_strCurAddress = l_strCurAddress & ", " & l_strCurCity & ", " & l_strCurState
                            l_strCurAddress = l_strCurAddress & ", " & l_strCurZip
                            ' The name takes 35 chars, then 5 spaces, then the address up to
                            ' column 118 (78 chars). After 5 more spaces comes the address date as
                            ' stored, then the IDNumber key.
                            l_strValue = l_strLastName & Space(35)
                            l_strValue = Strings.Left(l_strValue, 35) & Space(5)
                            strHeader = "Debtor Name" & Space(35)
                            strHeader = Strings.Left(strHeader, 35) & Space(5)
                            l_strValue = l_strValue & l_strCurAddress & Space(78)
                            l_strValue = Strings.Left(l_strValue, 118) & Space(5)
                            strHeader = strHeader & "Address" & Space(78)
                            strHeader = Strings.Left(strHeader, 118) & Space(5)
                            ' The address date is shown as stored, before the default below is
                            ' applied.
                            l_strValue = l_strValue & l_strAddressDate & Space(100)
                            strHeader = strHeader & "Address Date"
                            l_strValue = l_strValue & "#" & l_strID
                            l_strResult = l_strValue & Space(50)
                            l_strResult = l_strResult & "####" & p_strOnlineID(l_shoCurrentDatabase)
                            l_strResult = l_strResult & "#####" & Trim(CStr(l_shoCurrentDatabase))
                            ' The defaults are applied after the line text is built. The list
                            ' shows the blank date, while the age test treats it as 1/1/2000, so
                            ' it always counts as old.
                            If Trim(l_strAddressDate) = "" Then
                                l_strAddressDate = "1/1/2000"
                            End If
                            ' A non-empty date text that CDate cannot parse throws here, and the
                            ' Catch at the end of the section closes the form.
                            l_dtmAddressDate = CDate(l_strAddressDate)
                            If Trim(l_strAddressVerifiedDate) = "" Then
                                l_strAddressVerifiedDate = "1/1/2000"
                            End If
                            l_dtmAddressVerifiedDate = CDate(l_strAddressVerifiedDate)
                            ' Both dates must be at least m_lngVerifyDays days old. For example,
                            ' with 180 an address dated 200 days ago but verified 90 days ago is
                            ' not listed. A future date gives a negative count and is never
                            ' listed.
                            l_lngDaysSinceGarn = DateDiff(DateInterval.Day, l_dtmAddressDate, Today)
                            l_lngDaysInYear = DateDiff(DateInterval.Day, l_dtmAddressVerifiedDate, Today)
                            If l_lngDaysSinceGarn >= m_lngVerifyDays And l_lngDaysInYear >= m_lngVerifyDays Then
                                ' The line is added before the update runs, so a debtor whose
                                ' update fails still shows in the list.
                                lstVerifyAddresses.Items.Add(l_strResult)
                                ' One update per listed debtor sets the flag that was cleared for
                                ' all debtors in scope earlier in this run.
                                l_strSQL = "UPDATE Debtors SET NeedVerify = TRUE"
                                ' Database 1 matches on IDNumber alone, so every Debtors row with
                                ' that IDNumber is flagged. Databases 2 to 5 also match on
                                ' OnlineID.
                                l_strSQL = l_strSQL & " WHERE IDNumber = '" & Replace(l_strID, "'", "''") & "'"
                                If l_shoCurrentDatabase > 1 Then
                                    l_strSQL = l_strSQL & " AND OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "';"
                                    m_strSQL = l_strSQL
                                    OnlineSQL()
                                    l_strSQL = m_strSQL
                                End If
                                Select Case l_shoCurrentDatabase
                                    Case 1
                                        l_strSQL = l_strSQL & ";"
                                        'flag the debtor for verification
                                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                            GetConnection()
                                        End If
                                        m_command.CommandText = l_strSQL
                                        ' Database 1 has no retry here. An error goes to the
                                        ' section's Catch, which closes the form.
                                        m_command.ExecuteNonQuery()
                                        If p_shoUseBK = 1 Then
                                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                                GetConnection1()
                                            End If
                                            m_command1.CommandText = l_strSQL
                                            m_command1.ExecuteNonQuery()
                                        End If
                                    Case 2
                                        'flag the debtor for verification
                                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                            GetConnectionDB2()
                                        End If
                                        m_commandDB2.CommandText = l_strSQL
                                        Try
                                            m_commandDB2.ExecuteNonQuery()
                                        Catch ex As Exception
                                            ' Same single retry on the listed message texts, with
                                            ' the same wait.
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                  InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                  InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB2.ExecuteNonQuery()
                                                Catch exp As Exception
                                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                    ' Returning here leaves the remaining rows unlisted
                                                    ' and their debtors with NeedVerify FALSE from the
                                                    ' earlier reset.
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    Case 3
                                        'flag the debtor for verification
                                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                                            GetConnectionDB3()
                                        End If
                                        m_commandDB3.CommandText = l_strSQL
                                        Try
                                            m_commandDB3.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                  InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                  InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB3.ExecuteNonQuery()
                                                Catch exp As Exception
                                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    Case 4
                                        'flag the debtor for verification
                                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                                            GetConnectionDB4()
                                        End If
                                        m_commandDB4.CommandText = l_strSQL
                                        Try
                                            m_commandDB4.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                  InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                  InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB4.ExecuteNonQuery()
                                                Catch exp As Exception
                                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    Case 5
                                        'flag the debtor for verification
                                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                                            GetConnectionDB5()
                                        End If
                                        m_commandDB5.CommandText = l_strSQL
                                        Try
                                            m_commandDB5.ExecuteNonQuery()
                                        Catch ex As Exception
                                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                                  InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                                  InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                                Try
                                                    m_commandDB5.ExecuteNonQuery()
                                                Catch exp As Exception
                                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                    Exit Sub
                                                End Try
                                            Else
                                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                                Exit Sub
                                            End If
                                        End Try
                                    Case Else
                                End Select
                            End If
                        End If
                    Next l_intCount
                    lblVerifyAddressesHead.Text = strHeader
                Catch ex As Exception
                    MsgBox("Error populating verify address list box")
                    Me.Close()
                    Exit Sub
                End Try
            End If
        End If

        'lstContractsOut
        If m_shoPopDone = 0 Or p_strLastToDo = "contractsout" Then      'populate just 1 section
            If m_shoListClear = 0 Then
                lstContractsOut.Items.Clear()
            End If
            Try
                l_strSQL = "SELECT JD_Agreement_Name, AccountNumber, LastWorked, WhoAssigned"
                l_strSQL = l_strSQL & " FROM Judgment"
                l_strSQL = l_strSQL & " WHERE ContractsOut = True"
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " AND WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                End If
                ' In review mode the list is narrowed to accounts whose OtherStatus equals
                ' lblAccountStatus.
                If m_shoDoReviewWip = 1 And lblAccountStatus.Text > "" Then
                    l_strSQL = l_strSQL & " AND OtherStatus = '" & Replace(lblAccountStatus.Text, "'", "''") & "'"
                End If
                If l_shoCurrentDatabase > 1 Then
                    l_strSQL = l_strSQL & " AND OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "'"
                End If
                ' Sorting by LastWorked puts accounts with no LastWorked value together at one end
                ' of the list.
                l_strSQL = l_strSQL & " ORDER BY LastWorked;"
                If l_shoCurrentDatabase > 1 Then
                    m_strSQL = l_strSQL
                    OnlineSQL()
                    l_strSQL = m_strSQL
                End If
                Select Case l_shoCurrentDatabase
                    Case 1
                        'open recordset.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                    Case 2
                        'open recordset.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                    Case 3
                        'open recordset.
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                    Case 4
                        'open recordset.
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                    Case 5
                        'open recordset.
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    Case Else
                End Select
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                MsgBox("Error getting lstContractsOut data")
                Me.Close()
                Exit Sub
            End Try
            If m_recSelect.Rows.Count > 0 Then
                Try
                    For l_intLoop = 0 To m_recSelect.Rows.Count - 1
                        m_shoStatusBar = m_shoStatusBar + 1
                        If m_shoStatusBar > m_shoBarMax Then
                            m_shoStatusBar = 0
                        End If
                        ProgressBar1.Value = m_shoStatusBar
                        ProgressBar1.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        If m_shoCancel = 1 Then
                            Me.Close()
                            Exit Sub
                        End If
                        l_strAccountStatus = Trim(m_recSelect.Rows(l_intLoop).Item("WhoAssigned").ToString)
                        ' l_strResult starts empty, and exactly one of the two checks below fills
                        ' it with the date column.
                        l_strResult = ""
                        l_strLastWorkedDate = Trim(m_recSelect.Rows(l_intLoop).Item("LastWorked").ToString)
                        ' 1/1/1900 stands for no LastWorked value and shows as a blank date
                        ' column. A stored date of 1/1/1900 also shows blank.
                        l_dtmLastWorkedDate = CDate("1/1/1900")
                        If l_strLastWorkedDate > "" Then
                            ' A LastWorked text that CDate cannot parse throws, and the section's
                            ' Catch closes the form.
                            l_dtmLastWorkedDate = CDate(l_strLastWorkedDate)
                        End If
                        If l_dtmLastWorkedDate <> CDate("1/1/1900") Then
                            l_strResult = CStr(l_dtmLastWorkedDate) & Space(15)
                        End If
                        If l_dtmLastWorkedDate = CDate("1/1/1900") Then
                            l_strResult = Space(15)
                        End If
                        strHeader = "Date" & Space(15)
                        ' The date takes 15 chars, the user runs to column 30 (15 chars), and the
                        ' debtor name to column 75 (45 chars), followed by the AccountNumber key.
                        l_strResult = Strings.Left(l_strResult, 15)
                        strHeader = Strings.Left(strHeader, 15)
                        l_strResult = l_strResult & l_strAccountStatus & Space(15)
                        strHeader = strHeader & "User" & Space(15)
                        l_strResult = Strings.Left(l_strResult, 30)
                        strHeader = Strings.Left(strHeader, 30)
                        l_strValue = Trim(m_recSelect.Rows(l_intLoop).Item("JD_Agreement_Name").ToString)
                        ' An empty name adds nothing, and the 70 spaces then pad the column out
                        ' either way.
                        If l_strValue > "" Then
                            l_strResult = l_strResult & l_strValue
                        End If
                        l_strResult = l_strResult & Space(70)
                        strHeader = strHeader & "Debtor Name" & Space(70)
                        ' After the cut to 75, "#" follows directly at column 76, where the
                        ' heading puts "Casenumber".
                        l_strResult = Strings.Left(l_strResult, 75)
                        strHeader = Strings.Left(strHeader, 75) & "Casenumber"
                        l_strValue = Trim(m_recSelect.Rows(l_intLoop).Item("AccountNumber").ToString)
                        ' The two runs of 50 spaces put 100 spaces between the AccountNumber and
                        ' the "####" that starts the OnlineID tail.
                        l_strResult = l_strResult & "#" & l_strValue & Space(50)
                        l_strResult = l_strResult & Space(50)
                        l_strResult = l_strResult & "####" & p_strOnlineID(l_shoCurrentDatabase)
                        l_strResult = l_strResult & "#####" & Trim(CStr(l_shoCurrentDatabase))
                        lstContractsOut.Items.Add(l_strResult)
                    Next l_intLoop
                    lblContractsOutHead.Text = strHeader
                Catch ex As Exception
                    MsgBox("Error populating lstContractsOut list box")
                    Me.Close()
                    Exit Sub
                End Try
            End If
        End If

        'lstExpiringSOL
        If m_shoPopDone = 0 Or p_strLastToDo = "expiringsol" Then      'populate just 1 section

            If m_shoListClear = 0 Then
                lstExpiringSOL.Items.Clear()
            End If
            Try
                l_strSQL = "SELECT AccountNumber, JD_Agreement_Name, SOLDate, Assigned,"
                l_strSQL = l_strSQL & " UserDefined1, UserDefined2, UserDefined3,"
                l_strSQL = l_strSQL & " Collection, Judgment, PendingJudgment, Solicitation,"
                l_strSQL = l_strSQL & " WhoAssigned, ContractsOut"
                l_strSQL = l_strSQL & " FROM Judgment WHERE"
                l_strSQL = l_strSQL & " (Satisfied = FALSE OR Satisfied IS NULL) AND"
                l_strSQL = l_strSQL & " (Closed = FALSE OR Closed IS NULL) AND"
                l_strSQL = l_strSQL & " (PendingBK = FALSE OR PendingBK IS NULL) AND"
                l_strSQL = l_strSQL & " (ContractsOut = FALSE OR ContractsOut IS NULL) AND"
                l_strSQL = l_strSQL & " (Purged = FALSE OR Purged IS NULL)"
                If l_shoFilter = 1 Then
                    l_strSQL = l_strSQL & " AND WhoAssigned = '" & Replace(l_strAssignedTo, "'", "''") & "'"
                End If
                If l_shoCurrentDatabase > 1 Then
                    l_strSQL = l_strSQL & " AND OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "'"
                End If
                ' Same window as the expiring agreements list, using SOLDate and m_lngExpiringSOL.
                l_strSQL = l_strSQL & " AND CurrentDate >= SOLDate - " & m_lngExpiringSOL
                ' Sorted by SOLDate, earliest first, so dates already passed lead the list.
                l_strSQL = l_strSQL & " ORDER BY SOLDate;"
                If l_shoCurrentDatabase > 1 Then
                    m_strSQL = l_strSQL
                    OnlineSQL()
                    l_strSQL = m_strSQL
                End If
                Select Case l_shoCurrentDatabase
                    Case 1
                        'open recordset.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                    Case 2
                        'open recordset.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                    Case 3
                        'open recordset.
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                    Case 4
                        'open recordset.
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                    Case 5
                        'open recordset.
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapter = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    Case Else
                End Select
                m_recSelect.Clear()
                m_daDataAdapter.Fill(m_recSelect)
            Catch ex As Exception
                MsgBox("Error getting expiring SOL")
                Me.Close()
                Exit Sub
            End Try
            ' With no rows the list stays empty, and lblExpiringSOLHead keeps its earlier text.
            If m_recSelect.Rows.Count > 0 Then
                Try
                    For l_intCount = 0 To m_recSelect.Rows.Count - 1
                        m_shoStatusBar = m_shoStatusBar + 1
                        If m_shoStatusBar > m_shoBarMax Then
                            m_shoStatusBar = 0
                        End If
                        ProgressBar1.Value = m_shoStatusBar
                        ProgressBar1.Refresh()
                        System.Windows.Forms.Application.DoEvents()
                        If m_shoCancel = 1 Then
                            Me.Close()
                            Exit Sub
                        End If
                        l_strCaseNumber = Trim(m_recSelect.Rows(l_intCount).Item("AccountNumber").ToString)
                        ' WhoAssigned is read for the user column that this list adds.
                        l_strAccountStatus = Trim(m_recSelect.Rows(l_intCount).Item("WhoAssigned").ToString)
                        l_strDebtorName = Trim(m_recSelect.Rows(l_intCount).Item("JD_Agreement_Name").ToString)
                        l_strAgreementExpire = Trim(m_recSelect.Rows(l_intCount).Item("SOLDate").ToString)
                        ' An empty SOLDate makes CDate throw in the same way.
                        l_dtmAgreementExpire = CDate(l_strAgreementExpire)
                        ' Same overwrite order and user-defined mapping as the expiring agreements
                        ' list.
                        l_strAccountType = ""
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("UserDefined1").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Judgment"
                            If m_strUserDefinedType1 = "1" Then
                                l_strAccountType = "Collection"
                            End If
                            If m_strUserDefinedType1 = "3" Then
                                l_strAccountType = "Solicitation"
                            End If
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("UserDefined2").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Judgment"
                            If m_strUserDefinedType2 = "1" Then
                                l_strAccountType = "Collection"
                            End If
                            If m_strUserDefinedType2 = "3" Then
                                l_strAccountType = "Solicitation"
                            End If
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("UserDefined3").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Judgment"
                            If m_strUserDefinedType3 = "1" Then
                                l_strAccountType = "Collection"
                            End If
                            If m_strUserDefinedType3 = "3" Then
                                l_strAccountType = "Solicitation"
                            End If
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Assigned").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Assigned"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Collection").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Collection"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Judgment").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Judgment"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("PendingJudgment").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Pending Judgment"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("Solicitation").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Solicitation"
                        End If
                        l_strValue = Trim(m_recSelect.Rows(l_intCount).Item("ContractsOut").ToString)
                        If UCase(l_strValue) = "TRUE" Then
                            l_strAccountType = "Contracts Out"
                        End If
                        ' The date is cut to 13 chars. The name runs to column 45 (32 chars), then
                        ' 3 spaces and the user up to column 63 (15 chars), then 2 spaces and the
                        ' type.
                        l_strResult = CStr(l_dtmAgreementExpire) & Space(15)
                        strHeader = "Date" & Space(15)
                        l_strResult = Strings.Left(l_strResult, 13) & l_strDebtorName & Space(65)
                        strHeader = Strings.Left(strHeader, 13) & "Debtor Name" & Space(65)
                        l_strResult = Strings.Left(l_strResult, 45) & Space(3) & l_strAccountStatus & Space(25)
                        strHeader = Strings.Left(strHeader, 45) & Space(3) & "User" & Space(25)
                        l_strResult = Strings.Left(l_strResult, 63) & Space(2) & l_strAccountType & Space(25)
                        strHeader = Strings.Left(strHeader, 63) & Space(2) & "Account Type"
                        ' As in the agreements list, "#" sits at column 151 after the pad to 120
                        ' and 30 spaces.
                        l_strResult = Strings.Left(l_strResult, 120) & Space(30) & "#" & l_strCaseNumber
                        l_strResult = l_strResult & Space(50)
                        l_strResult = l_strResult & "####" & p_strOnlineID(l_shoCurrentDatabase)
                        l_strResult = l_strResult & "#####" & Trim(CStr(l_shoCurrentDatabase))
                        lstExpiringSOL.Items.Add(l_strResult)
                    Next l_intCount
                    lblExpiringSOLHead.Text = strHeader
                Catch ex As Exception
                    MsgBox("Error populating Expiring SOL list box")
                    Me.Close()
                    Exit Sub
                End Try
            End If
        End If

        'create a recordset with the letters.
        Try
            ' Runs only when printing is scheduled for this database. Otherwise the need-to-print
            ' count stays 0.
            If RecoveryModule.p_shoPrintScheduled(l_shoCurrentDatabase) = 1 Then
                ' Both PrintDate and TodayDate are LetterTable columns. Which letters count as due
                ' depends on each row's own TodayDate value, not on any date taken in this method.
                l_strSQL = "UPDATE LetterTable SET Tagged = ''"
                l_strSQL = l_strSQL & " WHERE PrintDate <= TodayDate"
                If l_shoCurrentDatabase > 1 Then
                    ' Databases 2 to 5 limit the update to their OnlineID and end the statement
                    ' here. Database 1 adds its semicolon in the Case below.
                    l_strSQL = l_strSQL & " AND OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "';"
                End If
                Select Case l_shoCurrentDatabase
                    Case 1
                        l_strSQL = l_strSQL & ";"
                        'Remove the tagged X's
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_command.CommandText = l_strSQL
                        ' The rows-affected count from ExecuteNonQuery is the number of due
                        ' letters and feeds lblNeedToPrint.
                        l_lngDidChange = m_command.ExecuteNonQuery
                    Case 2
                        'Remove the tagged X's
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_commandDB2.CommandText = l_strSQL
                        Try
                            l_lngDidChange = m_commandDB2.ExecuteNonQuery
                        Catch ex As Exception
                            ' Same single retry on the listed message texts, with the same wait.
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                 InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                 InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    'Remove the tagged X's
                                    l_lngDidChange = m_commandDB2.ExecuteNonQuery
                                Catch exp As Exception
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 3
                        'Remove the tagged X's
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_commandDB3.CommandText = l_strSQL
                        Try
                            l_lngDidChange = m_commandDB3.ExecuteNonQuery
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                 InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                 InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    'Remove the tagged X's
                                    l_lngDidChange = m_commandDB3.ExecuteNonQuery
                                Catch exp As Exception
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 4
                        'Remove the tagged X's
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_commandDB4.CommandText = l_strSQL
                        Try
                            l_lngDidChange = m_commandDB4.ExecuteNonQuery
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                 InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                 InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    'Remove the tagged X's
                                    l_lngDidChange = m_commandDB4.ExecuteNonQuery
                                Catch exp As Exception
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 5
                        'Remove the tagged X's
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_commandDB5.CommandText = l_strSQL
                        Try
                            l_lngDidChange = m_commandDB5.ExecuteNonQuery
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                 InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                 InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    'Remove the tagged X's
                                    l_lngDidChange = m_commandDB5.ExecuteNonQuery
                                Catch exp As Exception
                                    MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exp.Message & "   " & exp.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - To Do List Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case Else
                End Select
                ' l_shoNeedToPrint starts at 0, the default for Short, so after this line it holds
                ' the due-letter count.
                l_shoNeedToPrint = l_shoNeedToPrint + CDbl(Trim(Str(l_lngDidChange)))
            End If
        Catch ex As Exception
            ' Reached by database 1 failures and by the conversion above. This path closes the
            ' form.
            MsgBox("Error removing tagged from lettertable table")
            Me.Close()
            Exit Sub
        End Try
        Try
            ' The mark query runs under the same schedule test, so m_recSelectMark is refilled
            ' only when the tags have just been cleared.
            If RecoveryModule.p_shoPrintScheduled(l_shoCurrentDatabase) = 1 Then
                ' Loads the same due letters, AccountNumber and IDNumber only, into
                ' m_recSelectMark. This separate table leaves the m_recSelect results alone, and
                ' it stays filled after this method returns.
                l_strSQL = "SELECT AccountNumber, IDNumber FROM LetterTable"
                ' Uses the same due-letter condition as the update above, so both work on the same
                ' set of LetterTable rows.
                l_strSQL = l_strSQL & " WHERE PrintDate <= TodayDate"
                If l_shoCurrentDatabase > 1 Then
                    ' Databases 2 to 5 end the statement here. Database 1 gets its semicolon in
                    ' its Case.
                    l_strSQL = l_strSQL & " AND OnlineID = '" & p_strOnlineID(l_shoCurrentDatabase) & "';"
                End If
                Select Case l_shoCurrentDatabase
                    Case 1
                        l_strSQL = l_strSQL & ";"
                        'open recordset.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_daDataAdapterMark = New OleDb.OleDbDataAdapter(l_strSQL, m_Connection)
                    Case 2
                        'open recordset.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_daDataAdapterMark = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB2)
                    Case 3
                        'open recordset.
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_daDataAdapterMark = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB3)
                    Case 4
                        'open recordset.
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_daDataAdapterMark = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB4)
                    Case 5
                        'open recordset.
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_daDataAdapterMark = New OleDb.OleDbDataAdapter(l_strSQL, m_ConnectionDB5)
                    Case Else
                End Select
                m_recSelectMark.Clear()
                ' m_recSelectMark is cleared first, so rows from an earlier run are not kept
                ' alongside the new ones.
                m_daDataAdapterMark.Fill(m_recSelectMark)
            End If
        Catch ex As Exception
            MsgBox("Error getting letter data")
            Me.Close()
            Exit Sub
        End Try

        ' Set only after every section has finished without error.
        m_shoListClear = 1

        ' Counts include every item, so the possible-exam count includes its county heading and
        ' blank rows.
        lblLatePayments.Text = lstLatePayments.Items.Count
        lblContractsOut.Text = lstContractsOut.Items.Count
        lblAgreementsDue.Text = lstExpiringAgreements.Items.Count
        lblSOLDue.Text = lstExpiringSOL.Items.Count
        lblPossGarnishments.Text = lstPossGarnishments.Items.Count
        lblPossDebtorExams1.Text = lstPossDebtorExams.Items.Count
        lblActiveDebtorExams.Text = lstDebtorExams.Items.Count
        ' lstGarnishment is counted as it stands, since no section in this method clears or fills
        ' it.
        lblActiveGarnishments.Text = lstGarnishment.Items.Count
        lblVerifyAddresses1.Text = lstVerifyAddresses.Items.Count
        ' Trim removes the leading space that Str puts before a non-negative number.
        lblNeedToPrint.Text = Trim(Str(l_shoNeedToPrint))


        ' Reopens the view the user last came from. Each branch clears p_strLastToDo, so at most
        ' one matches. "account", "debtor", "creditor", "garnishment" and "wip" name no section
        ' above, so with m_shoPopDone = 1 they rebuild no list and only reopen a view.
        If p_strLastToDo = "account" Then
            ' The radio button is checked first and GetMarked runs after it. The debtor and
            ' creditor branches below follow the same order with their own buttons.
            rdoAccounts.Checked = True
            GetMarked()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "debtor" Then
            rdoDebtors.Checked = True
            GetMarked()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "creditor" Then
            rdoCreditors.Checked = True
            GetMarked()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "garnishment" Then
            GetGarnishment()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "possgarnishments" Then
            ' On a run that rebuilt only this section, its view opens here right after the list
            ' was filled.
            PossGarnishment()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "debtorexams" Then
            DebtorExams()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "possdebtorexams" Then
            PossDebtorExams()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "latepayments" Then
            LatePayments()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "verifyaddresses" Then
            VerifyAddresses()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "expiringsol" Then
            ExpiringSOL()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "expiringagreements" Then
            ExpiringAgreements()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "contractsout" Then
            CheckContractsOut()
            p_strLastToDo = ""
        End If
        If p_strLastToDo = "wip" Then
            WIP()
            p_strLastToDo = ""
        End If

        ' Reached only when no step returned early. After an early return m_shoPopDone keeps its
        ' value, so a first run that stopped partway still rebuilds every section on the next
        ' call.
        Cursor.Current = Cursors.Default
        EnableButtons()
        ' From here on, calls rebuild only the section named in p_strLastToDo.
        m_shoPopDone = 1

    End Sub

End Class
