' Prints a judgment receipt report for the debtor chosen on the account form, using the printer
' the user picks for the length of the job. It first empties four tables on the work connection.
' It then checks the debtor selection, asks for confirmation, and stamps TodayDate in the Judgment
' table on whichever database p_shoDataBase selects. After that it saves through SaveAll and fills
' data through Populate4Query5, writes the online ID and debtor ID into MonthlyDetailTable, prints
' the report file named in lblPathName, then blanks those columns and empties the four tables
' again. A Finally block restores the previous default printer and the form's controls on every
' exit from the Try.
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Methods"
    ''' <summary>
    ''' Takes no arguments: the debtor ID comes from the rdoDebtor1/rdoDebtor2 selection, the target
    ''' database from p_shoDataBase, and the report file from lblPathName.
    ''' </summary>
    Private Sub JDReceipt()
        Dim intCount As Short
        Dim strCreditorID As String = ""
        Dim dtmToday As Date = Today
        ' shoCount receives the row count from ExecuteNonQuery in the update loop below; intCount
        ' counts that loop's attempts and starts at zero as an uninitialised Short.
        Dim shoCount As Short
        Dim strSQL As String
        Dim shoWODays As Short
        Dim oWsh As Object
        Dim strMessage As String
        Dim strSave As String
        Dim intStyle As MsgBoxStyle
        Dim Response As MsgBoxResult

        ' Late-bound COM object used only to change the Windows default printer; m_strOldPrinter
        ' is the name it is set back to on each way out.
        oWsh = CreateObject("WScript.Network")
        ' Cancel leaves before anything is changed; otherwise the printer chosen in the dialog
        ' becomes the default.
        If PrintDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        oWsh.SetDefaultPrinter(PrintDialog1.PrinterSettings.PrinterName)
        ' Everything after the printer switch sits in this Try, so the Finally block runs on every
        ' exit. That includes each Exit Sub below and any exception from the unguarded
        ' work-connection commands, which reaches the caller after cleanup.
        Try

        ' The four work-connection tables are emptied before anything else, so rows left by an
        ' earlier run cannot mix with this one; the same four deletes run again after printing.
        strSQL = "DELETE Payment1.* FROM Payment1;"
        ' Before each statement GetConnectionW is called only when the work connection is Closed
        ' or Broken, so a connection dropped between statements is handled before the command
        ' runs.
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        strSQL = "DELETE Debtors.* FROM Debtors;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        strSQL = "DELETE Judgment.* FROM Judgment;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        strSQL = "DELETE DebtorIndex.* FROM DebtorIndex;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        ' With neither debtor option selected there is no ID to print for; this exit happens after
        ' the four tables were already emptied, and Finally still runs.
        If rdoDebtor1.Checked = False And rdoDebtor2.Checked = False Then
            MsgBox("You need to populate a debtor tab and then select your debtor prior to printing (bottom left of the Print Manual Forms tab).")
            oWsh.SetDefaultPrinter(m_strOldPrinter)
            Exit Sub
        End If
        ' Option 2 is tested last, so its ID would override option 1's if both reported Checked.
        If rdoDebtor1.Checked = True Then
            strCreditorID = txtIdNumber1.Text
        End If
        If rdoDebtor2.Checked = True Then
            strCreditorID = txtIdNumber2.Text
        End If

        ' A selected option whose ID box is empty is rejected the same way, because this ID feeds
        ' m_strCreditorID and the MonthlyDetailTable filter below.
        If strCreditorID = "" Then
            MsgBox("You need to populate a debtor tab and then select your debtor prior to printing.")
            oWsh.SetDefaultPrinter(m_strOldPrinter)
            Exit Sub
        End If

        ' The warning appears before any save; only OK goes on to the TodayDate update, SaveAll
        ' and printing.
        strMessage = "Make sure to turn on your printer and insert the proper paper based on the document that you are going to print. " & "    " & "THIS RECORD WILL BE SAVED PRIOR TO PRINT!"
        intStyle = MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton1
        strSave = "Ready to Save and Print?"
        Response = MsgBox(strMessage, intStyle, strSave)
        If Response = MsgBoxResult.Cancel Then 'User chose Cancel.
            EnableButtons()
            Cursor.Current = Cursors.Default
            oWsh.SetDefaultPrinter(m_strOldPrinter)
            Exit Sub
        End If

        ' From here the form shows progress: Panel2 appears, ProgressBar1 is reset to 0 of 100,
        ' m_shoStatusBar is zeroed and Timer4 starts; Finally hides the panel and stops Timer4
        ' again.
        Cursor.Current = Cursors.WaitCursor
        Panel2.Visible = True
        ProgressBar1.Maximum = 100
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        m_shoStatusBar = 0
        Timer4.Enabled = True
        Call DisableButtons()
        ' Database numbers above 1 are used only after CheckInternet succeeds; TimerInternet is
        ' paused during the check and turned back on only when the check passes.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            ' When the check fails, this exit leaves TimerInternet disabled, because the Finally
            ' block does not touch it.
            If p_shoHasInternet = 0 Then
                oWsh.SetDefaultPrinter(m_strOldPrinter)
                Exit Sub
            End If
            TimerInternet.Enabled = True
        End If

        ' TodayDate is set 100 days in the past: DateAdd with shoWODays of -100 moves dtmToday
        ' back 100 calendar days, crossing month and year boundaries as needed.
        shoWODays = -100
        dtmToday = DateAdd(DateInterval.Day, shoWODays, dtmToday)
        ' The Date is turned into text by string concatenation, so its format follows the current
        ' culture's date pattern, and it is placed inside quotes in the SQL.
        strSQL = "UPDATE Judgment SET TodayDate = '" & dtmToday & "'"
        ' For databases above 1, only rows matching p_strOnlineID(p_shoDataBase) are updated, with
        ' single quotes doubled inside the literal; database 1 gets no WHERE clause, so every
        ' Judgment row there is stamped.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " WHERE OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
        End If

        ' Each database number has its own connection and command pair; a value outside 1 to 5
        ' matches no case, so no update runs and execution goes straight on to SaveAll.
        Select Case p_shoDataBase
            Case 1
                ' Only the unfiltered statement lacks a terminator, so the semicolon is added
                ' here; the filtered form already ends with one.
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                Try
                    m_command.ExecuteNonQuery()
                Catch ex As Exception
                    ' Three error texts (network error, record lock, timeout) are matched
                    ' case-insensitively through UCase and InStr; only these get one retry, and
                    ' any other error is shown and ends the routine.
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        ' The wait before the single retry is p_shoTimer * 7 milliseconds, for
                        ' example 3500 ms when p_shoTimer is 500. A second failure is shown with
                        ' Err.Number, the message, the stack trace and the SQL text.
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_command.ExecuteNonQuery()
                        Catch exp As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + exp.Message + "   " + exp.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            oWsh.SetDefaultPrinter(m_strOldPrinter)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + ex.Message + "   " + ex.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        oWsh.SetDefaultPrinter(m_strOldPrinter)
                        Exit Sub
                    End If
                End Try
                ' When p_shoUseBK is 1, the same statement runs again on m_Connection1 under the
                ' same one-retry rule. A failure here exits after the update on m_Connection has
                ' already been applied.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch exp As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + exp.Message + "   " + exp.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                oWsh.SetDefaultPrinter(m_strOldPrinter)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + ex.Message + "   " + ex.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            oWsh.SetDefaultPrinter(m_strOldPrinter)
                            Exit Sub
                        End If
                    End Try
                End If
            ' Cases 2 to 5 differ only in which connection and command they use; each has the same
            ' one-retry handling as case 1 and no second connection.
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
                        Catch exp As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + exp.Message + "   " + exp.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            oWsh.SetDefaultPrinter(m_strOldPrinter)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + ex.Message + "   " + ex.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        oWsh.SetDefaultPrinter(m_strOldPrinter)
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
                        Catch exp As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + exp.Message + "   " + exp.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            oWsh.SetDefaultPrinter(m_strOldPrinter)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + ex.Message + "   " + ex.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        oWsh.SetDefaultPrinter(m_strOldPrinter)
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
                        Catch exp As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + exp.Message + "   " + exp.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            oWsh.SetDefaultPrinter(m_strOldPrinter)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + ex.Message + "   " + ex.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        oWsh.SetDefaultPrinter(m_strOldPrinter)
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
                        Catch exp As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + exp.Message + "   " + exp.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            oWsh.SetDefaultPrinter(m_strOldPrinter)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " + Trim(Str(Err.Number)) + "     " + ex.Message + "   " + ex.StackTrace + "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        oWsh.SetDefaultPrinter(m_strOldPrinter)
                        Exit Sub
                    End If
                End Try
        End Select

        ' SaveAll runs only after the TodayDate update has succeeded or been skipped, and
        ' m_strCreditorID is set before Populate4Query5 is called.
        SaveAll()
        m_strCreditorID = strCreditorID
        Populate4Query5()
        ' This update has no WHERE clause, so every MonthlyDetailTable row gets a blank
        ' AccountNumber plus the current online ID and debtor ID.
        strSQL = "UPDATE MonthlyDetailTable SET"
        strSQL = strSQL & " AccountNumber = ''"
        strSQL = strSQL & ", OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
        strSQL = strSQL & ", IDNumber = '" & Replace(strCreditorID, "'", "''") & "';"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        ' Reruns an update that sets IDNumber to its own value, filtered on the same ID and online
        ' ID, until ExecuteNonQuery reports exactly one row. It stops after at most 51 tries, once
        ' intCount passes 50; when zero or several rows match, all 51 tries run and printing still
        ' follows.
        Do
            intCount = intCount + 1
            strSQL = "UPDATE MonthlyDetailTable"
            strSQL = strSQL & " SET IDNumber = '" & Replace(strCreditorID, "'", "''") & "'"
            strSQL = strSQL & " WHERE IDNumber = '" & Replace(strCreditorID, "'", "''") & "'"
            strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "';"
            If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                GetConnectionW()
            End If
            m_commandW.CommandText = strSQL
            ' ExecuteNonQuery returns an Integer row count, which is narrowed into a Short here.
            shoCount = m_commandW.ExecuteNonQuery()
        Loop Until intCount > 50 Or shoCount = 1
        ' The report definition is loaded from the path text in lblPathName before each print.
        reportDocument1.FileName = lblPathName.Text
        ' Prints one collated copy; a start and end page of 0 print the whole report.
        reportDocument1.PrintToPrinter(1, True, 0, 0)
        ' After printing, every MonthlyDetailTable row has AccountNumber, IDNumber and OnlineID
        ' blanked, undoing the values written before the print.
        strSQL = "UPDATE MonthlyDetailTable SET AccountNumber = '', IDNumber = ''"
        strSQL = strSQL & ", OnlineID = '';"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()

        ' Second pass of the same four deletes, so the work tables are left empty after a
        ' successful print.
        strSQL = "DELETE Payment1.* FROM Payment1;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        strSQL = "DELETE Debtors.* FROM Debtors;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        strSQL = "DELETE Judgment.* FROM Judgment;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        strSQL = "DELETE DebtorIndex.* FROM DebtorIndex;"
        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
            GetConnectionW()
        End If
        m_commandW.CommandText = strSQL
        m_commandW.ExecuteNonQuery()
        Finally
            ' Cleanup for every path out of the Try: the progress panel is hidden, Timer4 is
            ' stopped, the old default printer is restored, the buttons are re-enabled and the
            ' cursor is reset.
            Panel2.Visible = False
            Timer4.Enabled = False
            oWsh.SetDefaultPrinter(m_strOldPrinter)
            EnableButtons()
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region
End Class
