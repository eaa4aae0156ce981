Imports System.Data.OleDb

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Fields"

    ' Flags, counters and rights (Short)
    Private m_shoC2isBrisanix As Short
    ''' <summary>
    ''' The Changed flags here are Short values used as 0 or 1. Among them, only
    ''' m_shoJudgmentChanged is set in this part of the class.
    ''' </summary>
    Private m_shoCreditor1Changed As Short
    Private m_shoCreditor2Changed As Short
    Private m_shoDebtor1Changed As Short
    Private m_shoDebtor1New As Short
    Private m_shoDebtor2Changed As Short
    Private m_shoDebtor2New As Short
    Private m_shoDebtorExamChanged As Short
    ''' <summary>
    ''' Copied in DoOnLoad from p_shoDeleteRecord for the database the account is opened from, so it
    ''' holds that database's value and not another's.
    ''' </summary>
    Private m_shoDeleteRecord As Short
    Private m_shoExpensesChanged As Short
    Private m_shoGarnishmentChanged As Short
    Private m_shoInsertPayment As Short
    ''' <summary>
    ''' Taken from p_shoIsAdmin(p_shoDataBase) in DoOnLoad. It holds the right the user has in the
    ''' account's own database.
    ''' </summary>
    Private m_shoIsAdmin As Short
    Private m_shoIsGarnishMarked As Short
    Private m_shoIsLockedC1 As Short
    Private m_shoIsLockedC2 As Short
    Private m_shoIsLockedD1 As Short
    Private m_shoIsLockedD2 As Short
    Private m_shoIsLockedJ As Short
    Private m_shoIsMarked As Short
    Private m_shoIsRemove As Short
    Private m_shoJCCollectionFee As Short
    Private m_shoJCJudgmentFee As Short
    ''' <summary>
    ''' Set to 1 by a change of account type, assignee or debt pool, but only when m_shoOnShow is
    ''' not 1. AccountType_CheckedChanged says the judgment goes with the next save. Nothing in this
    ''' part sets it back to 0.
    ''' </summary>
    Private m_shoJudgmentChanged As Short
    Private m_shoMaxBar3 As Short
    ''' <summary>
    ''' Zero-based index of the open account in m_recSelectContact. It stays 0 when the account
    ''' number is not in the list. It is stored as a Short, so CShort overflows past 32767 rows.
    ''' </summary>
    Private m_shoRowNumber As Short
    ''' <summary>
    ''' Read from p_shoSeeRates for the open database in DoOnLoad, next to the admin and delete
    ''' rights.
    ''' </summary>
    Private m_shoSeeRates As Short
    ''' <summary>
    ''' Every GetConnection routine sets this to 1 just before Me.Close() when the user gives up
    ''' reconnecting. frmRPAccount_Shown checks it after DoOnShownOnce so that DoOnShown does not
    ''' run on a screen that is closing.
    ''' </summary>
    Private m_shoSkipClose As Short
    Private m_shoSkipPaymentUpdate As Short
    Private m_shoSolicitationLettersChanged As Short
    Private m_shoStatusBar3 As Short
    Private m_shoTimer1 As Short
    Private m_shoUserDefinedChanged As Short
    ''' <summary>
    ''' Account-type numbers for the three user-defined types. AccountType_CheckedChanged copies one
    ''' of them into m_shoAccountType when rdoUserDefined1, 2 or 3 is picked.
    ''' </summary>
    Private m_shoUserDefinedType1 As Short
    Private m_shoUserDefinedType2 As Short
    Private m_shoUserDefinedType3 As Short
    ''' <summary>
    ''' Set to 0 together with m_shoSkipClose = 1 in each failed-connection path, before the form is
    ''' closed.
    ''' </summary>
    Private m_shoWhereToGo As Short

    ' Account, creditor, debtor and setting values (String)
    Private m_strAccountNotes As String
    Private m_strAttorney As String
    Private m_strAttorneyAddress As String
    Private m_strAttorneyPhone As String
    Private m_strBrisanixCper As String
    Private m_strBrisanixOper As String
    Private m_strBrisanixPper As String
    Private m_strCompleteLocalPath As String
    Private m_strCourtAddress As String
    Private m_strCreditor1FirstNameChanged As String
    ''' <summary>
    ''' Creditor id whose WhoOpened lock DoOnClose releases (target 4 of 5). An empty value skips
    ''' that target.
    ''' </summary>
    Private m_strCreditor1ID As String
    Private m_strCreditor1IDName As String
    Private m_strCreditor1LastNameChanged As String
    Private m_strCreditor1RestoreID As String
    Private m_strCreditor2ID As String
    Private m_strCreditor2RestoreID As String
    ''' <summary>
    ''' Debtor id that DoOnClose releases as target 2 of 5; m_strDebtor2ID is target 3. An empty id
    ''' makes DoOnClose send no UPDATE and no sync-lock rows for it.
    ''' </summary>
    Private m_strDebtor1ID As String
    Private m_strDebtor1Notes As String
    Private m_strDebtor2FirstNameChanged As String
    Private m_strDebtor2ID As String
    Private m_strDebtor2LastNameChanged As String
    Private m_strDebtor2Notes As String
    ''' <summary>
    ''' Trimmed text of cboDebtPool, mirrored into lblDebtPool. That mirror raises
    ''' lblDebtPool_TextChanged, which marks the judgment as changed.
    ''' </summary>
    Private m_strDebtPool As String
    Private m_strDefaultJudgment As String
    Private m_strDefinedFieldsRestoreID As String
    Private m_strExpensesRestoreID As String
    Private m_strFTPPassword As String
    Private m_strFTPServer As String
    Private m_strFTPUsername As String
    Private m_strHistoryAddressC1 As String
    Private m_strHistoryAddressC2 As String
    Private m_strHistoryAddressD1 As String
    Private m_strHistoryAddressD2 As String
    Private m_strHttpServer As String
    Private m_strJCPaymentsPath As String
    Private m_strJudgmentRestoreID As String
    Private m_strOnlineDocName As String
    Private m_strPayment1RestoreID As String
    Private m_strSettlement As String
    Private m_strStatementOfAccountPath As String
    ''' <summary>
    ''' Upper-cased and trimmed in DoOnLoad. DoOnClose clears only rows whose WhoOpened equals this
    ''' value exactly, so it must keep the same case and spacing the lock was written with.
    ''' </summary>
    Private m_strUserId As String
    Private m_strWhoOpenedC1 As String
    Private m_strWhoOpenedC2 As String
    Private m_strWhoOpenedD1 As String
    Private m_strWhoOpenedD2 As String
    Private m_strWhoOpenedJ As String

    ' Field buffers the Check* routines fill for the Save* routines (String)
    Private m_strTxtACCOUNT11 As String
    Private m_strTxtACCOUNT12 As String
    Private m_strTxtACCOUNT21 As String
    Private m_strTxtACCOUNT22 As String
    Private m_strTxtAKA1 As String
    Private m_strTxtAKA2 As String
    Private m_strTxtASSETS11 As String
    Private m_strTxtASSETS12 As String
    Private m_strTxtASSETS21 As String
    Private m_strTxtASSETS22 As String
    Private m_strTxtBADDRESS11 As String
    Private m_strTxtBADDRESS12 As String
    Private m_strTxtBADDRESS21 As String
    Private m_strTxtBADDRESS22 As String
    Private m_strTxtBANKNAME11 As String
    Private m_strTxtBANKNAME12 As String
    Private m_strTxtBANKNAME21 As String
    Private m_strTxtBANKNAME22 As String
    Private m_strTxtBankPhone11 As String
    Private m_strTxtBankPhone12 As String
    Private m_strTxtBankPhone21 As String
    Private m_strTxtBankPhone22 As String
    Private m_strTxtCounty1 As String
    Private m_strTxtCountyResidence1 As String
    Private m_strTxtCountyResidence2 As String
    Private m_strTxtCourt1 As String
    Private m_strTxtCourtAddress1 As String
    Private m_strTxtD_ADDRESS1 As String
    Private m_strTxtD_ADDRESS2 As String
    Private m_strTxtD_CITY1 As String
    Private m_strTxtD_CITY2 As String
    Private m_strTxtD_DL1 As String
    Private m_strTxtD_DL2 As String
    Private m_strTxtD_DL_STATE1 As String
    Private m_strTxtD_DL_STATE2 As String
    Private m_strTxtD_EMAIL1 As String
    Private m_strTxtD_EMAIL2 As String
    Private m_strTxtD_FIRST_NAME1 As String
    Private m_strTxtD_FIRST_NAME2 As String
    Private m_strTxtD_LAST_NAME1 As String
    Private m_strTxtD_LAST_NAME2 As String
    Private m_strTxtD_MAILNAME1 As String
    Private m_strTxtD_MAILNAME2 As String
    Private m_strTxtD_PHONE11 As String
    Private m_strTxtD_PHONE12 As String
    Private m_strTxtD_PHONE21 As String
    Private m_strTxtD_PHONE22 As String
    Private m_strTxtD_SPOUSE_DL1 As String
    Private m_strTxtD_SPOUSE_DL2 As String
    Private m_strTxtD_SPOUSE_DL_STATE1 As String
    Private m_strTxtD_SPOUSE_DL_STATE2 As String
    Private m_strTxtD_SPOUSE_NAME1 As String
    Private m_strTxtD_SPOUSE_NAME2 As String
    Private m_strTxtD_SPOUSE_SSN1 As String
    Private m_strTxtD_SPOUSE_SSN2 As String
    Private m_strTxtD_SSN1 As String
    Private m_strTxtD_SSN2 As String
    Private m_strTxtD_State1 As String
    Private m_strTxtD_State2 As String
    Private m_strTxtD_Zip1 As String
    Private m_strTxtD_Zip2 As String
    Private m_strTxtDebtorRemarks1 As String
    Private m_strTxtDebtorRemarks2 As String
    Private m_strTxtEADDRESS1 As String
    Private m_strTxtEADDRESS2 As String
    Private m_strTxtEContact_Name1 As String
    Private m_strTxtEContact_Name2 As String
    Private m_strTxtENAME1 As String
    Private m_strTxtENAME2 As String
    Private m_strTxtEPHONE1 As String
    Private m_strTxtEPHONE2 As String
    Private m_strTxtExpenseMemo1 As String
    Private m_strTxtExpenseMemo2 As String
    Private m_strTxtExpenseMemo3 As String
    Private m_strTxtExpenseMemo4 As String
    Private m_strTxtExpenseMemo5 As String
    Private m_strTxtExpenseMemo6 As String
    Private m_strTxtExpenseMemo7 As String
    Private m_strTxtExpenseMemo8 As String
    Private m_strTxtExpenseMemo9 As String
    Private m_strTxtExpenseMemo10 As String
    Private m_strTxtExpenseMemo11 As String
    Private m_strTxtExpenseMemo12 As String
    Private m_strTxtExpenseMemo13 As String
    Private m_strTxtExpenseMemo14 As String
    Private m_strTxtExpenseMemo15 As String
    Private m_strTxtExpenseMemo16 As String
    Private m_strTxtExpenseMemo17 As String
    Private m_strTxtExpenseMemo18 As String
    Private m_strTxtJCAgreementName1 As String
    Private m_strTxtJDAgreementName1 As String
    Private m_strTxtLandlord1 As String
    Private m_strTxtLandlord2 As String
    Private m_strTxtNonExpenseMemo1 As String
    Private m_strTxtNonExpenseMemo2 As String
    Private m_strTxtNonExpenseMemo3 As String
    Private m_strTxtNonExpenseMemo4 As String
    Private m_strTxtNonExpenseMemo5 As String
    Private m_strTxtNonExpenseMemo6 As String
    Private m_strTxtNonExpenseMemo7 As String
    Private m_strTxtNonExpenseMemo8 As String
    Private m_strTxtNonExpenseMemo9 As String
    Private m_strTxtNonExpenseMemo10 As String
    Private m_strTxtNonExpenseMemo11 As String
    Private m_strTxtNonExpenseMemo12 As String
    Private m_strTxtNonExpenseMemo13 As String
    Private m_strTxtNonExpenseMemo14 As String
    Private m_strTxtNotes1 As String
    Private m_strTxtNotes2 As String
    Private m_strTxtOTHER11 As String
    Private m_strTxtOTHER12 As String
    Private m_strTxtOTHER21 As String
    Private m_strTxtOTHER22 As String
    Private m_strTxtOTHER31 As String
    Private m_strTxtOTHER32 As String
    Private m_strTxtOTHER41 As String
    Private m_strTxtOTHER42 As String
    Private m_strTxtROUTINGNUMBER11 As String
    Private m_strTxtROUTINGNUMBER12 As String
    Private m_strTxtROUTINGNUMBER21 As String
    Private m_strTxtROUTINGNUMBER22 As String
    Private m_strTxtScore11 As String
    Private m_strTxtScore12 As String
    Private m_strTxtScore21 As String
    Private m_strTxtScore22 As String
    Private m_strTxtState1 As String
    Private m_strTxtUserDefinedD11 As String
    Private m_strTxtUserDefinedD12 As String
    Private m_strTxtUserDefinedD13 As String
    Private m_strTxtUserDefinedD14 As String
    Private m_strTxtUserDefinedD15 As String
    Private m_strTxtUserDefinedD16 As String
    Private m_strTxtUserDefinedD17 As String
    Private m_strTxtUserDefinedD18 As String
    Private m_strTxtUserDefinedD19 As String
    Private m_strTxtUserDefinedD21 As String
    Private m_strTxtUserDefinedD22 As String
    Private m_strTxtUserDefinedD23 As String
    Private m_strTxtUserDefinedD24 As String
    Private m_strTxtUserDefinedD25 As String
    Private m_strTxtUserDefinedD26 As String
    Private m_strTxtUserDefinedD27 As String
    Private m_strTxtUserDefinedD28 As String
    Private m_strTxtUserDefinedD29 As String
    Private m_strTxtUserDefinedD110 As String
    Private m_strTxtUserDefinedD210 As String

    ' Boolean
    Private m_blnIsLead1 As Boolean

    ' Data adapters, each made New right before its Fill (OleDbDataAdapter)
    Private m_daDataAdapterA As OleDbDataAdapter
    ''' <summary>
    ''' Each adapter belongs to one query. Keeping them as separate fields means filling one does
    ''' not replace another's command.
    ''' </summary>
    Private m_daDataAdapterC As OleDbDataAdapter
    Private m_daDataAdapterD As OleDbDataAdapter
    Private m_daDataAdapterE As OleDbDataAdapter
    Private m_daDataAdapterGarn As OleDbDataAdapter
    Private m_daDataAdapterJudge As OleDbDataAdapter
    Private m_daDataAdapterM As OleDbDataAdapter
    Private m_daDataAdapterNS As OleDbDataAdapter
    Private m_daDataAdapterP As OleDbDataAdapter
    Private m_daDataAdapterPrint As OleDbDataAdapter
    Private m_daDataAdapterU As OleDbDataAdapter
    Private m_daDataAdapterW9 As OleDbDataAdapter
    ' The database the open account was read from. Next/Previous set p_shoDataBase to the next
    ' row's database before DoOnClose runs, so DoOnClose releases the locks in this one.
    Private m_shoDataBaseOpen As Short

#End Region

#Region "Connections"

    ''' <summary>
    ''' Opens the main local connection. It first closes a Broken connection, because a Broken one
    ''' has to be closed before Open can be called again. It then opens the connection only if it is
    ''' Closed, so an Open connection is left alone.
    ''' </summary>
    Private Sub GetConnection()
        ' Any error below jumps to the retry block. Resume there re-runs the statement that
        ' failed, which is usually Open.
        On Error GoTo lbl_ConnectionBroken
        If m_Connection.State = ConnectionState.Broken Then
            m_Connection.Close()
        End If
        If m_Connection.State = ConnectionState.Closed Then
            ' This is the only routine here that sets a connection string before opening. The
            ' string joins p_strConnectionString, p_strRecoveryProPath and p_strMainPassPost, in
            ' that order. The other GetConnection routines open with whatever string their
            ' connection already has.
            m_Connection.ConnectionString = p_strConnectionString & p_strRecoveryProPath & p_strMainPassPost
            m_Connection.Open()
        End If
        ' Puts the cursor back, because the retry path below shows a wait cursor before each
        ' Resume.
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        ' Declared without an initializer, so in VB.NET it keeps its count across Resume within
        ' one call. For example, the first nine failures raise it to 1 through 9 and retry
        ' silently. The tenth failure reaches 10 and asks the user.
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        ' After the user answers Yes the count keeps rising past 10, so each later failure in the
        ' same call asks again instead of retrying silently.
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            ' The user decides: No ends the screen, and Yes tries the failing statement again with
            ' the wait cursor on.
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your local database (local main). RecoveryPro will now close.", MsgBoxStyle.Critical)
                ' Ends the screen without the normal close work; frmRPAccount_Shown and the close
                ' path read these two flags.
                m_shoWhereToGo = 0
                m_shoSkipClose = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                ' Re-runs the statement that raised the error. The loop only ends when Open
                ' succeeds or the user answers No.
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same open-and-retry pattern for m_Connection1, which DoOnClose uses to repeat lock releases
    ''' on the backup database when p_shoUseBK is 1.
    ''' </summary>
    Private Sub GetConnection1()
        On Error GoTo lbl_ConnectionBroken
        If m_Connection1.State = ConnectionState.Broken Then
            m_Connection1.Close()
        End If
        If m_Connection1.State = ConnectionState.Closed Then
            m_Connection1.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("There was a problem finding the RecoveryProBK.mdb (backup) database. See preferences for options or contact support. RecoveryPro will now shut down.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipClose = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for m_Connection2. TimerUser_Tick uses this connection to stamp the user of
    ''' database 1.
    ''' </summary>
    Private Sub GetConnection2()
        On Error GoTo lbl_ConnectionBroken
        If m_Connection2.State = ConnectionState.Broken Then
            m_Connection2.Close()
        End If
        If m_Connection2.State = ConnectionState.Closed Then
            m_Connection2.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your local database (local 2). RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipClose = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for online database 2. The messages ask about the online server, and answering
    ''' No says an internet connection is needed.
    ''' </summary>
    Private Sub GetConnectionDB2()
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionDB2.State = ConnectionState.Broken Then
            m_ConnectionDB2.Close()
        End If
        If m_ConnectionDB2.State = ConnectionState.Closed Then
            m_ConnectionDB2.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipClose = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for online database 3; CheckInternet, TimerUser_Tick and DoOnClose pick this
    ''' connection when the database number is 3.
    ''' </summary>
    Private Sub GetConnectionDB3()
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionDB3.State = ConnectionState.Broken Then
            m_ConnectionDB3.Close()
        End If
        If m_ConnectionDB3.State = ConnectionState.Closed Then
            m_ConnectionDB3.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipClose = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for online database 4.
    ''' </summary>
    Private Sub GetConnectionDB4()
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionDB4.State = ConnectionState.Broken Then
            m_ConnectionDB4.Close()
        End If
        If m_ConnectionDB4.State = ConnectionState.Closed Then
            m_ConnectionDB4.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipClose = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for online database 5. In TimerUser_Tick, database 5 is the Case Else branch.
    ''' </summary>
    Private Sub GetConnectionDB5()
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionDB5.State = ConnectionState.Broken Then
            m_ConnectionDB5.Close()
        End If
        If m_ConnectionDB5.State = ConnectionState.Closed Then
            m_ConnectionDB5.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Online server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You need an internet connection to run RecoveryPro", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipClose = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for m_ConnectionM, a local connection not used elsewhere in this part of the
    ''' class.
    ''' </summary>
    Private Sub GetConnectionM()
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionM.State = ConnectionState.Broken Then
            m_ConnectionM.Close()
        End If
        If m_ConnectionM.State = ConnectionState.Closed Then
            m_ConnectionM.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your local database (local M). RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipClose = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for m_ConnectionW, another local connection not used elsewhere in this part of
    ''' the class.
    ''' </summary>
    Private Sub GetConnectionW()
        On Error GoTo lbl_ConnectionBroken
        If m_ConnectionW.State = ConnectionState.Broken Then
            m_ConnectionW.Close()
        End If
        If m_ConnectionW.State = ConnectionState.Closed Then
            m_ConnectionW.Open()
        End If
        Cursor.Current = Cursors.Default
        Exit Sub
lbl_ConnectionBroken:
        Dim permanent_tries As Short
        permanent_tries = permanent_tries + 1
        If permanent_tries < 10 Then
            Resume
        Else
            Cursor.Current = Cursors.Default
            Dim l_ans As MsgBoxResult = MsgBox("Your local server is busy. Do you want to try to reconnect?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Server Busy - Retry?")
            If l_ans = MsgBoxResult.No Then
                MsgBox("You have failed to connect to your local database (local W). RecoveryPro will now close.", MsgBoxStyle.Critical)
                m_shoWhereToGo = 0
                m_shoSkipClose = 1
                Me.Close()
            Else
                Cursor.Current = Cursors.WaitCursor
                Resume
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes every connection this screen opens that is Open or Broken.
    ''' </summary>
    Private Sub CloseConnections()

        ' The two states are joined with Or, not OrElse, so both sides are evaluated. Either one
        ' makes the connection close, while Closed, Connecting and Executing connections are
        ' skipped.
        If m_Connection.State = ConnectionState.Open Or m_Connection.State = ConnectionState.Broken Then m_Connection.Close()
        If m_Connection1.State = ConnectionState.Open Or m_Connection1.State = ConnectionState.Broken Then m_Connection1.Close()
        If m_Connection2.State = ConnectionState.Open Or m_Connection2.State = ConnectionState.Broken Then m_Connection2.Close()
        ' m_Connection7 has no GetConnection routine. DoOnLoad opens and closes it directly, so it
        ' is normally already Closed here.
        If m_Connection7.State = ConnectionState.Open Or m_Connection7.State = ConnectionState.Broken Then m_Connection7.Close()
        If m_ConnectionDB2.State = ConnectionState.Open Or m_ConnectionDB2.State = ConnectionState.Broken Then m_ConnectionDB2.Close()
        If m_ConnectionDB3.State = ConnectionState.Open Or m_ConnectionDB3.State = ConnectionState.Broken Then m_ConnectionDB3.Close()
        If m_ConnectionDB4.State = ConnectionState.Open Or m_ConnectionDB4.State = ConnectionState.Broken Then m_ConnectionDB4.Close()
        If m_ConnectionDB5.State = ConnectionState.Open Or m_ConnectionDB5.State = ConnectionState.Broken Then m_ConnectionDB5.Close()
        If m_ConnectionM.State = ConnectionState.Open Or m_ConnectionM.State = ConnectionState.Broken Then m_ConnectionM.Close()
        If m_ConnectionW.State = ConnectionState.Open Or m_ConnectionW.State = ConnectionState.Broken Then m_ConnectionW.Close()

    End Sub

    ''' <summary>
    ''' Sets p_shoHasInternet to 1 when the online database p_shoDataBase (2 to 5) opens, else 0.
    ''' </summary>
    Private Sub CheckInternet()
        ' Stays Nothing for database 1 or any number outside 2 to 5. For example, with
        ' p_shoDataBase = 1 the routine exits and p_shoHasInternet keeps its old value.
        Dim objConnection As OleDbConnection = Nothing
        Select Case p_shoDataBase
            Case 2
                objConnection = m_ConnectionDB2
            Case 3
                objConnection = m_ConnectionDB3
            Case 4
                objConnection = m_ConnectionDB4
            Case 5
                objConnection = m_ConnectionDB5
        End Select
        If objConnection Is Nothing Then Exit Sub
        Try
            ' Unlike the GetConnection routines, there is no retry and no prompt here. One failed
            ' Open is enough to report no internet.
            If objConnection.State = ConnectionState.Broken Then objConnection.Close()
            If objConnection.State = ConnectionState.Closed Then objConnection.Open()
            ' Reached only when the connection is Open, whether it was already open or just
            ' opened. A connection in any other state, such as Connecting, also counts as online.
            p_shoHasInternet = 1
        Catch ex As Exception
            ' Any exception from Close or Open counts as offline. The connection stays in whatever
            ' state the failure left it.
            p_shoHasInternet = 0
        End Try
    End Sub

    ''' <summary>
    ''' Checks the online connection again while an online account is open. As at every other
    ''' check, the timer stays off once the connection is lost.
    ''' </summary>
    Private Sub TimerInternet_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerInternet.Tick
        ' The timer is stopped first, so a slow Open cannot let another tick start while this one
        ' is still running.
        TimerInternet.Enabled = False
        CheckInternet()
        ' Once the check fails the timer stays off. Some other code has to set Enabled again
        ' before checks resume.
        If p_shoHasInternet = 0 Then
            Exit Sub
        End If
        TimerInternet.Enabled = True
    End Sub

    ''' <summary>
    ''' Keep-alive, as the menu's UserTimer: stamps CurrentSigned and SignOutTime (UTC) for the signed-in user of
    ''' every listed database, so a session left on this screen is not taken for a lapsed one.
    ''' </summary>
    Private Sub TimerUser_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerUser.Tick
        ' Database slots 1 to 5 are walked in order. Slot 1 is stamped through m_Connection2 and
        ' the others through their own online connection.
        Dim shoDB As Short
        Dim cmdUser As OleDbCommand
        ' One UTC time is taken for the whole tick, so every database and both columns get the
        ' same value.
        Dim dteNow As Date = Date.UtcNow
        For shoDB = 1 To 5
            ' A slot is stamped only if it has both a user name and an online id. This holds for
            ' slot 1 too, even though its UPDATE does not filter on OnlineID.
            If p_strUserID(shoDB) > "" And p_strOnlineID(shoDB) > "" Then
                Select Case shoDB
                    Case 1
                        ' The connection is reopened only when it is Closed or Broken. If it
                        ' cannot be opened, GetConnection2 may prompt and close the screen in the
                        ' middle of the loop.
                        If m_Connection2.State = ConnectionState.Closed Or m_Connection2.State = ConnectionState.Broken Then GetConnection2()
                        cmdUser = m_commandUser2
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                        cmdUser = m_commandUserDB2
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                        cmdUser = m_commandUserDB3
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                        cmdUser = m_commandUserDB4
                    Case Else
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                        cmdUser = m_commandUserDB5
                End Select
                ' OleDb binds ? markers by position, not by name. The parameters below are
                ' therefore added in the same order: CurrentSigned, SignOutTime, UserName, and
                ' OnlineID only for slots above 1.
                cmdUser.CommandText = "UPDATE Users SET CurrentSigned = ?, SignOutTime = ? WHERE UserName = ?" & If(shoDB > 1, " AND OnlineID = ?", "") & ";"
                ' Cleared before the values are added, so nothing left over from another routine's
                ' use of the shared command shifts the positions.
                cmdUser.Parameters.Clear()
                cmdUser.Parameters.AddWithValue("CurrentSigned", dteNow)
                cmdUser.Parameters.AddWithValue("SignOutTime", dteNow)
                cmdUser.Parameters.AddWithValue("UserName", p_strUserID(shoDB))
                If shoDB > 1 Then cmdUser.Parameters.AddWithValue("OnlineID", p_strOnlineID(shoDB))
                Try
                    cmdUser.ExecuteNonQuery()
                Catch ex As Exception
                    ' A busy database misses one stamp; the next tick writes it again.
                End Try
                ' Also cleared after running, so the shared command is left with no parameters for
                ' its next user.
                cmdUser.Parameters.Clear()
            End If
        Next shoDB
    End Sub

#End Region

#Region "Life cycle"

    ''' <summary>
    ''' Resolution is set before DoOnLoad reads the account and contact list.
    ''' </summary>
    Private Sub frmRPAccount_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        SetResolution()
        DoOnLoad()
    End Sub

    Private Sub frmRPAccount_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Me.WindowState = FormWindowState.Maximized
        ' Lets the maximize finish drawing before DoOnShownOnce starts its work.
        Application.DoEvents()
        DoOnShownOnce()
        ' DoOnShownOnce closes the screen when the connection is lost.
        If m_shoSkipClose = 1 Then Exit Sub
        DoOnShown()
    End Sub

    ''' <summary>
    ''' Takes over the account handed on in p_strAccountNumber and the user's rights in the current
    ''' database, keeps the default printer for the print routines to restore, and reads the list
    ''' the phone dialer left in Contact1 for Next/Previous.
    ''' </summary>
    Private Sub DoOnLoad()
        ' Long loop counter, but each row index is passed through CInt and the match is stored
        ' through CShort.
        Dim lngCount As Long

        ' The list is read once, when the screen opens; Next/Previous keep it.
        If m_recSelectContact.Rows.Count = 0 Then
            ' Only this routine opens m_Connection7, and it closes the connection right after the
            ' single Fill.
            If m_Connection7.State = ConnectionState.Closed Or m_Connection7.State = ConnectionState.Broken Then m_Connection7.Open()
            Dim daContact As New OleDbDataAdapter("SELECT Contact1.* FROM Contact1;", m_Connection7)
            daContact.Fill(m_recSelectContact)
            daContact.Dispose()
            m_Connection7.Close()
            ' A manual dialer list hands over no account: the screen opens on the list's first.
            If p_strAccountNumber = "" And m_recSelectContact.Rows.Count > 0 Then
                ' The first row's AccountNo is trimmed because matching against p_strAccountNumber
                ' is exact.
                p_strAccountNumber = Trim(m_recSelectContact.Rows(0).Item("AccountNo").ToString)
                ' Val turns a blank or non-numeric strDatabase into 0, and then p_shoDataBase is
                ' left as it was. For example, "3" switches to database 3, while "" keeps the
                ' current database.
                If Val(m_recSelectContact.Rows(0).Item("strDatabase").ToString) > 0 Then p_shoDataBase = CShort(Val(m_recSelectContact.Rows(0).Item("strDatabase").ToString))
            End If
            m_shoRowNumber = 0
            ' Linear search for the first row whose trimmed AccountNo equals the account. When the
            ' list opened on its first row this finds row 0 at once.
            For lngCount = 0 To m_recSelectContact.Rows.Count - 1
                If Trim(m_recSelectContact.Rows(CInt(lngCount)).Item("AccountNo").ToString) = p_strAccountNumber Then
                    m_shoRowNumber = CShort(lngCount)
                    Exit For
                End If
            Next lngCount
            If m_recSelectContact.Rows.Count > 0 Then
                ' For example, a match at index 2 in a 5-row list shows "Record #: 3 of 5". An
                ' empty list leaves the label unchanged.
                lblDebtorCount.Text = "Record #: " & CStr(m_shoRowNumber + 1) & " of " & m_recSelectContact.Rows.Count
            End If
        End If

        m_strAccountNumber = p_strAccountNumber
        ' This is fixed at load. DoOnClose releases locks in this database even after
        ' p_shoDataBase has moved to the next row's database.
        m_shoDataBaseOpen = p_shoDataBase
        ' WhoOpened is compared upper-cased with this id.
        m_strUserId = UCase(Trim(p_strUserID(p_shoDataBase)))
        ' The rights arrays are indexed by database number, so they are read only after
        ' p_shoDataBase may have been changed from the contact list.
        m_shoIsAdmin = p_shoIsAdmin(p_shoDataBase)
        m_shoSeeRates = p_shoSeeRates(p_shoDataBase)
        m_shoDeleteRecord = p_shoDeleteRecord(p_shoDataBase)

        ' Saved before any print routine switches printers.
        m_strOldPrinter = PrintDialog1.PrinterSettings.PrinterName
    End Sub

    ''' <summary>
    ''' Releases this user's locks (WhoOpened) on the open account, its two debtors and its two
    ''' creditors in the database the account came from, and writes the sync lock rows again as the open does.
    ''' </summary>
    Private Sub DoOnClose()
        Dim strSQL As String
        Dim strID As String = ""
        Dim strTable As String = ""
        Dim strKey As String = ""
        Dim shoCount As Short
        Dim shoStep As Short
        Dim objCommand As OleDbCommand = Nothing

        ' With no account or no user there is no lock to release, so no statement is sent.
        If m_strAccountNumber = "" Or m_strUserId = "" Then Exit Sub

        ' Picks the command for the database the account was opened from. A value outside 1 to 5
        ' leaves objCommand as Nothing, and the routine then ends without doing anything.
        Select Case m_shoDataBaseOpen
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                objCommand = m_command
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                objCommand = m_commandDB2
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                objCommand = m_commandDB3
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                objCommand = m_commandDB4
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                objCommand = m_commandDB5
        End Select
        If objCommand Is Nothing Then Exit Sub

        ' Five release targets in a fixed order: the judgment by account number, then debtor 1,
        ' debtor 2, creditor 1 and creditor 2 by IdNumber.
        For shoCount = 1 To 5
            Select Case shoCount
                Case 1
                    strTable = "Judgment"
                    strKey = "AccountNumber"
                    strID = m_strAccountNumber
                Case 2
                    strTable = "Debtors"
                    strKey = "IdNumber"
                    strID = m_strDebtor1ID
                Case 3
                    strTable = "Debtors"
                    strKey = "IdNumber"
                    strID = m_strDebtor2ID
                Case 4
                    strTable = "Creditors"
                    strKey = "IdNumber"
                    strID = m_strCreditor1ID
                Case 5
                    strTable = "Creditors"
                    strKey = "IdNumber"
                    strID = m_strCreditor2ID
            End Select
            ' A non-empty id is required. A debtor or creditor slot with no id sends nothing, not
            ' even sync-lock rows.
            If strID > "" Then
                ' The extra WhoOpened = ? condition clears the lock only if this user holds it. A
                ' row locked by someone else is left as it is.
                strSQL = "UPDATE " & strTable & " SET WhoOpened = '' WHERE " & strKey & " = ? AND WhoOpened = ?"
                If m_shoDataBaseOpen > 1 Then
                    strSQL = strSQL & " AND OnlineID = ?"
                    ' AddTextParameters receives the values in the order of the ? markers: the id,
                    ' the user, and, for online databases, the OnlineID.
                    AddTextParameters(objCommand, strID, m_strUserId, p_strOnlineID(m_shoDataBaseOpen))
                Else
                    AddTextParameters(objCommand, strID, m_strUserId)
                End If
                objCommand.CommandText = strSQL & ";"
                Try
                    objCommand.ExecuteNonQuery()
                    ' For the local database with the backup in use, the same UPDATE text runs on
                    ' m_command1. There are two parameters because database 1's statement has no
                    ' OnlineID marker.
                    If m_shoDataBaseOpen = 1 And p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                        AddTextParameters(m_command1, strID, m_strUserId)
                        m_command1.CommandText = objCommand.CommandText
                        m_command1.ExecuteNonQuery()
                        m_command1.Parameters.Clear()
                    End If

                    ' Sync-lock rows are written for online databases, and for the local one when
                    ' p_shoHasOnline is 1. Judgment targets use RPSyncLockAcc keyed by
                    ' AccountNumber, and the others use RPSyncLockID keyed by IdNumber.
                    If p_shoHasOnline = 1 Or m_shoDataBaseOpen > 1 Then
                        For shoStep = 1 To 2
                            If shoStep = 1 Then
                                ' The untagged row for this key and OnlineID is removed first, so
                                ' the INSERT that follows leaves one fresh untagged row instead of
                                ' a duplicate.
                                strSQL = "DELETE FROM RPSyncLock" & If(shoCount = 1, "Acc", "ID") & " WHERE " & strKey & " = ? AND OnlineID = ? AND Tagged = '';"
                            Else
                                strSQL = "INSERT INTO RPSyncLock" & If(shoCount = 1, "Acc", "ID") & " (" & strKey & ", OnlineID) VALUES (?, ?);"
                            End If
                            AddTextParameters(objCommand, strID, p_strOnlineID(m_shoDataBaseOpen))
                            objCommand.CommandText = strSQL
                            objCommand.ExecuteNonQuery()
                        Next shoStep
                    End If
                Catch ex As Exception
                    ' One message covers a failure in the release, the backup copy or the sync
                    ' rows, and the loop goes on to the next target.
                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & objCommand.CommandText & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                End Try
                ' This runs after both success and failure because it sits outside the Try. The
                ' next target therefore starts with an empty parameter list.
                objCommand.Parameters.Clear()
            End If
        Next shoCount
    End Sub

    ''' <summary>
    ''' Empties what the per-part Clear routines leave: the garnishment list.
    ''' </summary>
    Private Sub ClearAll()
        ' Only the garnishment list is emptied here; other fields are cleared by their own
        ' routines.
        lstGarnishmentList.Items.Clear()
    End Sub

    ''' <summary>
    ''' The user picks another account type (the buttons are unlocked by cmdLockUnlock): the code in
    ''' txtAccountType, the type number and header are set as the load sets them, the judgment and
    ''' collection fields and letter names follow, and the judgment is saved with the next save.
    ''' </summary>
    Private Sub AccountType_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoJudgment.CheckedChanged, rdoCollection.CheckedChanged, rdoSolicitation.CheckedChanged, rdoUserDefined1.CheckedChanged, rdoUserDefined2.CheckedChanged, rdoUserDefined3.CheckedChanged, rdoPendingBK.CheckedChanged, rdoPendingJudgment.CheckedChanged, rdoAssigned.CheckedChanged, rdoSatisfied.CheckedChanged, rdoPurged.CheckedChanged, rdoClosed.CheckedChanged, rdoContractsOut.CheckedChanged
        ' Changes made while the screen is being filled (m_shoOnShow = 1) are not treated as user
        ' edits.
        If m_shoOnShow = 1 Then Exit Sub
        ' A change of choice raises CheckedChanged on both the button that lost the check and the
        ' one that gained it. Only the newly checked button does the work, so it runs once.
        If CType(sender, RadioButton).Checked = False Then Exit Sub

        ' Defaults to 0 and stays 0 for judgment and all status types. Collection sets 1,
        ' Solicitation and Contracts Out set 3, and a user-defined type copies its stored type.
        ' For example, picking rdoUserDefined2 gives code "10", the header m_strUserDefinedName2
        ' and m_shoUserDefinedType2.
        m_shoAccountType = 0
        ' Writing txtAccountType.Text raises txtAccountType_TextChanged when the text really
        ' changes, which also marks the payments as changed.
        If rdoJudgment.Checked Then txtAccountType.Text = "1" : lblHeader.Text = "Judgment"
        If rdoCollection.Checked Then txtAccountType.Text = "2" : lblHeader.Text = "Collection" : m_shoAccountType = 1
        If rdoSolicitation.Checked Then txtAccountType.Text = "3" : lblHeader.Text = "Solicitation" : m_shoAccountType = 3
        If rdoUserDefined1.Checked Then txtAccountType.Text = "4" : lblHeader.Text = m_strUserDefinedName1 : m_shoAccountType = m_shoUserDefinedType1
        If rdoPendingBK.Checked Then txtAccountType.Text = "5" : lblHeader.Text = "PendingBK"
        If rdoPendingJudgment.Checked Then txtAccountType.Text = "6" : lblHeader.Text = "Pending Judgment"
        If rdoAssigned.Checked Then txtAccountType.Text = "7" : lblHeader.Text = "Assigned"
        If rdoSatisfied.Checked Then txtAccountType.Text = "8" : lblHeader.Text = "Satisfied"
        If rdoPurged.Checked Then txtAccountType.Text = "9" : lblHeader.Text = "Purged"
        If rdoUserDefined2.Checked Then txtAccountType.Text = "10" : lblHeader.Text = m_strUserDefinedName2 : m_shoAccountType = m_shoUserDefinedType2
        If rdoUserDefined3.Checked Then txtAccountType.Text = "11" : lblHeader.Text = m_strUserDefinedName3 : m_shoAccountType = m_shoUserDefinedType3
        If rdoClosed.Checked Then txtAccountType.Text = "12" : lblHeader.Text = "Closed"
        If rdoContractsOut.Checked Then txtAccountType.Text = "13" : lblHeader.Text = "Contracts Out" : m_shoAccountType = 3
        ' The collection-type and state combos can be used only under their own type.
        cboCollectionType.Enabled = rdoCollection.Checked
        cboStateName.Enabled = rdoJudgment.Checked

        SetCollectionJudgmentLabels()
        ' The flag is set only around SetLetterNames, so that it can tell a type change from its
        ' other callers.
        m_shoFromTypeChange = 1
        SetLetterNames()
        m_shoFromTypeChange = 0
        m_shoJudgmentChanged = 1
    End Sub

    ''' <summary>
    ''' txtAccountType is saved with the payments.
    ''' </summary>
    Private Sub txtAccountType_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAccountType.TextChanged
        ' Ignored while the screen fills. Afterwards, any text change, including one made by
        ' AccountType_CheckedChanged, marks the payments for saving.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoPaymentChanged = 1
    End Sub

    ''' <summary>
    ''' The user assigns the account: the list's names carry a leading space.
    ''' </summary>
    Private Sub lstWhoAssigned_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstWhoAssigned.SelectedIndexChanged
        If m_shoOnShow = 1 Then Exit Sub
        ' Trim drops the leading space the list entries carry, so the label holds the bare name.
        lblWhoAssigned.Text = Trim(lstWhoAssigned.Text)
        m_shoJudgmentChanged = 1
    End Sub

    Private Sub cboDebtPool_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDebtPool.SelectedIndexChanged
        ' Setting lblDebtPool.Text below raises lblDebtPool_TextChanged only when the text
        ' actually changes. Picking the same pool again therefore does not mark the judgment as
        ' changed.
        If m_shoOnShow = 1 Then Exit Sub
        m_strDebtPool = Trim(cboDebtPool.Text)
        lblDebtPool.Text = m_strDebtPool
    End Sub

    Private Sub lblDebtPool_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblDebtPool.TextChanged
        ' This is where a debt-pool pick becomes a pending judgment change.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoJudgmentChanged = 1
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        ' Everything the change flags mark is saved through SaveAll.
        SaveAll()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        ' Closes the screen without calling SaveAll first.
        Me.Close()
    End Sub

#End Region

End Class
