' Loads one account, keyed by m_strAccountNumber, into this form when it is shown. p_shoDataBase
' picks the data source: database 1 works through m_Connection, and databases 2 to 5 need
' p_shoHasInternet and are filtered by OnlineID. DoOnShown first clears the payment tags and reads
' the Judgment row into the controls. It then claims the account through WhoOpened and
' RPSyncLockAcc, fills the user, debtor, creditor, letter and label lists, and calls the Populate
' routines of this partial class. The form-wide m_shoOnShow, m_shoSkipPaymentUpdate and
' m_sho...Changed flags are raised while loading and cleared at the end.
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole load in one pass on the UI thread, and each query blocks until it is done.
    ''' The Judgment row for m_strAccountNumber decides the path: with no row, the form reports an
    ''' invalid account and closes. When a database error still fails after its retries, the method
    ''' shows a critical message box and returns at once. The later steps then do not run, including
    ''' EnableButtons, the cursor reset and the timer restarts.
    ''' </summary>
    Private Sub DoOnShown()

        ' TimerSync is switched off for the whole load and is turned back on only as the last step
        ' of the successful path, so any early Exit Sub or Me.Close leaves it off.
        TimerSync.Enabled = False
        Dim dteDate As Date
        Dim dteMinDate As Date
        Dim dteMaxDate As Date
        ' These are the date-picker limits used after the payment load. shoMinDays of -7 lets
        ' pickers go one week into the past. shoDaysOut of 60 caps the payment, letter and
        ' debtor-screen pickers, and it is later raised to 180 for the DateTimePicker, expense and
        ' start/end pickers.
        Dim shoMinDays As Int16 = CShort(-7)
        Dim shoDaysOut As Int16 = CShort(60)

        ' Both flags stay 1 through PopulatePayment. Both are cleared just before UpdatePayments.
        ' m_shoOnShow is then raised again while the date pickers are set, and cleared for good
        ' together with the change flags at the end.
        m_shoSkipPaymentUpdate = 1
        m_shoOnShow = 1
        ' Buttons stay disabled until EnableButtons near the end of the successful path. DoEvents
        ' then handles pending window messages before the long blocking queries start.
        DisableButtons()


        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim shoNumberOfMonths As Int16
        Dim dteDate1 As Date
        Dim dteDate2 As Date
        Dim strReviewDate As String
        Dim shoDebtor As Int16
        Dim lngCount As Long
        Dim shoPosition As Int16
        Dim strName, strID As String
        Dim strFirst As String
        Dim strDate As String
        Dim strAmount As String
        Dim strActive As String
        Dim strSQL As String
        Dim shoDebtor1DebtPool As Int16

        ' Arrays declared with upper bound 10 hold indexes 0 to 10. Only 1 to 10 are used, one for
        ' each of the ten numbered review columns of the Judgment row.
        Dim strReviewDate2(10) As String
        Dim strReviewDescription2(10) As String
        Dim strReviewAssigned2(10) As String
        Dim strReviewAmount2(10) As String


        ' Set to 0 for a normal load. The invalid-account branch at the end sets it to 99 before
        ' closing the form.
        m_shoWhereToGo = 0

        ' The button becomes visible if any of the three creditor date boxes holds text. This runs
        ' before the account is read, so it reflects whatever those boxes held when the form was
        ' shown.
        cmdMoveJC1.Visible = False

        If txtCreditorDate10.Text > "" Then cmdMoveJC1.Visible = True
        If txtCreditorDate11.Text > "" Then cmdMoveJC1.Visible = True
        If txtCreditorDate12.Text > "" Then cmdMoveJC1.Visible = True


        ' The restore button is offered only for database 1, and only when m_shoIsAdmin is 1.
        ' Everyone else sees lblRestore in its place.
        cmdPopRestore.Visible = False
        lblRestore.Visible = True

        If p_shoDataBase = 1 And m_shoIsAdmin = 1 Then
            lblRestore.Visible = False
            cmdPopRestore.Visible = True

        End If

        ' Databases above 1 are checked for an internet connection first. TimerInternet is paused
        ' during CheckInternet and resumed only when p_shoHasInternet comes back nonzero. On 0 the
        ' method returns with the buttons still disabled and the form open, unlike the later
        ' checks, which also close it.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                Exit Sub
            End If
            TimerInternet.Enabled = True
        End If


        ' Only the drop-down item lists are cleared. The Text of each box is overwritten from the
        ' Judgment row further down.
        cboPNameLine1.Items.Clear()
        cboPNameLine2.Items.Clear()
        cboPNameLine3.Items.Clear()

        cboPlain1Address.Items.Clear()
        cboPlain2Address.Items.Clear()
        cboPlain3Address.Items.Clear()

        cboDNameLine1.Items.Clear()
        cboDNameLine2.Items.Clear()
        cboDNameLine3.Items.Clear()

        cboDef1Address.Items.Clear()
        cboDef2Address.Items.Clear()
        cboDef3Address.Items.Clear()


        ' Clears the Tagged column on every Payment2 row of this account before anything else is
        ' read. Each Replace doubles single quotes so the value stays inside its SQL literal; for
        ' example, A'B becomes A''B.
        strSQL = "UPDATE Payment2 SET Tagged = ''"
        strSQL = strSQL + " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''") & "'"
        ' For databases above 1, the statement is narrowed to the current OnlineID and gets its
        ' closing semicolon here. Database 1 has no OnlineID filter and gets its semicolon inside
        ' Case 1. Most statements below follow the same two-way pattern.
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"

        ' p_shoDataBase picks the connection and command pair. Value 1 uses m_command on
        ' m_Connection, and values 2 to 5 use m_commandDBn on m_ConnectionDBn. A value outside 1
        ' to 5 matches no Case, so nothing is executed.
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL + ";"
                ' A connection found Closed or Broken is reopened through GetConnection before
                ' use. A connection in any other state is used as it is.
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_command.CommandText = strSQL
                Try
                    m_command.ExecuteNonQuery()
                Catch ex As Exception
                    ' Only a message containing one of these three phrases earns a single retry.
                    ' The message is upper-cased first, so letter case does not matter. Any other
                    ' failure goes straight to the error box, and both paths end the method if the
                    ' statement cannot run.
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        ' Thread.Sleep takes milliseconds, so with p_shoTimer at 100 the pause
                        ' before the retry is 700 ms. The retry reuses the same CommandText and
                        ' connection without checking its state again.
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex1 As Exception
                            ' The retry failed as well. The message, stack trace and SQL text are
                            ' shown in a critical box, and the method stops with the buttons still
                            ' disabled.
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        ' A failure not matching the three retryable phrases is reported at once,
                        ' without a retry.
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

                ' When p_shoUseBK is 1, the same statement runs again on m_Connection1 with the
                ' same retry rules, so both connections receive the update. A failure there also
                ' ends the method.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                End If

            ' Databases 2 to 5 run the statement once with the same single retry and have no
            ' second-connection copy.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try


            ' Case 3 sets CommandText inside the Try and again before the retry. Otherwise it
            ' behaves like the other cases.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                Try
                    m_commandDB3.CommandText = strSQL
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.CommandText = strSQL
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_commandDB4.CommandText = strSQL
                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_commandDB5.CommandText = strSQL
                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

        End Select


        ' p_shoHasInternet is read again before the next query. Here a 0 simply returns, whereas
        ' the checks after the account row is loaded also set m_shoSkipClose and close the form.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Exit Sub
        End If

        ' Fetches every column of the account's Judgment row. Only the first returned row is used
        ' below.
        strSQL = "SELECT Judgment.* From Judgment WHERE"
        strSQL = strSQL & " AccountNumber = '" & Replace(m_strAccountNumber, "'", "''") & "'"
        If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"


        ' Builds a new adapter on the chosen connection. With p_shoDataBase outside 1 to 5, no
        ' adapter is built here and m_daDataAdapterA keeps whatever it held before.
        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL + ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_daDataAdapterA = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                m_daDataAdapterA = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_daDataAdapterA = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_daDataAdapterA = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_daDataAdapterA = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select


        ' Fill appends rows, so the table is cleared first. Without the clear, rows left from an
        ' earlier fill would stay and Rows(0) could belong to another account.
        m_recSelectA.Clear()
        m_daDataAdapterA.Fill(m_recSelectA)
        ' Zero rows means the account number was not found, and control goes to the Else branch at
        ' the very end.
        If m_recSelectA.Rows.Count > 0 Then
            ' A null column reads as an empty string through ToString. Creditor IDs are copied
            ' only when nonblank, so a blank column leaves m_strCreditor1ID or m_strCreditor2ID at
            ' the value they held before this method ran.
            strID = Trim(m_recSelectA.Rows(0)("CreditorID").ToString)
            If strID > "" Then
                m_strCreditor1ID = strID
            End If
            strID = Trim(m_recSelectA.Rows(0)("CreditorID2").ToString)
            If strID > "" Then
                m_strCreditor2ID = strID
            End If

            ' m_shoC2isBrisanix is set only for this exact second-creditor ID when the current
            ' online ID equals p_strMibelioID. Nothing in this method sets it back to 0.
            If m_strCreditor2ID = "1120201184126PM11072M9" And p_strOnlineID(p_shoDataBase) = p_strMibelioID Then
                m_shoC2isBrisanix = 1
            End If
            ' The status flags below are tested in a fixed order, and each TRUE one overwrites
            ' lblHeader, so when several are set the last wins; for example, Solicitation beats
            ' Purged. m_shoAccountType changes only for the three user-defined types (their
            ' configured type), Collection (1), ContractsOut (3) and Solicitation (3).
            m_shoAccountType = 0


            ' A Boolean column converts to the text True or False, so the upper-cased comparison
            ' with TRUE matches a true value. A null or false column leaves the radio untouched.
            strActive = Trim(m_recSelectA.Rows(0)("UserDefined1").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = m_strUserDefinedName1
                m_shoAccountType = m_shoUserDefinedType1
                rdoUserDefined1.Checked = True
            End If
            strActive = Trim(m_recSelectA.Rows(0)("UserDefined2").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = m_strUserDefinedName2
                m_shoAccountType = m_shoUserDefinedType2
                rdoUserDefined2.Checked = True
            End If
            strActive = Trim(m_recSelectA.Rows(0)("UserDefined3").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = m_strUserDefinedName3
                m_shoAccountType = m_shoUserDefinedType3
                rdoUserDefined3.Checked = True
            End If

            strActive = Trim(m_recSelectA.Rows(0)("Assigned").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = "Assigned"
                rdoAssigned.Checked = True
            End If

            ' Collection also ticks both collection check boxes and enables cboCollectionType.
            ' Nothing in this method unticks them or disables the box when the flag is false.
            strActive = Trim(m_recSelectA.Rows(0)("Collection").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = "Collection"
                m_shoAccountType = 1
                rdoCollection.Checked = True
                chkIsCollection1.Checked = True
                chkIsCollection2.Checked = True
                cboCollectionType.Enabled = True

            End If
            strActive = Trim(m_recSelectA.Rows(0)("Satisfied").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = "Satisfied"
                rdoSatisfied.Checked = True
            End If
            strActive = Trim(m_recSelectA.Rows(0)("Closed").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = "Closed"
                rdoClosed.Checked = True
            End If
            ' ContractsOut sets m_shoAccountType to 3, which replaces the 1 set by Collection when
            ' both flags are TRUE.
            strActive = Trim(m_recSelectA.Rows(0)("ContractsOut").ToString)
            If UCase(strActive) = "TRUE" Then
                m_shoAccountType = 3
                lblHeader.Text = "Contracts Out"
                rdoContractsOut.Checked = True
            End If
            ' Judgment ticks both judgment check boxes and enables cboStateName, and leaves
            ' m_shoAccountType as it is.
            strActive = Trim(m_recSelectA.Rows(0)("Judgment").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = "Judgment"
                rdoJudgment.Checked = True
                chkIsJudgment1.Checked = True
                chkIsJudgment2.Checked = True
                cboStateName.Enabled = True
            End If
            strActive = Trim(m_recSelectA.Rows(0)("PendingBK").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = "PendingBK"
                rdoPendingBK.Checked = True
            End If
            strActive = Trim(m_recSelectA.Rows(0)("PendingJudgment").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = "Pending Judgment"
                rdoPendingJudgment.Checked = True
            End If

            ' The delete button is hidden first. It is shown again only for a Purged account, and
            ' only when m_shoDeleteRecord is 1.
            cmdDeleteAccount.Visible = False
            strActive = Trim(m_recSelectA.Rows(0)("Purged").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = "Purged"
                rdoPurged.Checked = True
                If m_shoDeleteRecord = 1 Then
                    cmdDeleteAccount.Visible = True
                End If
            End If
            strActive = Trim(m_recSelectA.Rows(0)("Solicitation").ToString)
            If UCase(strActive) = "TRUE" Then
                lblHeader.Text = "Solicitation"
                m_shoAccountType = 3
                rdoSolicitation.Checked = True
            End If


            ' txtAccountType encodes the checked radio as a number from 1 to 13. Every radio is
            ' tested, so if more than one were checked the later line would win; with Judgment and
            ' Closed both checked, the text would end as 12.
            If rdoJudgment.Checked Then txtAccountType.Text = "1"
            If rdoCollection.Checked Then txtAccountType.Text = "2"
            If rdoSolicitation.Checked Then txtAccountType.Text = "3"
            If rdoUserDefined1.Checked Then txtAccountType.Text = "4"
            If rdoPendingBK.Checked Then txtAccountType.Text = "5"
            If rdoPendingJudgment.Checked Then txtAccountType.Text = "6"
            If rdoAssigned.Checked Then txtAccountType.Text = "7"
            If rdoSatisfied.Checked Then txtAccountType.Text = "8"
            If rdoPurged.Checked Then txtAccountType.Text = "9"
            If rdoUserDefined2.Checked Then txtAccountType.Text = "10"
            If rdoUserDefined3.Checked Then txtAccountType.Text = "11"
            If rdoClosed.Checked Then txtAccountType.Text = "12"
            If rdoContractsOut.Checked Then txtAccountType.Text = "13"


            SetCollectionJudgmentLabels()
            SetLetterNames()


            lblAccountNumber.Text = m_strAccountNumber
            lblAccountNumber1.Text = "Account:  " & m_strAccountNumber
            ' A blank CaseNumber falls back to the account number itself.
            strID = Trim(m_recSelectA.Rows(0)("CaseNumber").ToString)
            txtCaseNumber.Text = strID
            If txtCaseNumber.Text = "" Then txtCaseNumber.Text = m_strAccountNumber

            strID = Trim(m_recSelectA.Rows(0)("JC_AGREEMENT_NAME").ToString)
            txtJCAgreementName.Text = strID

            strID = Trim(m_recSelectA.Rows(0)("JD_AGREEMENT_NAME").ToString)
            txtJDAgreementName.Text = strID

            ' The PNAMELINE, PLAINnADDRESS, DNAMELINE and DEFnADDRESS values go into the Text of
            ' the combo boxes whose item lists were cleared at the start.
            strID = Trim(m_recSelectA.Rows(0)("PNAMELINE1").ToString)
            cboPNameLine1.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("PNAMELINE2").ToString)
            cboPNameLine2.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("PNAMELINE3").ToString)
            cboPNameLine3.Text = strID

            strID = Trim(m_recSelectA.Rows(0)("PLAIN1ADDRESS").ToString)
            cboPlain1Address.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("PLAIN2ADDRESS").ToString)
            cboPlain2Address.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("PLAIN3ADDRESS").ToString)
            cboPlain3Address.Text = strID

            strID = Trim(m_recSelectA.Rows(0)("DNAMELINE1").ToString)
            cboDNameLine1.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("DNAMELINE2").ToString)
            cboDNameLine2.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("DNAMELINE3").ToString)
            cboDNameLine3.Text = strID

            strID = Trim(m_recSelectA.Rows(0)("DEF1ADDRESS").ToString)
            cboDef1Address.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("DEF2ADDRESS").ToString)
            cboDef2Address.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("DEF3ADDRESS").ToString)
            cboDef3Address.Text = strID


            strID = Trim(m_recSelectA.Rows(0)("COURT").ToString)
            cboCourt.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("CourtAddress").ToString)
            txtCourtAddress.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("COUNTY_PREFIX").ToString)
            txtCountyPrefix.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("COUNTY_POSTFIX").ToString)
            txtCountyPostfix.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("COUNTY").ToString)
            txtCounty.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("STATE").ToString)
            txtState.Text = strID

            ' Money columns are shown through FormatCurrency, which follows the current culture;
            ' in an en-US setting, 1234.5 becomes $1,234.50. A blank column shows the literal
            ' $0.00 instead. A filled column must hold a number FormatCurrency can read.
            strID = Trim(m_recSelectA.Rows(0)("AMOUNT").ToString)
            If strID > "" Then
                txtAmount.Text = strID
                txtAmount.Text = FormatCurrency(txtAmount.Text)
            Else
                txtAmount.Text = "$0.00"
            End If
            ' The Date from CDate is converted back to text when it is assigned to Text, so it
            ' shows in the short date form, and a midnight time shows as the date alone. A blank
            ' column leaves the box empty.
            strDate = Trim(m_recSelectA.Rows(0)("AWARDDATE").ToString)
            If strDate > "" Then
                ' DateTimePicker13 gets the award date only when one exists; on a blank column it
                ' keeps its current value while the text box is emptied. DateTimePicker13 and 14
                ' are not among the pickers given date limits later in this method.
                DateTimePicker13.Value = CDate(strDate)
                txtAwardDate.Text = CDate(strDate)
            Else
                txtAwardDate.Text = ""
            End If
            strDate = Trim(m_recSelectA.Rows(0)("INTERESTDATE").ToString)
            If strDate > "" Then
                DateTimePicker14.Value = CDate(strDate)
                txtInterestDate.Text = CDate(strDate)
            Else
                txtInterestDate.Text = ""
            End If

            ' APR is shown as stored, without formatting. CompoundAPR and CourtCostInterest start
            ' unticked and are ticked only when their column is TRUE.
            strID = Trim(m_recSelectA.Rows(0)("APR").ToString)
            txtAPR.Text = strID
            chkCompoundAPR.Checked = False
            strActive = Trim(m_recSelectA.Rows(0)("CompoundAPR").ToString)
            If UCase(strActive) = "TRUE" Then chkCompoundAPR.Checked = True

            strID = Trim(m_recSelectA.Rows(0)("COURTCOST").ToString)
            If strID > "" Then
                txtCourtCost.Text = strID
                txtCourtCost.Text = FormatCurrency(txtCourtCost.Text)
            Else
                txtCourtCost.Text = "$0.00"
            End If
            chkCourtCostInterest.Checked = False
            strActive = Trim(m_recSelectA.Rows(0)("CourtCostInterest").ToString)
            If UCase(strActive) = "TRUE" Then chkCourtCostInterest.Checked = True

            strID = Trim(m_recSelectA.Rows(0)("OJCFees").ToString)
            If strID > "" Then
                txtOJCFees.Text = strID
                txtOJCFees.Text = FormatCurrency(txtOJCFees.Text)
            Else
                txtOJCFees.Text = "$0.00"
            End If

            strID = Trim(m_recSelectA.Rows(0)("CreditorFees").ToString)
            If strID > "" Then
                txtCreditorFees.Text = strID
                txtCreditorFees.Text = FormatCurrency(txtCreditorFees.Text)
            Else
                txtCreditorFees.Text = "$0.00"
            End If


            strID = Trim(m_recSelectA.Rows(0)("AttorneyFees").ToString)
            If strID > "" Then
                txtAttorneyFees.Text = strID
                txtAttorneyFees.Text = FormatCurrency(txtAttorneyFees.Text)
            Else
                txtAttorneyFees.Text = "$0.00"
            End If

            strID = Trim(m_recSelectA.Rows(0)("PreJudgmentInterest").ToString)
            If strID > "" Then
                txtPreJudgmentInterest.Text = strID
                txtPreJudgmentInterest.Text = FormatCurrency(txtPreJudgmentInterest.Text)
            Else
                txtPreJudgmentInterest.Text = "$0.00"
            End If

            strID = Trim(m_recSelectA.Rows(0)("COLLECTED").ToString)
            If strID > "" Then
                txtCollected.Text = strID
                txtCollected.Text = FormatCurrency(txtCollected.Text)
            Else
                txtCollected.Text = "$0.00"
            End If

            ' JudgeType and SOL are copied as stored text. txtSOL feeds the end-date calculation
            ' just below.
            strID = Trim(m_recSelectA.Rows(0)("JudgeType").ToString)
            cboJudgeType.Text = strID

            strID = Trim(m_recSelectA.Rows(0)("SOL").ToString)
            txtSOL.Text = strID

            strDate = Trim(m_recSelectA.Rows(0)("SOLStartDate").ToString)
            If strDate > "" Then
                txtSOLStartDate.Text = CDate(strDate)
            Else
                txtSOLStartDate.Text = ""
            End If

            ' txtSOLDate is the start date plus Val(txtSOL) whole years, added through
            ' DateInterval.Year. For example, a start of 1/15/YYYY with SOL 6 gives 1/15/(YYYY+6).
            ' Val returns 0 for blank or non-numeric text, so the end date then equals the start
            ' date.
            If txtSOLStartDate.Text = "" Then txtSOLDate.Text = ""
            If txtSOLStartDate.Text > "" Then
                shoNumberOfMonths = CShort(Val(txtSOL.Text))
                dteDate1 = CDate(txtSOLStartDate.Text)
                dteDate2 = DateAdd(DateInterval.Year, shoNumberOfMonths, dteDate1)
                txtSOLDate.Text = dteDate2
            End If

            ' CourtOrderedPayment follows the same money rule as the fields above: formatted when
            ' present, $0.00 when blank.
            strID = Trim(m_recSelectA.Rows(0)("CourtOrderedPayment").ToString)
            If strID > "" Then
                txtCourtOrderedPayment.Text = strID
                txtCourtOrderedPayment.Text = FormatCurrency(txtCourtOrderedPayment.Text)
            Else
                txtCourtOrderedPayment.Text = "$0.00"
            End If

            ' m_strAccountNotes keeps a copy of the remarks exactly as they were loaded, alongside
            ' the editable txtMemo.
            strID = Trim(m_recSelectA.Rows(0)("REMARKS").ToString)
            txtMemo.Text = strID
            m_strAccountNotes = txtMemo.Text


            strID = Trim(m_recSelectA.Rows(0)("ClientNotes").ToString)
            txtClientNotes.Text = strID

            strDate = Trim(m_recSelectA.Rows(0)("AGREEMENTSENT").ToString)
            If strDate > "" Then
                txtAgreementSent.Text = CDate(strDate)
            Else
                txtAgreementSent.Text = ""
            End If
            strDate = Trim(m_recSelectA.Rows(0)("FollowUp1").ToString)
            If strDate > "" Then
                txtFollowUp1.Text = CDate(strDate)
            Else
                txtFollowUp1.Text = ""
            End If
            strDate = Trim(m_recSelectA.Rows(0)("FollowUp2").ToString)
            If strDate > "" Then
                txtFollowUp2.Text = CDate(strDate)
            Else
                txtFollowUp2.Text = ""
            End If
            strDate = Trim(m_recSelectA.Rows(0)("AGREEMENTRECEIVED").ToString)
            If strDate > "" Then
                txtAgreementReceived.Text = CDate(strDate)
            Else
                txtAgreementReceived.Text = ""
            End If

            ' strDate still holds the AGREEMENTRECEIVED value read just above. A Collection
            ' account with no received date therefore shows today's date instead, and the row
            ' itself is not changed here.
            If rdoCollection.Checked And strDate = "" Then
                txtAgreementReceived.Text = CStr(Today)
            End If

            strDate = Trim(m_recSelectA.Rows(0)("AGREEMENT_EXPIRES").ToString)
            If strDate > "" Then
                txtAgreementExpires.Text = CDate(strDate)
            Else
                txtAgreementExpires.Text = ""
            End If
            strDate = Trim(m_recSelectA.Rows(0)("ClosedDate").ToString)
            If strDate > "" Then
                txtClosedDate.Text = CDate(strDate)
            Else
                txtClosedDate.Text = ""
            End If
            ' ReasonForClose is plain text. The closed and satisfied dates use the same
            ' blank-or-date rule as the other date fields.
            strID = Trim(m_recSelectA.Rows(0)("ReasonForClose").ToString)
            txtReasonForClose.Text = strID

            strDate = Trim(m_recSelectA.Rows(0)("SatisfiedDate").ToString)
            If strDate > "" Then
                txtSatisfiedDate.Text = CDate(strDate)
            Else
                txtSatisfiedDate.Text = ""
            End If
            ' Each check box is cleared first and ticked only when its column is TRUE, so a null
            ' or FALSE column leaves it unticked.
            chkActiveDebtorExam.Checked = False
            strActive = Trim(m_recSelectA.Rows(0)("ActiveDebtorExam").ToString)
            If UCase(strActive) = "TRUE" Then chkActiveDebtorExam.Checked = True
            chkPossDebtorExam.Checked = False
            strActive = Trim(m_recSelectA.Rows(0)("PossDebtorExam").ToString)
            If UCase(strActive) = "TRUE" Then chkPossDebtorExam.Checked = True
            chkActiveExecution.Checked = False
            strActive = Trim(m_recSelectA.Rows(0)("Active_Execution").ToString)
            If UCase(strActive) = "TRUE" Then chkActiveExecution.Checked = True
            chkActivePayments.Checked = False
            strActive = Trim(m_recSelectA.Rows(0)("ActivePayments").ToString)
            If UCase(strActive) = "TRUE" Then chkActivePayments.Checked = True
            ' The single MARKED column drives two check boxes together.
            chkMarked.Checked = False
            chkMarkedPrint.Checked = False
            strActive = Trim(m_recSelectA.Rows(0)("MARKED").ToString)
            If UCase(strActive) = "TRUE" Then
                chkMarked.Checked = True
                chkMarkedPrint.Checked = True
            End If

            ' The creditor display names come from the Judgment row, not from the Creditors table.
            ' A blank name is replaced with a placeholder only at the end of the method.
            strID = Trim(m_recSelectA.Rows(0)("CreditorsIDName").ToString)
            txtCreditorsIDName1.Text = strID

            strID = Trim(m_recSelectA.Rows(0)("CreditorsIDName2").ToString)
            txtCreditorsIDName2.Text = strID

            ' These boxes show the creditor ID fields. An ID may come from an earlier value when
            ' the row's column was blank.
            txtJudgmentCreditor1ID.Text = m_strCreditor1ID

            txtJudgmentCreditor2ID.Text = m_strCreditor2ID

            strID = Trim(m_recSelectA.Rows(0)("JC_FEE").ToString)
            txtJC_Fee.Text = strID

            strID = Trim(m_recSelectA.Rows(0)("My_FEE").ToString)
            txtMy_Fee.Text = strID

            ' Principal percentages are shown as stored text, without formatting. They are read
            ' again with Val when the remaining percentage is worked out at the end.
            strID = Trim(m_recSelectA.Rows(0)("PercentPrincipal").ToString)
            txtPrincipalPerC1.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("PercentPrincipal2").ToString)
            txtPrincipalPerC2.Text = strID
            ' The second creditor's three percentages are also copied into m_strBrisanixPper,
            ' m_strBrisanixOper and m_strBrisanixCper, with "0" in place of an empty value.
            m_strBrisanixPper = strID
            If m_strBrisanixPper = "" Then m_strBrisanixPper = "0"

            strID = Trim(m_recSelectA.Rows(0)("PercentCreditorFees").ToString)
            txtOJCFeesPerC1.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("PercentCreditorFees2").ToString)
            txtOJCFeesPerC2.Text = strID
            m_strBrisanixOper = strID
            If m_strBrisanixOper = "" Then m_strBrisanixOper = "0"

            strID = Trim(m_recSelectA.Rows(0)("PercentCourtCosts").ToString)
            txtCostsPerC1.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("PercentCourtCosts2").ToString)
            txtCostsPerC2.Text = strID
            m_strBrisanixCper = strID
            If m_strBrisanixCper = "" Then m_strBrisanixCper = "0"

            strID = Trim(m_recSelectA.Rows(0)("attorney").ToString)
            txtAttorney.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("attorneyaddress").ToString)
            txtAttorneyAddress.Text = strID
            strID = Trim(m_recSelectA.Rows(0)("attorneyphone").ToString)
            txtAttorneyPhone.Text = strID

            ' Unlike the other money fields, a blank MaxPayment leaves the box empty rather than
            ' showing $0.00.
            strID = Trim(m_recSelectA.Rows(0)("MaxPayment").ToString)
            If strID > "" Then
                txtMaxPayC1.Text = strID
                txtMaxPayC1.Text = FormatCurrency(txtMaxPayC1.Text)
            Else
                txtMaxPayC1.Text = ""
            End If

            strID = Trim(m_recSelectA.Rows(0)("MaxPayment2").ToString)
            If strID > "" Then
                txtMaxPayC2.Text = strID
                txtMaxPayC2.Text = FormatCurrency(txtMaxPayC2.Text)
            Else
                txtMaxPayC2.Text = ""
            End If
            ' With no second creditor, its max payment and percentage boxes are blanked even if
            ' the row holds values. The m_strBrisanix copies taken above keep the row values.
            If m_strCreditor2ID = "" Then
                txtMaxPayC2.Text = ""
                txtPrincipalPerC2.Text = ""
                txtOJCFeesPerC2.Text = ""
                txtCostsPerC2.Text = ""
            End If

            ' AccountValue and OriginalAccountStatus are shown as stored, with no formatting or
            ' default.
            strID = Trim(m_recSelectA.Rows(0)("AccountValue").ToString)
            txtAccountValue.Text = strID

            strID = Trim(m_recSelectA.Rows(0)("OriginalAccountStatus").ToString)
            txtOriginalAccountStatus.Text = strID

            ' LastWorked is cleared first and filled only when the column holds a date.
            txtLastWorked.Text = ""

            strDate = Trim(m_recSelectA.Rows(0)("LastWorked").ToString)
            If strDate > "" Then
                txtLastWorked.Text = CDate(strDate)
            End If

            ' The ten review slots are copied into local arrays so they can be combined with the
            ' assignee label and reordered before they reach the review tab.
            strReviewDate2(1) = Trim(m_recSelectA.Rows(0)("ReviewDate1").ToString)
            strReviewDate2(2) = Trim(m_recSelectA.Rows(0)("ReviewDate2").ToString)
            strReviewDate2(3) = Trim(m_recSelectA.Rows(0)("ReviewDate3").ToString)
            strReviewDate2(4) = Trim(m_recSelectA.Rows(0)("ReviewDate4").ToString)
            strReviewDate2(5) = Trim(m_recSelectA.Rows(0)("ReviewDate5").ToString)
            strReviewDate2(6) = Trim(m_recSelectA.Rows(0)("ReviewDate6").ToString)
            strReviewDate2(7) = Trim(m_recSelectA.Rows(0)("ReviewDate7").ToString)
            strReviewDate2(8) = Trim(m_recSelectA.Rows(0)("ReviewDate8").ToString)
            strReviewDate2(9) = Trim(m_recSelectA.Rows(0)("ReviewDate9").ToString)
            strReviewDate2(10) = Trim(m_recSelectA.Rows(0)("ReviewDate10").ToString)

            strReviewAssigned2(1) = Trim(m_recSelectA.Rows(0)("ReviewAssigned1").ToString)
            strReviewAssigned2(2) = Trim(m_recSelectA.Rows(0)("ReviewAssigned2").ToString)
            strReviewAssigned2(3) = Trim(m_recSelectA.Rows(0)("ReviewAssigned3").ToString)
            strReviewAssigned2(4) = Trim(m_recSelectA.Rows(0)("ReviewAssigned4").ToString)
            strReviewAssigned2(5) = Trim(m_recSelectA.Rows(0)("ReviewAssigned5").ToString)
            strReviewAssigned2(6) = Trim(m_recSelectA.Rows(0)("ReviewAssigned6").ToString)
            strReviewAssigned2(7) = Trim(m_recSelectA.Rows(0)("ReviewAssigned7").ToString)
            strReviewAssigned2(8) = Trim(m_recSelectA.Rows(0)("ReviewAssigned8").ToString)
            strReviewAssigned2(9) = Trim(m_recSelectA.Rows(0)("ReviewAssigned9").ToString)
            strReviewAssigned2(10) = Trim(m_recSelectA.Rows(0)("ReviewAssigned10").ToString)

            strReviewDescription2(1) = Trim(m_recSelectA.Rows(0)("ReviewDescription1").ToString)
            strReviewDescription2(2) = Trim(m_recSelectA.Rows(0)("ReviewDescription2").ToString)
            strReviewDescription2(3) = Trim(m_recSelectA.Rows(0)("ReviewDescription3").ToString)
            strReviewDescription2(4) = Trim(m_recSelectA.Rows(0)("ReviewDescription4").ToString)
            strReviewDescription2(5) = Trim(m_recSelectA.Rows(0)("ReviewDescription5").ToString)
            strReviewDescription2(6) = Trim(m_recSelectA.Rows(0)("ReviewDescription6").ToString)
            strReviewDescription2(7) = Trim(m_recSelectA.Rows(0)("ReviewDescription7").ToString)
            strReviewDescription2(8) = Trim(m_recSelectA.Rows(0)("ReviewDescription8").ToString)
            strReviewDescription2(9) = Trim(m_recSelectA.Rows(0)("ReviewDescription9").ToString)
            strReviewDescription2(10) = Trim(m_recSelectA.Rows(0)("ReviewDescription10").ToString)

            strReviewAmount2(1) = Trim(m_recSelectA.Rows(0)("PTPAmount1").ToString)
            strReviewAmount2(2) = Trim(m_recSelectA.Rows(0)("PTPAmount2").ToString)
            strReviewAmount2(3) = Trim(m_recSelectA.Rows(0)("PTPAmount3").ToString)
            strReviewAmount2(4) = Trim(m_recSelectA.Rows(0)("PTPAmount4").ToString)
            strReviewAmount2(5) = Trim(m_recSelectA.Rows(0)("PTPAmount5").ToString)
            strReviewAmount2(6) = Trim(m_recSelectA.Rows(0)("PTPAmount6").ToString)
            strReviewAmount2(7) = Trim(m_recSelectA.Rows(0)("PTPAmount7").ToString)
            strReviewAmount2(8) = Trim(m_recSelectA.Rows(0)("PTPAmount8").ToString)
            strReviewAmount2(9) = Trim(m_recSelectA.Rows(0)("PTPAmount9").ToString)
            strReviewAmount2(10) = Trim(m_recSelectA.Rows(0)("PTPAmount10").ToString)

            ' lblWhoAssigned must be filled before the loop below, which uses it for slots that
            ' have no assignee of their own.
            strID = Trim(m_recSelectA.Rows(0)("WhoAssigned").ToString)
            lblWhoAssigned.Text = strID

            ' Builds one m_strReviewStart line per slot, and a slot with no date has its other
            ' three parts blanked first. When a slot has no assignee, lblWhoAssigned is used
            ' instead. For example, date 3/7/YYYY, label USER1, description Call and amount 50
            ' give "Review: 3/7/YYYY  USER1   Call   50". An empty slot still yields "Review:"
            ' with spacing and the label text.
            For lngCount = 1 To 10
                If strReviewDate2(lngCount) = "" Then
                    strReviewAssigned2(lngCount) = ""
                    strReviewDescription2(lngCount) = ""
                    strReviewAmount2(lngCount) = ""
                End If
                If strReviewAssigned2(lngCount) > "" Then
                    m_strReviewStart(lngCount) = "Review: " & strReviewDate2(lngCount) & "  " & strReviewAssigned2(lngCount) & "   " & strReviewDescription2(lngCount) & "   " & strReviewAmount2(lngCount)
                Else
                    m_strReviewStart(lngCount) = "Review: " & strReviewDate2(lngCount) & "  " & lblWhoAssigned.Text & "   " & strReviewDescription2(lngCount) & "   " & strReviewAmount2(lngCount)
                End If
            Next

            ' A blank Settlement column falls back to m_strSettlement.
            strID = Trim(m_recSelectA.Rows(0)("Settlement").ToString)
            If strID = "" Then
                strID = m_strSettlement
            End If

            txtSettlement.Text = strID

            ' CollectionType is written into the combo's Text even if the box was not enabled
            ' above.
            strID = Trim(m_recSelectA.Rows(0)("CollectionType").ToString)
            cboCollectionType.Text = strID


            ' A blank DebtPool is stored and shown as Main.
            m_strDebtPool = Trim(m_recSelectA.Rows(0)("DebtPool").ToString)
            If m_strDebtPool = "" Then m_strDebtPool = "Main"
            lblDebtPool.Text = m_strDebtPool

            ' OtherStatus fills two status combos with the same text.
            strID = Trim(m_recSelectA.Rows(0)("OtherStatus").ToString)
            cboAccountStatus.Text = strID
            cboAccountStatus1.Text = strID

            ' WhoOpened names the user holding the account. It is upper-cased and compared exactly
            ' with m_strUserId. A different nonblank name marks the account locked and warns that
            ' changes cannot be saved, while a blank or matching name leaves m_shoIsLockedJ at 0.
            m_strWhoOpenedJ = Trim(m_recSelectA.Rows(0)("WhoOpened").ToString)

            m_strWhoOpenedJ = UCase(m_strWhoOpenedJ)
            m_shoIsLockedJ = 0
            If m_strWhoOpenedJ > "" Then
                If m_strWhoOpenedJ <> m_strUserId Then
                    MsgBox("This Account is locked by: " & m_strWhoOpenedJ & "   " & "You will not be able to save any changes.", MsgBoxStyle.Critical)
                    m_shoIsLockedJ = 1
                End If
            End If

            ' Only an unlocked account is claimed: WhoOpened is written and, for online setups,
            ' the RPSyncLockAcc entry is refreshed. A locked account skips all of this and goes
            ' straight on to the user list.
            If m_shoIsLockedJ = 0 Then

                ' From here on, a missing connection for databases above 1 sets m_shoSkipClose to
                ' 1 and closes the form, instead of only returning.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                    m_shoSkipClose = 1
                    Me.Close()
                    Exit Sub
                End If

                ' When p_shoMaster is 1, WhoOpened is written as an empty string instead of the
                ' user's ID, so no lock name is recorded for that user.
                If p_shoMaster = 1 Then
                    strSQL = "UPDATE Judgment SET WhoOpened = ''"
                Else
                    strSQL = "UPDATE Judgment SET WhoOpened = '" & Replace(m_strUserId, "'", "''") & "'"
                End If

                strSQL = strSQL + " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''") & "'"
                If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
                Select Case p_shoDataBase
                    Case 1
                        strSQL = strSQL + ";"
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_command.CommandText = strSQL
                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                            m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If

                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        m_commandDB2.CommandText = strSQL
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        m_commandDB3.CommandText = strSQL
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        m_commandDB4.CommandText = strSQL
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        m_commandDB5.CommandText = strSQL
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select

                ' The RPSyncLockAcc step runs when p_shoHasOnline is 1, including on database 1,
                ' or when the database number is above 1. Unlike the earlier statements, both of
                ' its statements filter by OnlineID on every database.
                If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                    If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                        m_shoSkipClose = 1
                        Me.Close()
                        Exit Sub
                    End If

                    ' The two passes run in a fixed order: pass 1 deletes this account's row for
                    ' the OnlineID, and pass 2 inserts a new one holding only AccountNumber and
                    ' OnlineID.
                    For lngCount = 1 To 2
                        Select Case lngCount
                            Case 1
                                ' Only rows whose Tagged is empty are deleted, so tagged rows for
                                ' the same account and OnlineID remain.
                                strSQL = "DELETE FROM RPSyncLockAcc"
                                strSQL = strSQL & " WHERE AccountNumber = '" & Replace(m_strAccountNumber, "'", "''") & "'"
                                strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
                                strSQL = strSQL & " AND Tagged = '';"
                            Case 2
                                strSQL = "INSERT INTO RPSyncLockAcc (AccountNumber, OnlineID"
                                strSQL = strSQL & ") VALUES ("
                                strSQL = strSQL & "'" & Replace(m_strAccountNumber, "'", "''") & "',"
                                strSQL = strSQL & " '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
                                strSQL = strSQL & ");"
                        End Select

                        ' These statements retry on any exception, not only on the three phrases
                        ' used earlier. There are up to three attempts, with a pause of p_shoTimer
                        ' milliseconds and a reconnect check before each retry. The third failure
                        ' shows the error box and ends the method.
                        Select Case p_shoDataBase
                            Case 1
                                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                                Try
                                    m_command.CommandText = strSQL
                                    m_command.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer)

                                    Try
                                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                                        m_command.CommandText = strSQL
                                        m_command.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        Threading.Thread.Sleep(p_shoTimer)
                                        Try
                                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                                            m_command.CommandText = strSQL
                                            m_command.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    End Try
                                End Try

                                ' On database 1, when p_shoUseBK is 1, each pass is repeated on
                                ' m_Connection1 with the same three-attempt rule.
                                If p_shoUseBK = 1 Then
                                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                                    Try
                                        m_command1.CommandText = strSQL
                                        m_command1.ExecuteNonQuery()
                                    Catch ex As Exception
                                        Threading.Thread.Sleep(p_shoTimer)

                                        Try
                                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                                            m_command1.CommandText = strSQL
                                            m_command1.ExecuteNonQuery()
                                        Catch ex1 As Exception
                                            Threading.Thread.Sleep(p_shoTimer)
                                            Try
                                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                                                m_command1.CommandText = strSQL
                                                m_command1.ExecuteNonQuery()
                                            Catch ex2 As Exception
                                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                                Exit Sub
                                            End Try
                                        End Try
                                    End Try
                                End If

                            Case 2
                                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                                Try
                                    m_commandDB2.CommandText = strSQL
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer)
                                    Try
                                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                                        m_commandDB2.CommandText = strSQL
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        Threading.Thread.Sleep(p_shoTimer)
                                        Try
                                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                                            m_commandDB2.CommandText = strSQL
                                            m_commandDB2.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    End Try
                                End Try

                            Case 3
                                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                                Try
                                    m_commandDB3.CommandText = strSQL
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer)

                                    Try
                                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                                        m_commandDB3.CommandText = strSQL
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        Threading.Thread.Sleep(p_shoTimer)
                                        Try
                                            If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                                            m_commandDB3.CommandText = strSQL
                                            m_commandDB3.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    End Try
                                End Try

                            Case 4
                                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                                Try
                                    m_commandDB4.CommandText = strSQL
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer)

                                    Try
                                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                                        m_commandDB4.CommandText = strSQL
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        Threading.Thread.Sleep(p_shoTimer)
                                        Try
                                            If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                                            m_commandDB4.CommandText = strSQL
                                            m_commandDB4.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    End Try
                                End Try

                            Case 5
                                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                                Try
                                    m_commandDB5.CommandText = strSQL
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex As Exception
                                    Threading.Thread.Sleep(p_shoTimer)

                                    Try
                                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                                        m_commandDB5.CommandText = strSQL
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        Threading.Thread.Sleep(p_shoTimer)
                                        Try
                                            If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                                            m_commandDB5.CommandText = strSQL
                                            m_commandDB5.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    End Try
                                End Try
                        End Select
                    Next
                End If
            End If

            ' Both locked and unlocked accounts reach this check before the user list is read.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                m_shoSkipClose = 1
                Me.Close()
                Exit Sub
            End If

            'select users for Assigned ComboBox on Review Tab
            strSQL = "SELECT UserName From Users"

            ' For databases above 1, users are limited to the current OnlineID. Database 1 reads
            ' every user.
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " WHERE OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            End If

            Select Case p_shoDataBase
                Case 1
                    strSQL = strSQL + ";"
                    ' Database 1 reads users through m_Connection2, not m_Connection.
                    If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                    m_daDataAdapterU = New OleDb.OleDbDataAdapter(strSQL, m_Connection2)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    m_daDataAdapterU = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    m_daDataAdapterU = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    m_daDataAdapterU = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    m_daDataAdapterU = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
            End Select
            m_recSelectU.Clear()
            m_daDataAdapterU.Fill(m_recSelectU)

            ' Each user name goes into lstWhoAssigned with a leading space and, trimmed, into all
            ' ten review-assignee combos. lngCount serves as both the end value and the counter,
            ' which works because a For loop reads its bounds once, before the first pass.
            If m_recSelectU.Rows.Count > 0 Then
                lngCount = m_recSelectU.Rows.Count - 1
                For lngCount = 0 To lngCount
                    strActive = Trim(m_recSelectU.Rows(CInt(lngCount))("UserName").ToString)
                    strActive = " " & strActive
                    lstWhoAssigned.Items.Add(strActive)

                    cboReviewAssigned1.Items.Add(Trim(strActive))
                    cboReviewAssigned2.Items.Add(Trim(strActive))
                    cboReviewAssigned3.Items.Add(Trim(strActive))
                    cboReviewAssigned4.Items.Add(Trim(strActive))
                    cboReviewAssigned5.Items.Add(Trim(strActive))
                    cboReviewAssigned6.Items.Add(Trim(strActive))
                    cboReviewAssigned7.Items.Add(Trim(strActive))
                    cboReviewAssigned8.Items.Add(Trim(strActive))
                    cboReviewAssigned9.Items.Add(Trim(strActive))
                    cboReviewAssigned10.Items.Add(Trim(strActive))
                Next
                ' lstWhoAssigned is enabled only when users were found and p_shoAssignAcc for this
                ' database is 1. Nothing in this method disables it otherwise.
                If p_shoAssignAcc(p_shoDataBase) = 1 Then lstWhoAssigned.Enabled = True
            End If

            ' Four fixed entries follow the user names at the end of the list, whether or not any
            ' users were found.
            lstWhoAssigned.Items.Add("Holding C")
            lstWhoAssigned.Items.Add("Holding J")
            lstWhoAssigned.Items.Add("Limbo")
            lstWhoAssigned.Items.Add("Closed")

            'populate ReviewAssigned combo
            strActive = ""
            ' A blank item is appended to each review-assignee combo after the user names, giving
            ' an empty choice in every combo.
            cboReviewAssigned1.Items.Add(strActive)
            cboReviewAssigned2.Items.Add(strActive)
            cboReviewAssigned3.Items.Add(strActive)
            cboReviewAssigned4.Items.Add(strActive)
            cboReviewAssigned5.Items.Add(strActive)
            cboReviewAssigned6.Items.Add(strActive)
            cboReviewAssigned7.Items.Add(strActive)
            cboReviewAssigned8.Items.Add(strActive)
            cboReviewAssigned9.Items.Add(strActive)
            cboReviewAssigned10.Items.Add(strActive)

            ' txtWorkDate is set to today only when p_shoAdminAdmin is 0. Otherwise it keeps its
            ' current text.
            If p_shoAdminAdmin = 0 Then
                txtWorkDate.Text = CStr(Today)
            End If

            ' Each dated slot becomes a lstReview item. The item starts with a yyyymmdd key,
            ' followed by the original date, description, assignee and amount, separated by "{".
            For lngCount = 1 To 10
                'populate review screen
                If strReviewDate2(lngCount) > "" Then

                    ' The date must be in m/d/yyyy form with slashes. The last five characters
                    ' (/yyyy) are cut off, the first slash splits month from day, and each part is
                    ' padded to two digits. strAmount and strReviewDate serve here only as scratch
                    ' for the day and month. For 3/7/YYYY, "3/7" splits into "03" and "07".
                    strAmount = Strings.Left(strReviewDate2(lngCount), Len(strReviewDate2(lngCount)) - 5)
                    shoPosition = CShort(InStr(strAmount, "/", CompareMethod.Binary))
                    strReviewDate = "0" & Strings.Left(strAmount, shoPosition - 1)
                    strReviewDate = Strings.Right(strReviewDate, 2)

                    strAmount = "0" & Strings.Right(strAmount, Len(strAmount) - shoPosition)
                    strAmount = Strings.Right(strAmount, 2)


                    ' Year, month and day have fixed widths, so comparing the keys as text orders
                    ' them by date; for example, 3/7/YYYY gives YYYY0307 and 12/25/YYYY gives
                    ' YYYY1225.
                    strDate = Strings.Right(strReviewDate2(lngCount), 4) & strReviewDate & strAmount


                    ' The parsing loop below splits on these "{" separators, so none of the four
                    ' stored parts may contain that character.
                    strDate = strDate & "{" & strReviewDate2(lngCount) & "{"
                    strDate = strDate & strReviewDescription2(lngCount) & "{"
                    strDate = strDate & strReviewAssigned2(lngCount) & "{"
                    strDate = strDate & strReviewAmount2(lngCount)


                    lstReview.Items.Add(strDate)
                End If

            Next

            ' The arrays are emptied and then refilled from lstReview in list order, so the slot
            ' numbers below follow the list's item order, not the original column numbers.
            For lngCount = 1 To 10
                strReviewDate2(lngCount) = ""
                strReviewDescription2(lngCount) = ""
                strReviewAmount2(lngCount) = ""
                strReviewAssigned2(lngCount) = ""
            Next

            ' lngCount is again both the item count and the loop counter. Slots run from 1 to the
            ' item count, which must not exceed ten because the arrays end at index 10.
            lngCount = lstReview.Items.Count

            For lngCount = 1 To lngCount

                ' Parsing undoes the format built above. The key before the first "{" is dropped,
                ' then date, description and assignee are each cut at the next "{", and whatever
                ' follows the last separator is the amount. For "YYYY0307{3/7/YYYY{Call{USER1{50",
                ' this yields 3/7/YYYY, Call, USER1 and 50.
                strName = lstReview.Items.Item(CInt(lngCount - 1)).ToString
                shoPosition = CShort(InStr(strName, "{", CompareMethod.Binary))
                strName = Strings.Right(strName, Len(strName) - shoPosition)
                shoPosition = CShort(InStr(strName, "{", CompareMethod.Binary))
                strReviewDate2(lngCount) = Strings.Left(strName, shoPosition - 1)

                strName = Strings.Right(strName, Len(strName) - shoPosition)
                shoPosition = CShort(InStr(strName, "{", CompareMethod.Binary))
                strReviewDescription2(lngCount) = Strings.Left(strName, shoPosition - 1)

                strName = Strings.Right(strName, Len(strName) - shoPosition)
                shoPosition = CShort(InStr(strName, "{", CompareMethod.Binary))
                strReviewAssigned2(lngCount) = Strings.Left(strName, shoPosition - 1)

                strReviewAmount2(lngCount) = Strings.Right(strName, Len(strName) - shoPosition)

            Next


            'review tab
            chkDeleteReview1.Checked = False
            chkDeleteReview2.Checked = False
            chkDeleteReview3.Checked = False
            chkDeleteReview4.Checked = False
            chkDeleteReview5.Checked = False
            chkDeleteReview6.Checked = False
            chkDeleteReview7.Checked = False
            chkDeleteReview8.Checked = False
            chkDeleteReview9.Checked = False
            chkDeleteReview10.Checked = False

            chkDeleteD1Review.Checked = False
            chkDeleteD2Review.Checked = False
            chkDeleteSReview.Checked = False

            ' Every review box is emptied first, so slots without data show blank and earlier
            ' contents do not remain.
            txtReviewDate1.Text = ""
            txtReviewDate2.Text = ""
            txtReviewDate3.Text = ""
            txtReviewDate4.Text = ""
            txtReviewDate5.Text = ""
            txtReviewDate6.Text = ""
            txtReviewDate7.Text = ""
            txtReviewDate8.Text = ""
            txtReviewDate9.Text = ""
            txtReviewDate10.Text = ""

            cboReviewAssigned1.Text = ""
            cboReviewAssigned2.Text = ""
            cboReviewAssigned3.Text = ""
            cboReviewAssigned4.Text = ""
            cboReviewAssigned5.Text = ""
            cboReviewAssigned6.Text = ""
            cboReviewAssigned7.Text = ""
            cboReviewAssigned8.Text = ""
            cboReviewAssigned9.Text = ""
            cboReviewAssigned10.Text = ""

            txtReviewDescription1.Text = ""
            txtReviewDescription2.Text = ""
            txtReviewDescription3.Text = ""
            txtReviewDescription4.Text = ""
            txtReviewDescription5.Text = ""
            txtReviewDescription6.Text = ""
            txtReviewDescription7.Text = ""
            txtReviewDescription8.Text = ""
            txtReviewDescription9.Text = ""
            txtReviewDescription10.Text = ""

            txtPTPAmount1.Text = ""
            txtPTPAmount2.Text = ""
            txtPTPAmount3.Text = ""
            txtPTPAmount4.Text = ""
            txtPTPAmount5.Text = ""
            txtPTPAmount6.Text = ""
            txtPTPAmount7.Text = ""
            txtPTPAmount8.Text = ""
            txtPTPAmount9.Text = ""
            txtPTPAmount10.Text = ""


            ' Each description box first takes txtCaseNumber's background colour, before due
            ' reviews are highlighted.
            txtReviewDescription1.BackColor = txtCaseNumber.BackColor
            txtReviewDescription2.BackColor = txtCaseNumber.BackColor
            txtReviewDescription3.BackColor = txtCaseNumber.BackColor
            txtReviewDescription4.BackColor = txtCaseNumber.BackColor
            txtReviewDescription5.BackColor = txtCaseNumber.BackColor
            txtReviewDescription6.BackColor = txtCaseNumber.BackColor
            txtReviewDescription7.BackColor = txtCaseNumber.BackColor
            txtReviewDescription8.BackColor = txtCaseNumber.BackColor
            txtReviewDescription9.BackColor = txtCaseNumber.BackColor
            txtReviewDescription10.BackColor = txtCaseNumber.BackColor

            ' A slot dated today or earlier, that is, not after today, gets a yellow description
            ' box; a review dated today is highlighted and one dated tomorrow is not. CDate needs
            ' a date text the current culture can read.
            If strReviewDate2(1) > "" Then
                txtReviewDate1.Text = strReviewDate2(1)

                If Not (CDate(strReviewDate2(1)) > CDate(Today)) Then
                    txtReviewDescription1.BackColor = Color.Yellow
                End If
            End If
            If strReviewDate2(2) > "" Then
                txtReviewDate2.Text = strReviewDate2(2)
                If Not (CDate(strReviewDate2(2)) > CDate(Today)) Then
                    txtReviewDescription2.BackColor = Color.Yellow
                End If
            End If
            If strReviewDate2(3) > "" Then
                txtReviewDate3.Text = strReviewDate2(3)
                If Not (CDate(strReviewDate2(3)) > CDate(Today)) Then
                    txtReviewDescription3.BackColor = Color.Yellow
                End If
            End If
            If strReviewDate2(4) > "" Then
                txtReviewDate4.Text = strReviewDate2(4)

                If Not (CDate(strReviewDate2(4)) > CDate(Today)) Then
                    txtReviewDescription4.BackColor = Color.Yellow
                End If
            End If
            If strReviewDate2(5) > "" Then
                txtReviewDate5.Text = strReviewDate2(5)
                If Not (CDate(strReviewDate2(5)) > CDate(Today)) Then
                    txtReviewDescription5.BackColor = Color.Yellow
                End If
            End If
            If strReviewDate2(6) > "" Then
                txtReviewDate6.Text = strReviewDate2(6)
                If Not (CDate(strReviewDate2(6)) > CDate(Today)) Then
                    txtReviewDescription6.BackColor = Color.Yellow
                End If
            End If
            If strReviewDate2(7) > "" Then
                txtReviewDate7.Text = strReviewDate2(7)
                If Not (CDate(strReviewDate2(7)) > CDate(Today)) Then
                    txtReviewDescription7.BackColor = Color.Yellow
                End If
            End If
            If strReviewDate2(8) > "" Then
                txtReviewDate8.Text = strReviewDate2(8)
                If Not (CDate(strReviewDate2(8)) > CDate(Today)) Then
                    txtReviewDescription8.BackColor = Color.Yellow
                End If
            End If
            If strReviewDate2(9) > "" Then
                txtReviewDate9.Text = strReviewDate2(9)
                If Not (CDate(strReviewDate2(9)) > CDate(Today)) Then
                    txtReviewDescription9.BackColor = Color.Yellow
                End If
            End If

            If strReviewDate2(10) > "" Then
                txtReviewDate10.Text = strReviewDate2(10)
                If Not (CDate(strReviewDate2(10)) > CDate(Today)) Then
                    txtReviewDescription10.BackColor = Color.Yellow
                End If
            End If


            ' Only nonblank values are written. The boxes were emptied above, so blank slots stay
            ' empty.
            If strReviewAssigned2(1) > "" Then
                cboReviewAssigned1.Text = strReviewAssigned2(1)
            End If
            If strReviewAssigned2(2) > "" Then
                cboReviewAssigned2.Text = strReviewAssigned2(2)
            End If
            If strReviewAssigned2(3) > "" Then
                cboReviewAssigned3.Text = strReviewAssigned2(3)
            End If
            If strReviewAssigned2(4) > "" Then
                cboReviewAssigned4.Text = strReviewAssigned2(4)
            End If
            If strReviewAssigned2(5) > "" Then
                cboReviewAssigned5.Text = strReviewAssigned2(5)
            End If
            If strReviewAssigned2(6) > "" Then
                cboReviewAssigned6.Text = strReviewAssigned2(6)
            End If
            If strReviewAssigned2(7) > "" Then
                cboReviewAssigned7.Text = strReviewAssigned2(7)
            End If
            If strReviewAssigned2(8) > "" Then
                cboReviewAssigned8.Text = strReviewAssigned2(8)
            End If
            If strReviewAssigned2(9) > "" Then
                cboReviewAssigned9.Text = strReviewAssigned2(9)
            End If
            If strReviewAssigned2(10) > "" Then
                cboReviewAssigned10.Text = strReviewAssigned2(10)
            End If
            If strReviewDescription2(1) > "" Then
                txtReviewDescription1.Text = strReviewDescription2(1)
            End If
            If strReviewDescription2(2) > "" Then
                txtReviewDescription2.Text = strReviewDescription2(2)
            End If
            If strReviewDescription2(3) > "" Then
                txtReviewDescription3.Text = strReviewDescription2(3)
            End If
            If strReviewDescription2(4) > "" Then
                txtReviewDescription4.Text = strReviewDescription2(4)
            End If
            If strReviewDescription2(5) > "" Then
                txtReviewDescription5.Text = strReviewDescription2(5)
            End If
            If strReviewDescription2(6) > "" Then
                txtReviewDescription6.Text = strReviewDescription2(6)
            End If
            If strReviewDescription2(7) > "" Then
                txtReviewDescription7.Text = strReviewDescription2(7)
            End If
            If strReviewDescription2(8) > "" Then
                txtReviewDescription8.Text = strReviewDescription2(8)
            End If
            If strReviewDescription2(9) > "" Then
                txtReviewDescription9.Text = strReviewDescription2(9)
            End If
            If strReviewDescription2(10) > "" Then
                txtReviewDescription10.Text = strReviewDescription2(10)
            End If
            If strReviewAmount2(1) > "" Then
                txtPTPAmount1.Text = strReviewAmount2(1)
            End If
            If strReviewAmount2(2) > "" Then
                txtPTPAmount2.Text = strReviewAmount2(2)
            End If
            If strReviewAmount2(3) > "" Then
                txtPTPAmount3.Text = strReviewAmount2(3)
            End If
            If strReviewAmount2(4) > "" Then
                txtPTPAmount4.Text = strReviewAmount2(4)
            End If
            If strReviewAmount2(5) > "" Then
                txtPTPAmount5.Text = strReviewAmount2(5)
            End If
            If strReviewAmount2(6) > "" Then
                txtPTPAmount6.Text = strReviewAmount2(6)
            End If
            If strReviewAmount2(7) > "" Then
                txtPTPAmount7.Text = strReviewAmount2(7)
            End If
            If strReviewAmount2(8) > "" Then
                txtPTPAmount8.Text = strReviewAmount2(8)
            End If
            If strReviewAmount2(9) > "" Then
                txtPTPAmount9.Text = strReviewAmount2(9)
            End If
            If strReviewAmount2(10) > "" Then
                txtPTPAmount10.Text = strReviewAmount2(10)
            End If

            ' Same check before the debtor queries, now closing the form.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                m_shoSkipClose = 1
                Me.Close()
                Exit Sub
            End If


            ' Lists the distinct debtors linked to any account through DebtorIndex, joined on
            ' IDNumber and on OnlineID at each step. The account number is not part of this query,
            ' so debtors of every account are returned.
            strSQL = "SELECT DISTINCT Debtors.d_last_name, Debtors.d_first_name, Debtors.idnumber,"
            strSQL = strSQL & " Debtors.active_debtor"
            strSQL = strSQL & " FROM (Debtors INNER JOIN DebtorIndex ON"
            strSQL = strSQL & " (Debtors.IDNumber = DebtorIndex.IDNumber)"
            strSQL = strSQL & " AND (Debtors.OnlineID = DebtorIndex.OnlineID))"
            strSQL = strSQL & " INNER JOIN Judgment ON (DebtorIndex.AccountNumber ="
            strSQL = strSQL & " Judgment.AccountNumber) AND (DebtorIndex.OnlineID ="
            strSQL = strSQL & " Judgment.OnlineID)"


            If shoDebtor1DebtPool = 1 Then
                strSQL = strSQL & " WHERE (judgment.DebtPool = '" & Replace(p_strDebtPool(p_shoDataBase, 1), "'", "''") & "'"
                If p_shoDebtPool(p_shoDataBase) > 1 Then
                    For lngCount = 2 To p_shoDebtPool(p_shoDataBase)
                        strSQL = strSQL & " OR judgment.DebtPool = '" & Replace(p_strDebtPool(p_shoDataBase, CInt(lngCount)), "'", "''") & "'"
                    Next
                End If
                strSQL = strSQL & ")"

                If p_shoDataBase > 1 Then strSQL = strSQL & " AND debtors.OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"

            End If

            ' For databases above 1 the debtor list is limited to the current OnlineID. Database 1
            ' gets no WHERE clause.
            If shoDebtor1DebtPool = 0 Then
                If p_shoDataBase > 1 Then
                    strSQL = strSQL & " WHERE debtors.OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
                End If
            End If

            Select Case p_shoDataBase
                Case 1
                    strSQL = strSQL + ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
            End Select

            ' Clearing first keeps rows left in m_recSelectD from any earlier fill out of the
            ' lists.
            m_recSelectD.Clear()
            m_daDataAdapterD.Fill(m_recSelectD)
            ' Each debtor with a last name becomes "Last, First", or just "Last" when the first
            ' name is blank. Active debtors go to cboActiveDebtor, and all others, including a
            ' null active_debtor, go to cboInActiveDebtor. Rows with a blank last name are
            ' skipped.
            If m_recSelectD.Rows.Count > 0 Then
                lngCount = m_recSelectD.Rows.Count - 1
                For lngCount = 0 To lngCount
                    strName = Trim(m_recSelectD.Rows(CInt(lngCount))("D_last_NAME").ToString)
                    strFirst = Trim(m_recSelectD.Rows(CInt(lngCount))("d_first_name").ToString)
                    strID = Trim(m_recSelectD.Rows(CInt(lngCount))("idnumber").ToString)
                    If strName > "" Then
                        If strFirst > "" Then
                            strName = strName & ", " & strFirst
                        End If
                        ' 100 spaces and then "#" plus the ID follow the name. The ID is read back
                        ' from such entries by taking the text after the last "#", as the
                        ' garnishment and debtor-list steps below do.
                        strName = strName & Space(100) & "#" & strID
                        shoDebtor = 2
                        strActive = Trim(m_recSelectD.Rows(CInt(lngCount))("active_debtor").ToString)
                        If UCase(strActive) = "TRUE" Then shoDebtor = 1
                        If shoDebtor = 1 Then
                            cboActiveDebtor.Items.Add(strName)
                        End If
                        If shoDebtor = 2 Then
                            cboInActiveDebtor.Items.Add(strName)
                        End If
                    End If
                Next
            End If


            ' Checked again before the second debtor query.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                m_shoSkipClose = 1
                Me.Close()
                Exit Sub
            End If


            ' The second query finds debtors whose idnumber appears in no DebtorIndex row, that
            ' is, debtors linked to no account. They are added to the inactive list whatever their
            ' active_debtor value.
            strSQL = "SELECT DISTINCT Debtors.D_last_NAME, Debtors.D_FIRST_NAME,"
            strSQL = strSQL & " Debtors.AKA, Debtors.idnumber, Debtors.active_debtor"
            strSQL = strSQL & " FROM Debtors WHERE Debtors.idnumber > ''"

            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND Debtors.OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
            End If

            strSQL = strSQL & " AND Debtors.idnumber NOT IN"
            strSQL = strSQL & " (SELECT debtorindex.IDNumber FROM debtorindex"
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " WHERE debtorindex.OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
            End If
            strSQL = strSQL & ");"

            ' For databases above 1, the SQL is passed to OnlineSQL through the m_strSQL field and
            ' read back from it. The statement that runs is whatever OnlineSQL leaves there, while
            ' database 1 runs the text unchanged.
            If p_shoDataBase > 1 Then
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If


            Select Case p_shoDataBase
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    m_daDataAdapterD = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
            End Select

            ' m_recSelectD still holds the linked-debtor rows from the first query, so it must be
            ' cleared before the second fill.
            m_recSelectD.Clear()

            m_daDataAdapterD.Fill(m_recSelectD)
            If m_recSelectD.Rows.Count > 0 Then
                lngCount = m_recSelectD.Rows.Count - 1
                For lngCount = 0 To lngCount
                    strName = Trim(m_recSelectD.Rows(CInt(lngCount))("D_last_NAME").ToString)
                    strFirst = Trim(m_recSelectD.Rows(CInt(lngCount))("d_first_name").ToString)
                    strID = Trim(m_recSelectD.Rows(CInt(lngCount))("idnumber").ToString)

                    If strName > "" Then
                        If strFirst > "" Then
                            strName = strName & ", " & strFirst
                        End If
                        strName = strName & Space(100) & "#" & strID
                        ' Unlinked debtors use the same "Last, First" plus spaces plus "#ID" form
                        ' as the first list.
                        cboInActiveDebtor.Items.Add(strName)

                    End If
                Next
            End If


            TabCreditor.Text = "  Creditors  "

            ' Both creditor panels are disabled first. Each one is enabled and filled only when
            ' its creditor ID is nonblank.
            DisableCreditor1()
            DisableCreditor2()


            If m_strCreditor1ID > "" Then
                EnableCreditor1()
                PopulateCreditor1()
            End If

            If m_strCreditor2ID > "" Then
                EnableCreditor2()
                PopulateCreditor2()
            End If

            ' PopGarnishmentList runs both before and after PopulateDebtorList. The garnishment
            ' step further down reads lstGarnishmentList as the second call leaves it.
            PopGarnishmentList()
            PopulateDebtorList()
            PopGarnishmentList()

            ' Checked again before the creditor list is read.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                m_shoSkipClose = 1
                Me.Close()
                Exit Sub
            End If


            ' Every creditor for the OnlineID, or every creditor on database 1, is listed in the
            ' combos of both creditor slots, split by active_creditor as the debtors were.
            strSQL = "SELECT DISTINCT C_CreditorsIDName, idnumber, active_creditor"
            strSQL = strSQL & " FROM Creditors"
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " WHERE OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            End If


            Select Case p_shoDataBase
                Case 1
                    strSQL = strSQL + ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                    m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    m_daDataAdapterC = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
            End Select

            m_recSelectC.Clear()
            m_daDataAdapterC.Fill(m_recSelectC)
            If m_recSelectC.Rows.Count > 0 Then
                lngCount = m_recSelectC.Rows.Count - 1
                For lngCount = 0 To lngCount
                    strName = Trim(m_recSelectC.Rows(CInt(lngCount))("C_CreditorsIDName").ToString)
                    strID = Trim(m_recSelectC.Rows(CInt(lngCount))("idnumber").ToString)
                    ' Unlike the debtors, a creditor with a blank name is still added, and its
                    ' entry starts with the spaces.
                    strName = strName & Space(100) & "#" & strID
                    shoDebtor = 2
                    strActive = Trim(m_recSelectC.Rows(CInt(lngCount))("active_creditor").ToString)
                    If UCase(strActive) = "TRUE" Then shoDebtor = 1
                    If shoDebtor = 1 Then
                        cboActiveCreditor1.Items.Add(strName)
                        cboActiveCreditor2.Items.Add(strName)
                    End If
                    If shoDebtor = 2 Then
                        cboInActiveCreditor1.Items.Add(strName)
                        cboInActiveCreditor2.Items.Add(strName)
                    End If
                Next
            End If

            ' Checked again before the letter list is read.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                m_shoSkipClose = 1
                Me.Close()
                Exit Sub
            End If

            ' The letter list is read through m_Connection whatever p_shoDataBase is, with no
            ' OnlineID filter. m_Connection is reopened here if it is Closed or Broken, even for
            ' databases above 1.
            strSQL = "SELECT LetterName, LetterPath FROM NonScheduledLetters"
            strSQL = strSQL & " WHERE Account = TRUE;"

            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
            m_daDataAdapterNS = New OleDb.OleDbDataAdapter(strSQL, m_Connection)

            m_recSelectNS.Clear()
            m_daDataAdapterNS.Fill(m_recSelectNS)
            If m_recSelectNS.Rows.Count > 0 Then
                lngCount = m_recSelectNS.Rows.Count - 1
                For lngCount = 0 To lngCount
                    strName = Trim(m_recSelectNS.Rows(CInt(lngCount))("LetterName").ToString)
                    strID = Trim(m_recSelectNS.Rows(CInt(lngCount))("LetterPath").ToString)
                    strName = strName & Space(100) & "#" & strID
                    lstLetters.Items.Add(strName)

                Next
            End If


            ' Checked again before the label captions are read.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                m_shoSkipClose = 1
                Me.Close()
                Exit Sub
            End If

            ' Only the first DefinedLabels row is used. Each caption gets a trailing colon, so a
            ' blank column shows ":" alone. With no row, the labels keep their current text.
            strSQL = "SELECT DefinedLabels.* FROM DefinedLabels"
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " WHERE OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            End If


            Select Case p_shoDataBase
                Case 1
                    strSQL = strSQL + ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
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

            m_recSelect.Clear()
            m_daDataAdapter.Fill(m_recSelect)
            If m_recSelect.Rows.Count > 0 Then
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL1").ToString)
                lblUserDefined1.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL2").ToString)
                lblUserDefined2.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL3").ToString)
                lblUserDefined3.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL4").ToString)
                lblUserDefined4.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL5").ToString)
                lblUserDefined5.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL6").ToString)
                lblUserDefined6.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL7").ToString)
                lblUserDefined7.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL8").ToString)
                lblUserDefined8.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL9").ToString)
                lblUserDefined9.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL10").ToString)
                lblUserDefined10.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL11").ToString)
                lblUserDefined11.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL12").ToString)
                lblUserDefined12.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL13").ToString)
                lblUserDefined13.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL14").ToString)
                lblUserDefined14.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL15").ToString)
                lblUserDefined15.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL16").ToString)
                lblUserDefined16.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL17").ToString)
                lblUserDefined17.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL18").ToString)
                lblUserDefined18.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL19").ToString)
                lblUserDefined19.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL20").ToString)
                lblUserDefined20.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL21").ToString)
                lblUserDefined21.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL22").ToString)
                lblUserDefined22.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL23").ToString)
                lblUserDefined23.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL24").ToString)
                lblUserDefined24.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL25").ToString)
                lblUserDefined25.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL26").ToString)
                lblUserDefined26.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL27").ToString)
                lblUserDefined27.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL28").ToString)
                lblUserDefined28.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL29").ToString)
                lblUserDefined29.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedDL30").ToString)
                lblUserDefined30.Text = strActive & ":"

                ' Each UserDefinedD value captions a pair of labels, D1n and D2n; for example,
                ' UserDefinedD3 sets both lblUserDefinedD13 and lblUserDefinedD23. The tenth pair
                ' is lblUserDefinedD110 and lblUserDefinedD210.
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD1").ToString)
                lblUserDefinedD11.Text = strActive & ":"
                lblUserDefinedD21.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD2").ToString)
                lblUserDefinedD12.Text = strActive & ":"
                lblUserDefinedD22.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD3").ToString)
                lblUserDefinedD13.Text = strActive & ":"
                lblUserDefinedD23.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD4").ToString)
                lblUserDefinedD14.Text = strActive & ":"
                lblUserDefinedD24.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD5").ToString)
                lblUserDefinedD15.Text = strActive & ":"
                lblUserDefinedD25.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD6").ToString)
                lblUserDefinedD16.Text = strActive & ":"
                lblUserDefinedD26.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD7").ToString)
                lblUserDefinedD17.Text = strActive & ":"
                lblUserDefinedD27.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD8").ToString)
                lblUserDefinedD18.Text = strActive & ":"
                lblUserDefinedD28.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD9").ToString)
                lblUserDefinedD19.Text = strActive & ":"
                lblUserDefinedD29.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedD10").ToString)
                lblUserDefinedD110.Text = strActive & ":"
                lblUserDefinedD210.Text = strActive & ":"

                strActive = Trim(m_recSelect.Rows(0)("UserDefinedG1").ToString)
                lblUserDefinedG1.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedG2").ToString)
                lblUserDefinedG2.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedG3").ToString)
                lblUserDefinedG3.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedG4").ToString)
                lblUserDefinedG4.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedG5").ToString)
                lblUserDefinedG5.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedG6").ToString)
                lblUserDefinedG6.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedG7").ToString)
                lblUserDefinedG7.Text = strActive & ":"
                strActive = Trim(m_recSelect.Rows(0)("UserDefinedG8").ToString)
                lblUserDefinedG8.Text = strActive & ":"

            End If

            ' Last internet check; after this point the method has no further exits of this kind.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                m_shoSkipClose = 1
                Me.Close()
                Exit Sub
            End If

            ' PopulateUserDefined runs after the labels are captioned, and txtCopies is reset to 1
            ' on every load.
            PopulateUserDefined()
            txtCopies.Text = "1"

            ' The first garnishment item's ID is the text after its last "#". The loop cuts away
            ' everything up to each "#" in turn, so "Name", then spaces, then "#7" ends as "7".
            ' With no garnishments, the garnishment panel is disabled instead.
            If lstGarnishmentList.Items.Count > 0 Then
                strName = lstGarnishmentList.Items.Item(0)
                Do
                    strName = Strings.Right(strName, Len(strName) - InStr(strName, "#", CompareMethod.Binary))
                Loop While InStr(strName, "#", CompareMethod.Binary) <> 0
                txtGarnishmentID.Text = Trim(strName)
                PopulateGarnishment()
            Else
                DisableGarnishment()
            End If

            ' Debtor exam and solicitation letters are populated after the garnishment step and
            ' before the payments.
            PopulateDebtorExam()
            PopulateSolicitationLetters()

            ' The payment calls run in this order. PopulatePayment runs while both flags are still
            ' 1. Then both flags are cleared, m_shoPaymentChanged is reset, and UpdatePayments and
            ' RecordPayment run. SavePayment follows only if those two leave m_shoPaymentChanged
            ' at 1.
            PopulatePayment()
            m_shoSkipPaymentUpdate = 0
            m_shoOnShow = 0

            m_shoPaymentChanged = 0
            UpdatePayments()
            RecordPayment()
            If m_shoPaymentChanged = 1 Then
                SavePayment()
            End If
            ' m_shoOnShow goes back to 1 while the date pickers are reconfigured, and is cleared
            ' together with the change flags near the end.
            m_shoOnShow = 1

            'min days back
            dteDate = Today

            ' With shoMinDays at -7 and shoDaysOut at 60, a load on the 10th day of a month allows
            ' picks from the 3rd onward and up to 60 days ahead.
            dteMinDate = dteDate.AddDays(shoMinDays)

            dteMaxDate = dteDate.AddDays(shoDaysOut)

            'payment periods
            Pick1_1.MinDate = dteMinDate
            Pick2_1.MinDate = dteMinDate
            Pick3_1.MinDate = dteMinDate
            Pick4_1.MinDate = dteMinDate
            Pick5_1.MinDate = dteMinDate
            Pick6_1.MinDate = dteMinDate
            Pick7_1.MinDate = dteMinDate
            Pick8_1.MinDate = dteMinDate
            Pick9_1.MinDate = dteMinDate
            Pick10_1.MinDate = dteMinDate
            Pick11_1.MinDate = dteMinDate
            Pick12_1.MinDate = dteMinDate
            Pick13_1.MinDate = dteMinDate
            Pick14_1.MinDate = dteMinDate
            Pick15_1.MinDate = dteMinDate
            Pick1_2.MinDate = dteMinDate
            Pick2_2.MinDate = dteMinDate
            Pick3_2.MinDate = dteMinDate
            Pick4_2.MinDate = dteMinDate
            Pick5_2.MinDate = dteMinDate
            Pick6_2.MinDate = dteMinDate
            Pick7_2.MinDate = dteMinDate
            Pick8_2.MinDate = dteMinDate
            Pick9_2.MinDate = dteMinDate
            Pick10_2.MinDate = dteMinDate
            Pick11_2.MinDate = dteMinDate
            Pick12_2.MinDate = dteMinDate
            Pick13_2.MinDate = dteMinDate
            Pick14_2.MinDate = dteMinDate
            Pick15_2.MinDate = dteMinDate


            ' DateTimePicker1 to 10 get the same lower limit as the others and, further down, an
            ' upper limit of 180 days instead of 60.
            DateTimePicker1.MinDate = dteMinDate
            DateTimePicker2.MinDate = dteMinDate
            DateTimePicker3.MinDate = dteMinDate
            DateTimePicker4.MinDate = dteMinDate
            DateTimePicker5.MinDate = dteMinDate
            DateTimePicker6.MinDate = dteMinDate
            DateTimePicker7.MinDate = dteMinDate
            DateTimePicker8.MinDate = dteMinDate
            DateTimePicker9.MinDate = dteMinDate
            DateTimePicker10.MinDate = dteMinDate

            ' Value is set only after MinDate, because a DateTimePicker throws an exception for a
            ' Value outside its MinDate to MaxDate range. These ten pickers are reset to today
            ' minus seven days on every load.
            DateTimePicker1.Value = dteMinDate
            DateTimePicker2.Value = dteMinDate
            DateTimePicker3.Value = dteMinDate
            DateTimePicker4.Value = dteMinDate
            DateTimePicker5.Value = dteMinDate
            DateTimePicker6.Value = dteMinDate
            DateTimePicker7.Value = dteMinDate
            DateTimePicker8.Value = dteMinDate
            DateTimePicker9.Value = dteMinDate
            DateTimePicker10.Value = dteMinDate

            'expenses
            PickExpenseDate1.MinDate = dteMinDate
            PickExpenseDate2.MinDate = dteMinDate
            PickExpenseDate3.MinDate = dteMinDate
            PickExpenseDate4.MinDate = dteMinDate
            PickExpenseDate5.MinDate = dteMinDate
            PickExpenseDate6.MinDate = dteMinDate
            PickExpenseDate7.MinDate = dteMinDate
            PickExpenseDate8.MinDate = dteMinDate
            PickExpenseDate9.MinDate = dteMinDate
            PickExpenseDate10.MinDate = dteMinDate
            PickExpenseDate11.MinDate = dteMinDate
            PickExpenseDate12.MinDate = dteMinDate
            PickExpenseDate13.MinDate = dteMinDate
            PickExpenseDate14.MinDate = dteMinDate
            PickExpenseDate15.MinDate = dteMinDate
            PickExpenseDate16.MinDate = dteMinDate
            PickExpenseDate17.MinDate = dteMinDate
            PickExpenseDate18.MinDate = dteMinDate


            PickNonExpenseDate1.MinDate = dteMinDate
            PickNonExpenseDate2.MinDate = dteMinDate
            PickNonExpenseDate3.MinDate = dteMinDate
            PickNonExpenseDate4.MinDate = dteMinDate
            PickNonExpenseDate5.MinDate = dteMinDate
            PickNonExpenseDate6.MinDate = dteMinDate
            PickNonExpenseDate7.MinDate = dteMinDate
            PickNonExpenseDate8.MinDate = dteMinDate
            PickNonExpenseDate9.MinDate = dteMinDate
            PickNonExpenseDate10.MinDate = dteMinDate
            PickNonExpenseDate11.MinDate = dteMinDate
            PickNonExpenseDate12.MinDate = dteMinDate
            PickNonExpenseDate13.MinDate = dteMinDate
            PickNonExpenseDate14.MinDate = dteMinDate

            ' The start and end pickers share the seven-day lower limit and, later, the 180-day
            ' upper limit.
            PickStartDate.MinDate = dteMinDate
            PickEndDate.MinDate = dteMinDate

            'letters
            PickerLetters1_1.MinDate = dteMinDate
            PickerLetters2_1.MinDate = dteMinDate
            PickerLetters1_2.MinDate = dteMinDate
            PickerLetters2_2.MinDate = dteMinDate

            'debtor screen
            PickerDebtorAddress1.MinDate = dteMinDate
            PickerDebtorAddress2.MinDate = dteMinDate
            PickerPhone12.MinDate = dteMinDate
            PickerPhone22.MinDate = dteMinDate
            PickerPhone11.MinDate = dteMinDate
            PickerPhone21.MinDate = dteMinDate
            PickerLettersS.MinDate = dteMinDate
            PickerImportant1.MinDate = dteMinDate
            PickerImportant2.MinDate = dteMinDate
            PickerImportant3.MinDate = dteMinDate
            PickerImportant4.MinDate = dteMinDate
            PickerImportant5.MinDate = dteMinDate
            PickerImportant6.MinDate = dteMinDate
            PickerImportant7.MinDate = dteMinDate

            'max days out

            'payment periods
            Pick1_1.MaxDate = dteMaxDate
            Pick2_1.MaxDate = dteMaxDate
            Pick3_1.MaxDate = dteMaxDate
            Pick4_1.MaxDate = dteMaxDate
            Pick5_1.MaxDate = dteMaxDate
            Pick6_1.MaxDate = dteMaxDate
            Pick7_1.MaxDate = dteMaxDate
            Pick8_1.MaxDate = dteMaxDate
            Pick9_1.MaxDate = dteMaxDate
            Pick10_1.MaxDate = dteMaxDate
            Pick11_1.MaxDate = dteMaxDate
            Pick12_1.MaxDate = dteMaxDate
            Pick13_1.MaxDate = dteMaxDate
            Pick14_1.MaxDate = dteMaxDate
            Pick15_1.MaxDate = dteMaxDate
            Pick1_2.MaxDate = dteMaxDate
            Pick2_2.MaxDate = dteMaxDate
            Pick3_2.MaxDate = dteMaxDate
            Pick4_2.MaxDate = dteMaxDate
            Pick5_2.MaxDate = dteMaxDate
            Pick6_2.MaxDate = dteMaxDate
            Pick7_2.MaxDate = dteMaxDate
            Pick8_2.MaxDate = dteMaxDate
            Pick9_2.MaxDate = dteMaxDate
            Pick10_2.MaxDate = dteMaxDate
            Pick11_2.MaxDate = dteMaxDate
            Pick12_2.MaxDate = dteMaxDate
            Pick13_2.MaxDate = dteMaxDate
            Pick14_2.MaxDate = dteMaxDate
            Pick15_2.MaxDate = dteMaxDate

            ' Letter and debtor-screen pickers are capped at 60 days, like the payment-period
            ' pickers above.
            PickerLetters1_1.MaxDate = dteMaxDate
            PickerLetters2_1.MaxDate = dteMaxDate
            PickerLetters1_2.MaxDate = dteMaxDate
            PickerLetters2_2.MaxDate = dteMaxDate

            PickerDebtorAddress1.MaxDate = dteMaxDate
            PickerDebtorAddress2.MaxDate = dteMaxDate
            PickerPhone12.MaxDate = dteMaxDate
            PickerPhone22.MaxDate = dteMaxDate
            PickerPhone11.MaxDate = dteMaxDate
            PickerPhone21.MaxDate = dteMaxDate
            PickerLettersS.MaxDate = dteMaxDate
            PickerImportant1.MaxDate = dteMaxDate
            PickerImportant2.MaxDate = dteMaxDate
            PickerImportant3.MaxDate = dteMaxDate
            PickerImportant4.MaxDate = dteMaxDate
            PickerImportant5.MaxDate = dteMaxDate
            PickerImportant6.MaxDate = dteMaxDate
            PickerImportant7.MaxDate = dteMaxDate

            ' shoDaysOut is raised to 180 and dteMaxDate is recomputed from the same base date.
            ' The pickers set below can therefore reach 180 days ahead, while the payment, letter
            ' and debtor-screen pickers stop at 60.
            shoDaysOut = 180 ' 180 days out
            dteMaxDate = dteDate.AddDays(shoDaysOut)

            DateTimePicker1.MaxDate = dteMaxDate
            DateTimePicker2.MaxDate = dteMaxDate
            DateTimePicker3.MaxDate = dteMaxDate
            DateTimePicker4.MaxDate = dteMaxDate
            DateTimePicker5.MaxDate = dteMaxDate
            DateTimePicker6.MaxDate = dteMaxDate
            DateTimePicker7.MaxDate = dteMaxDate
            DateTimePicker8.MaxDate = dteMaxDate
            DateTimePicker9.MaxDate = dteMaxDate
            DateTimePicker10.MaxDate = dteMaxDate

            'expenses
            PickExpenseDate1.MaxDate = dteMaxDate
            PickExpenseDate2.MaxDate = dteMaxDate
            PickExpenseDate3.MaxDate = dteMaxDate
            PickExpenseDate4.MaxDate = dteMaxDate
            PickExpenseDate5.MaxDate = dteMaxDate
            PickExpenseDate6.MaxDate = dteMaxDate
            PickExpenseDate7.MaxDate = dteMaxDate
            PickExpenseDate8.MaxDate = dteMaxDate
            PickExpenseDate9.MaxDate = dteMaxDate
            PickExpenseDate10.MaxDate = dteMaxDate
            PickExpenseDate11.MaxDate = dteMaxDate
            PickExpenseDate12.MaxDate = dteMaxDate
            PickExpenseDate13.MaxDate = dteMaxDate
            PickExpenseDate14.MaxDate = dteMaxDate
            PickExpenseDate15.MaxDate = dteMaxDate
            PickExpenseDate16.MaxDate = dteMaxDate
            PickExpenseDate17.MaxDate = dteMaxDate
            PickExpenseDate18.MaxDate = dteMaxDate


            PickNonExpenseDate1.MaxDate = dteMaxDate
            PickNonExpenseDate2.MaxDate = dteMaxDate
            PickNonExpenseDate3.MaxDate = dteMaxDate
            PickNonExpenseDate4.MaxDate = dteMaxDate
            PickNonExpenseDate5.MaxDate = dteMaxDate
            PickNonExpenseDate6.MaxDate = dteMaxDate
            PickNonExpenseDate7.MaxDate = dteMaxDate
            PickNonExpenseDate8.MaxDate = dteMaxDate
            PickNonExpenseDate9.MaxDate = dteMaxDate
            PickNonExpenseDate10.MaxDate = dteMaxDate
            PickNonExpenseDate11.MaxDate = dteMaxDate
            PickNonExpenseDate12.MaxDate = dteMaxDate
            PickNonExpenseDate13.MaxDate = dteMaxDate
            PickNonExpenseDate14.MaxDate = dteMaxDate


            PickStartDate.MaxDate = dteMaxDate
            PickEndDate.MaxDate = dteMaxDate

            ' All change flags are zeroed after every Populate and payment call above, so the form
            ' starts with no pending changes, whatever those calls set.
            m_shoDebtor1Changed = 0
            m_shoDebtor2Changed = 0
            m_shoCreditor1Changed = 0
            m_shoCreditor2Changed = 0
            m_shoDebtor1LettersChanged = 0
            m_shoDebtor2LettersChanged = 0
            m_shoGarnishmentChanged = 0
            m_shoDebtorExamChanged = 0
            m_shoExpensesChanged = 0
            m_shoJudgmentChanged = 0
            m_shoUserDefinedChanged = 0
            m_shoPaymentChanged = 0
            m_shoOnShow = 0

            ' A blank creditor name is replaced only in the text box, after the creditor panels
            ' were populated.
            If txtCreditorsIDName1.Text = "" Then
                txtCreditorsIDName1.Text = "Unassigned Creditor"
            End If

            If txtCreditorsIDName2.Text = "" Then
                txtCreditorsIDName2.Text = "Unassigned Creditor"
            End If


            ' When the caller is the payment form, tab index 5 of tbcMain, the sixth tab, is
            ' opened.
            If p_strFromScreen = "paymentform" Then
                tbcMain.SelectTab(5)

            End If

            ' The first one or two entries of lstDebtorList become debtor 1 and debtor 2, and each
            ' ID is again the text after the last "#". A third or later entry is not loaded here.
            If lstDebtorList.Items.Count > 0 Then
                shoPosition = 0
                If lstDebtorList.Items.Count > 1 Then shoPosition = 1
                For lngCount = 0 To shoPosition
                    strName = lstDebtorList.Items.Item(CInt(lngCount))
                    Do
                        strName = Strings.Right(strName, Len(strName) - InStr(strName, "#", CompareMethod.Binary))
                    Loop While InStr(strName, "#", CompareMethod.Binary) <> 0

                    If lngCount = 0 Then
                        m_strDebtor1ID = strName


                        ' m_shoLastPop is set to the slot number before each pair of Populate
                        ' calls.
                        m_shoLastPop = 1
                        PopulateDebtor1()
                        PopulateDebtor1Letters()

                        ' The debtor's change flags are zeroed again right after populating it,
                        ' since the general reset above came earlier.
                        m_shoDebtor1Changed = 0
                        m_shoDebtor1LettersChanged = 0

                    End If

                    If lngCount = 1 Then
                        m_strDebtor2ID = strName
                        m_shoLastPop = 2
                        PopulateDebtor2()
                        PopulateDebtor2Letters()

                        m_shoDebtor2Changed = 0
                        m_shoDebtor2LettersChanged = 0

                    End If
                Next
            End If


            ' Your percentage is 100 minus both creditors' principal percentages, each read with
            ' Val; for example, 40 and 25 give 35%. A blank box counts as 0, and the second box
            ' was blanked earlier when there is no second creditor. CShort rounds fractions to the
            ' nearest whole number, with halves going to the even number.
            shoPosition = CShort(Val(txtPrincipalPerC1.Text))

            shoPosition = CShort(shoPosition + Val(txtPrincipalPerC2.Text))

            shoPosition = CShort(100 - shoPosition)

            lblYourPercent.Text = "Your Percentage:  " & Trim(Str(shoPosition)) & "%"
            lblYourPercent1.Text = lblYourPercent.Text

            ' Timer1 is started only when m_shoSeeRates is 1.
            If m_shoSeeRates = 1 Then
                Timer1.Enabled = True
            End If

            Cursor.Current = Cursors.Default

            EnableButtons()

            ' CloseConnections runs only after every query and Populate call above has finished.
            CloseConnections()

            ' lblDebtor1Warn is shown for databases above 1. Nothing in this method hides it for
            ' database 1.
            If p_shoDataBase > 1 Then
                lblDebtor1Warn.Visible = True
            End If

            ' The button reads Remove on database 1 and Delete on any other database.
            If p_shoDataBase = 1 Then
                cmdDelete1.Text = "Remove"
            Else
                cmdDelete1.Text = "Delete"
            End If

            ' A Solicitation account with no assignee is shown as assigned to the current user
            ' when p_shoAssignAcc allows it. Only the label changes, and no row is written here.
            If rdoSolicitation.Checked = True And lblWhoAssigned.Text = "" Then
                If p_shoAssignAcc(p_shoDataBase) = 1 Then lblWhoAssigned.Text = m_strUserId
            End If

            ' TimerUser and TimerSync start only at the very end of a successful load, and
            ' TimerSync stays off after any earlier exit.
            TimerUser.Enabled = True

            TimerSync.Enabled = True

        Else
            ' This branch handles the case where no Judgment row matched the account number, and
            ' the OnlineID for databases above 1.
            MsgBox("Error! " & m_strAccountNumber & " is not a valid AccountNumber")
            ' 99 is stored before closing. The cursor is reset after Close, while the buttons and
            ' TimerSync are left as they were set at the start.
            m_shoWhereToGo = 99
            Me.Close()
            Cursor.Current = Cursors.Default

        End If

    End Sub


End Class
