Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Save Creditors"

    ''' <summary>
    ''' Saves the first judgment creditor shown on the account screen as a fixed chain of SQL
    ''' statements. It creates the creditor row when the ID box is empty, stamps the row and copies
    ''' it into CreditorsH, and puts the creditor name onto MainMenu. It then queues sync markers,
    ''' writes every field and logs an address change to HistoryC. Each statement goes to the
    ''' database chosen by p_shoDataBase, and for database 1 it is also mirrored to the backup
    ''' connection when p_shoUseBK is 1. Nothing is wrapped in a transaction, so any early Exit Sub
    ''' leaves the statements already run in place.
    ''' </summary>
    Private Sub SaveCreditor1()

        ' Only databases numbered above 1 go through the internet check. TimerInternet is switched
        ' off while CheckInternet runs, and CheckInternet has to leave p_shoHasInternet set,
        ' because the very next test reads it.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            ' A value of 0 hides Panel8 and abandons the save before any SQL is built. The
            ' re-enable below is skipped on this path, so TimerInternet stays off after this exit.
            If p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            ' The timer is switched back on only after the check has found a connection.
            TimerInternet.Enabled = True
        End If
        ' Only the last statement of the method puts the normal cursor back. Every Exit Sub on an
        ' error or connectivity path leaves before reaching it.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor()

        ' strSQL is reused for every statement in turn. Each step starts it with a fresh
        ' assignment before appending, so no text from the previous statement carries over.
        Dim strSQL As String = ""
        Dim p As String
        Dim strNewNotesDate As Date
        Dim strNewAddress As String
        Dim strNewAddressF As String
        Dim strAddressText As String
        Dim strDoubled As String
        Dim strCreditorID As String
        Dim ctr As Short
        Dim strCharacter As String
        Dim shoNumFields As Short
        ' Holds the column names read from RPCreditors when the CreditorsH copy is built for
        ' databases above 1. Indices run from 0 to 200, so that list can hold up to 201 names.
        Dim strFieldNames(200) As String
        Dim i As Short

        ' One UTC moment is taken here and reused. Its text becomes m_strCreditor1RestoreID, and
        ' the same Date value is written to Creditors.HistoryDate further down, so both refer to
        ' the same instant.
        strNewNotesDate = DateTime.UtcNow
        ' Trim on a Date first converts it to text in the current culture's date format. The shape
        ' of this ID text therefore follows the user's regional settings, unlike the invariant
        ' pattern used for HistoryDate below.
        m_strCreditor1RestoreID = Trim(strNewNotesDate)

        ' Repeats the connectivity guard. For database 1 its first condition is false, so it never
        ' exits. For higher databases it only matters if p_shoHasInternet has changed since the
        ' check above.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' The ID text box decides the path. An empty box means the creditor has no row yet, so one
        ' is inserted first. Any other value is taken as an existing idnumber, and the whole
        ' insert and marker block is skipped.
        m_strCreditor1ID = txtJudgmentCreditor1ID.Text

        If m_strCreditor1ID = "" Then

            ' NewIDNumber leaves its result in m_strNewIDNumber, which the next line reads. The
            ' call has to come first, or the insert would carry whatever value that field held
            ' before.
            NewIDNumber()
            m_strCreditor1ID = m_strNewIDNumber
            ' The new ID goes into idnumber, CreditorID and CreditorID2 alike, together with the
            ' current OnlineID, so later lookups by any of these keys or by the OnlineID filter
            ' find the row. Only these four columns are set here; the Creditors update further
            ' down fills the rest.
            strSQL = "INSERT INTO creditors (idnumber, CreditorID, CreditorID2, OnlineID"
            strSQL = strSQL & ") VALUES ("
            ' QuoteText doubles any single quote in the ID before it is placed between quotes, so
            ' an ID holding an apostrophe still forms one SQL literal.
            strSQL = strSQL & "'" & QuoteText(m_strCreditor1ID) & "'"
            strSQL = strSQL & ", '" & QuoteText(m_strCreditor1ID) & "'"
            strSQL = strSQL & ", '" & QuoteText(m_strCreditor1ID) & "'"
            ' p_strOnlineID is indexed by p_shoDataBase, so each database stamps rows with its own
            ' OnlineID. This value is concatenated directly, without passing through QuoteText.
            strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "');"

            ' p_shoDataBase picks one connection and command pair: 1 uses m_Connection and
            ' m_command, and 2 to 5 use the matching DB2 to DB5 pair. A value outside 1 to 5
            ' matches no Case, so the insert is not run and the method carries on to the next
            ' steps.
            Select Case p_shoDataBase
                Case 1
                    ' The connection is rebuilt through GetConnection only when it is Closed or
                    ' Broken. Any other state, Open included, is used as it is. Or (not OrElse)
                    ' reads State twice, which has no side effect.
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' CommandText is set once, before the Try, so the retry in the Catch reruns
                    ' exactly this insert.
                    m_command.CommandText = strSQL
                    Try
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        ' The message is upper-cased before InStr, so the match ignores case.
                        ' InStr returns 0 when the phrase is absent, so each test is true only if
                        ' the phrase appears somewhere in the message. Network errors, record
                        ' locks and timeouts get one more attempt; every other error is reported
                        ' at once.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' Pauses p_shoTimer times 7 milliseconds before the single retry. The
                            ' literal 7 is an Integer, so the product widens to Integer rather
                            ' than overflowing Short: a p_shoTimer of 500 gives a 3500 ms pause.
                            ' The calling thread does nothing else during that time.
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                ' The second attempt is the last. A failure here, of any kind,
                                ' goes straight to the report and ends the save.
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' Reports the error number, the message, the stack trace and the
                                ' full SQL text, then stops. At this point no creditor row exists
                                ' for the new ID, and none of the later steps run.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            ' Errors that match none of the three phrases get no second attempt.
                            ' The report is built from the first exception.
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                    ' The backup mirror exists only for database 1. It replays the same SQL on
                    ' m_Connection1 after the primary write has succeeded. If the primary failed,
                    ' the method has already exited and the backup is never touched.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        ' The backup command receives the identical INSERT text, with the same
                        ' generated ID and OnlineID, so both databases hold the creditor under the
                        ' same key.
                        m_command1.CommandText = strSQL
                        Try
                            ' A failure here comes after the primary insert has gone through, so
                            ' exiting leaves the primary and the backup holding different sets of
                            ' creditors.
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    ' Reaching this report means the primary already holds the new
                                    ' creditor and the backup does not.
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If

                ' Databases 2 to 5 have no backup mirror. Their Cases differ from one another only
                ' in the connection and command pair used.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    ' As in the database 1 branch, the text is assigned before the Try, so the
                    ' Catch can rerun it without rebuilding anything.
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The same p_shoTimer-based pause applies to every database, so a slow
                            ' link to database 2 waits exactly as long as a local one.
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' For database 2, a second failure ends the save with no creditor
                                ' row written, since this insert is the first statement the method
                                ' sends.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 3 follows the database 2 pattern with its own pair. GetConnectionDB3 is
                ' called to restore the link only when it is Closed or Broken.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 4 uses m_ConnectionDB4 and m_commandDB4 under the same one-retry rule.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 5 is the highest number this Select handles.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select

            ' After the insert, the new ID is copied into both ID boxes. The reassignment of
            ' m_strCreditor1ID from txtJudgmentCreditor1ID further down, and the RPSyncC
            ' statements that read txtCreditorID1, both depend on this. txtCreditorsIDName1 takes
            ' the name entered on the creditor tab.
            txtJudgmentCreditor1ID.Text = m_strCreditor1ID
            txtCreditorID1.Text = m_strCreditor1ID
            txtCreditorsIDName1.Text = txtC_CreditorsIDName1.Text

            ' Sync markers are queued when p_shoHasOnline is 1 or for any database above 1. For
            ' database 1 with p_shoHasOnline not 1, no RPSyncC entry is made for the new creditor
            ' here.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' The connectivity guard runs once before the two marker passes. A loss of
                ' connection during the passes is not checked again until after the loop.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                    Panel8.Visible = False
                    Exit Sub
                End If
                ' Two passes in fixed order: delete the untagged RPSyncC rows for this ID and
                ' OnlineID, then insert a fresh row. Deleting first stops repeated saves from
                ' piling up untagged rows for the same creditor. Rows whose Tagged is not empty
                ' are left alone.
                For i = 1 To 2
                    Select Case i
                        Case 1
                            strSQL = "DELETE FROM RPSyncC"
                            ' The ID is read from txtCreditorID1, which was just set to the new
                            ' ID, so the marker refers to the row created above.
                            strSQL = strSQL & " WHERE IDNumber = '" & QuoteText(txtCreditorID1.Text) & "'"
                            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                            ' Tagged = '' matches only rows that hold an empty string. In SQL a
                            ' NULL Tagged does not satisfy this comparison, so such rows survive
                            ' the delete.
                            strSQL = strSQL & " AND Tagged = '';"
                        Case 2
                            strSQL = "INSERT INTO RPSyncC (IDNumber, OnlineID"
                            strSQL = strSQL & ") VALUES ("
                            strSQL = strSQL & "'" & QuoteText(txtCreditorID1.Text) & "',"
                            strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
                            ' The inserted marker names only IDNumber and OnlineID. Tagged and any
                            ' other columns take whatever the table supplies for omitted columns.
                            strSQL = strSQL & ");"
                    End Select
                    ' Each marker statement goes to the same database that received the new
                    ' creditor, and for database 1 also to the backup.
                    Select Case p_shoDataBase
                        Case 1
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_command.CommandText = strSQL
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        ' A failure on the delete pass exits before the insert
                                        ' pass, so the creditor can be left with no untagged
                                        ' marker at all.
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                            ' The backup receives both marker statements in the same order, so its
                            ' RPSyncC ends with the same single untagged row.
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                    GetConnection1()
                                End If
                                m_command1.CommandText = strSQL
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex As Exception
                                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            m_command1.ExecuteNonQuery()
                                        Catch ex2 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try
                            End If
                        ' Marker statements on databases 2 to 5 use the same per-database command
                        ' as the creditor insert.
                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_commandDB2.CommandText = strSQL
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        ' A second failure on the insert pass exits after the
                                        ' delete has already run, so the old untagged marker is
                                        ' gone and no new one exists.
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                    End Select
                Next i
            End If
        End If
        ' Both paths meet here. On the new-creditor path the box was just filled with the new ID,
        ' so the value is the same. On the existing path this repeats the read made at the start.
        m_strCreditor1ID = txtJudgmentCreditor1ID.Text

        ' Ticking the box here, before the Creditors field update reads it, means every save
        ' writes Active_Creditor as True, whatever the box showed before.
        chkActiveCreditor1.Checked = True
        ' Two passes: the first stamps HistoryDate, the second copies the whole row into
        ' CreditorsH. The copy runs after the stamp but before the field update further down, so
        ' the history row carries the new HistoryDate with the field values from before this
        ' save's edits.
        For i = 1 To 2
            Select Case i
                Case 1
                    ' The fixed pattern with the invariant culture gives year-month-day and a
                    ' 24-hour time in the same form on every machine. The value is the UTC moment
                    ' taken at the start.
                    strSQL = "UPDATE Creditors SET HistoryDate = '" & strNewNotesDate.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
                    strSQL = strSQL & " WHERE IDNumber = '" & QuoteText(m_strCreditor1ID) & "'"
                Case 2
                    ' Database 1 copies with Creditors.* and no column list. This relies on
                    ' CreditorsH having the same columns, in the same order, as Creditors.
                    If p_shoDataBase = 1 Then
                        strSQL = "INSERT INTO CreditorsH"
                        strSQL = strSQL & " SELECT Creditors.* FROM Creditors"
                        strSQL = strSQL & " WHERE IDNumber = '" & QuoteText(m_strCreditor1ID) & "'"
                    Else
                        ' The other databases name every column explicitly, taking the FieldName
                        ' values of RPCreditors over the W connection. The copy then depends only
                        ' on each listed name existing in both tables, not on column order.
                        strSQL = "SELECT FieldName FROM RPCreditors;"
                        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        ' A new adapter is made on each save and m_recSelectW is cleared first, so
                        ' rows left by an earlier fill of this shared table do not enter the field
                        ' list.
                        m_daDataAdapterW = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionW)
                        m_recSelectW.Clear()
                        ' Fill adds one row per RPCreditors entry. The row order fixes the order
                        ' of the columns in the generated statement.
                        m_daDataAdapterW.Fill(m_recSelectW)
                        ' shoNumFields is the last row index, one less than the row count. The
                        ' loop copies names 0 through that index, trimmed of surrounding blanks.
                        shoNumFields = m_recSelectW.Rows.Count - 1
                        For ctr = 0 To shoNumFields
                            strFieldNames(ctr) = Trim(m_recSelectW.Rows(ctr)("FieldName").ToString)
                        Next
                        ' The column list is written twice with the same names: every name but the
                        ' last gets a trailing comma, and the last closes the list. For rows A, B
                        ' and C this gives INSERT INTO CreditorsH (A, B, C) SELECT A, B, C FROM
                        ' Creditors WHERE IDNumber = the quoted ID.
                        strSQL = "INSERT INTO CreditorsH ("
                        ' With a single RPCreditors row, this loop and its twin run zero times and
                        ' only that one name appears on each side.
                        For ctr = 0 To m_recSelectW.Rows.Count - 2
                            strSQL = strSQL & strFieldNames(ctr) & ", "
                        Next
                        strSQL = strSQL & strFieldNames(m_recSelectW.Rows.Count - 1) & ") SELECT "
                        For ctr = 0 To m_recSelectW.Rows.Count - 2
                            strSQL = strSQL & strFieldNames(ctr) & ", "
                        Next
                        ' No comma follows the last name, so FROM comes straight after the SELECT
                        ' list.
                        strSQL = strSQL & strFieldNames(m_recSelectW.Rows.Count - 1)
                        strSQL = strSQL & " FROM Creditors"
                        strSQL = strSQL & " WHERE IDNumber = '" & QuoteText(m_strCreditor1ID) & "'"
                    End If
            End Select
            ' For databases above 1, the OnlineID filter is appended to whichever statement this
            ' pass built. Both the stamp and the copy then touch only this OnlineID's row, while
            ' database 1 matches by ID alone.
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If

            ' A single semicolon closes the statement here for both passes and every database.
            strSQL = strSQL & ";"

            ' In this loop CommandText is set inside the Try and again before the retry. The value
            ' is the same both times.
            Select Case p_shoDataBase
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    Try
                        m_command.CommandText = strSQL
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' A locked record or timeout during the stamp or the copy gets the
                            ' same single delayed retry as the other statements.
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.CommandText = strSQL
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' A failure on the stamp pass exits before the history copy. A
                                ' failure on the copy pass leaves HistoryDate already changed with
                                ' no CreditorsH row for it.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                    ' The backup receives both the stamp and the copy, so its CreditorsH gains the
                    ' same snapshot row.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.CommandText = strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' On databases 2 to 5 the copy is the column-listed statement built from
                ' RPCreditors.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    Try
                        m_commandDB2.CommandText = strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.CommandText = strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 3 runs the same two passes, each finished with the OnlineID filter.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.CommandText = strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.CommandText = strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.CommandText = strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select
        Next i

        ' When no mail name was entered, one is built from the trimmed first and last names, with
        ' a space only when the first name is not empty. First Ann and last Lee give Ann Lee; an
        ' empty first name with last Lee gives Lee. Only the text box changes here; the Creditors
        ' update below writes m_strTxtC_PrimaryMailname11.
        If Trim(txtC_PrimaryMailname11.Text) = "" Then
            txtC_PrimaryMailname11.Text = Trim(txtC_PrimaryFirstName1.Text)
            ' > "" compares strings, and any non-empty text sorts after the empty string, so this
            ' works as a not-empty test.
            If txtC_PrimaryMailname11.Text > "" Then
                txtC_PrimaryMailname11.Text = txtC_PrimaryMailname11.Text & " "
            End If
            txtC_PrimaryMailname11.Text = txtC_PrimaryMailname11.Text & Trim(txtC_PrimaryLastName1.Text)
        End If
        ' When the creditor is marked, through the check box or through m_shoIsMarked, the code
        ' makes sure a Creditors row exists for this idnumber and OnlineID on the M connection.
        ' The field update below, which is also filtered by OnlineID, then has a row to change.
        If chkCreditorMarked1.Checked = True Or m_shoIsMarked = 1 Then
            ' This lookup always adds the OnlineID filter, even for database 1, matching the
            ' filtered update that the M connection receives further down.
            strSQL = "SELECT Marked FROM Creditors WHERE idnumber = '" & QuoteText(m_strCreditor1ID) & "'"
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
            If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                GetConnectionM()
            End If
            ' As with the W path, a fresh adapter fills m_recSelectM after a Clear, so Rows.Count
            ' reflects only this query.
            m_daDataAdapterM = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionM)
            m_recSelectM.Clear()
            m_daDataAdapterM.Fill(m_recSelectM)

            ' Zero rows means no match, so a minimal row holding only idnumber and OnlineID is
            ' inserted, and the field update fills the rest. One or more matching rows leaves the
            ' table as it is.
            If m_recSelectM.Rows.Count = 0 Then
                strSQL = "INSERT INTO Creditors (idnumber, OnlineID) VALUES"
                strSQL = strSQL & " ('" & QuoteText(m_strCreditor1ID) & "'"
                strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "');"
                If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                    GetConnectionM()
                End If
                ' The placeholder insert goes only to the M connection. It is not sent to the
                ' backup or to the numbered database connections.
                m_commandM.CommandText = strSQL
                Try
                    m_commandM.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandM.ExecuteNonQuery()
                        Catch ex2 As Exception
                            ' A failure creating the placeholder row ends the save before MainMenu
                            ' or the creditor fields are written.
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            End If
        End If
        ' The name copied onto MainMenu comes from m_strTxtC_CreditorsIDName1 and is cut to its
        ' first 50 characters: a 63-character name keeps characters 1 to 50. Shorter values pass
        ' unchanged. The value goes into the SQL as it stands, without QuoteText.
        strCreditorID = m_strTxtC_CreditorsIDName1
        If Len(strCreditorID) > 50 Then
            strCreditorID = Strings.Left(strCreditorID, 50)
        End If

        ' Connectivity is checked again before the MainMenu writes, since several statements have
        ' run since the last check.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' Renames JCName on every MainMenu row linked to this creditor through CIdNumber, so all
        ' accounts that point at the creditor show the current name, not just the open one.
        strSQL = "UPDATE MainMenu SET"
        strSQL = strSQL & " JCName = '" & strCreditorID & "'"
        strSQL = strSQL & " WHERE CIdNumber = '" & QuoteText(m_strCreditor1ID) & "'"
        ' Databases above 1 get the OnlineID filter and its semicolon here. Database 1 gets its
        ' semicolon inside its Case below, so either way the statement ends with exactly one.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If

        Select Case p_shoDataBase
            Case 1
                ' Database 1 matches MainMenu by CIdNumber alone, with no OnlineID condition.
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                Try
                    m_command.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
                ' The backup's MainMenu rows are renamed with the same text.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                End If
            ' On databases 2 to 5 the statement already ends with the filter and semicolon added
            ' above.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' The same guard stands before the second MainMenu update, so a loss of connection stops
        ' the save between the rename and the link.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' This update works by account rather than by creditor. The row for lblAccountNumber gets
        ' this creditor's ID and name, which is how a newly created creditor becomes linked to the
        ' open account. The rename above does not reach that row unless it already carries the ID.
        strSQL = "UPDATE MainMenu SET"
        strSQL = strSQL & " JCName = '" & strCreditorID & "',"
        strSQL = strSQL & " CIdNumber = '" & QuoteText(m_strCreditor1ID) & "'"
        strSQL = strSQL & " WHERE AccountNumber = '" & QuoteText(lblAccountNumber.Text) & "'"
        ' The OnlineID filter keeps the update to this database's account row when several
        ' OnlineIDs share the table.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If
        Select Case p_shoDataBase
            Case 1
                ' The semicolon is added only for database 1; the other databases already ended
                ' their text inside the filter.
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                Try
                    m_command.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
                ' The backup's account row is linked to the creditor with the identical statement.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                End If
            ' For databases 2 to 5, a failure here leaves the rename done and the account link
            ' missing.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex2 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' For online setups and databases above 1, four marker statements run in order. The first
        ' two delete the untagged RPSyncMC rows for the creditor and the untagged RPSyncMA rows
        ' for the account. The last two insert one fresh row into each table. Both deletes come
        ' before both inserts, so this loop never removes its own inserts.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            For i = 1 To 4
                ' The connectivity check runs at the start of every pass. If p_shoHasInternet
                ' turns 0 while the loop runs, it can stop after the deletes and before the
                ' inserts.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                    Panel8.Visible = False
                    Exit Sub
                End If

                Select Case i
                    Case 1
                        ' The creditor marker is keyed by m_strCreditor1ID, the same ID just
                        ' written into MainMenu.CIdNumber.
                        strSQL = "DELETE FROM RPSyncMC"
                        strSQL = strSQL & " WHERE IDNumber = '" & QuoteText(m_strCreditor1ID) & "'"
                        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & " AND Tagged = '';"
                    Case 2
                        strSQL = "DELETE FROM RPSyncMA"
                        ' The account marker is keyed by the account number label, the same key
                        ' used by the account link update.
                        strSQL = strSQL & " WHERE AccountNumber = '" & QuoteText(lblAccountNumber.Text) & "'"
                        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                        ' As with RPSyncC, only rows with an empty Tagged are removed.
                        strSQL = strSQL & " AND Tagged = '';"
                    Case 3
                        strSQL = "INSERT INTO RPSyncMC (IDNumber, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & QuoteText(m_strCreditor1ID) & "',"
                        strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & ");"
                    Case 4
                        ' The inserted MainMenu markers carry only the key and OnlineID.
                        strSQL = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & QuoteText(lblAccountNumber.Text) & "',"
                        strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & ");"

                End Select
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_command.CommandText = strSQL
                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                        ' The backup gets all four marker statements, in the same order, pass by
                        ' pass.
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                    ' On databases 2 to 5 each pass uses the same per-database command, so the
                    ' four statements reach the database in loop order.
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_commandDB2.CommandText = strSQL
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
            Next i
        End If

        ' This guard comes just before the main field update.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' Writes every editable creditor field in one UPDATE. Each Checked value is concatenated
        ' as its text, True or False, so the SQL receives bare True/False literals.
        strSQL = "UPDATE Creditors SET"
        strSQL = strSQL & " Active_Creditor = " & chkActiveCreditor1.Checked
        ' IsLead is set to False on every save, whatever the row held before.
        strSQL = strSQL & ", IsLead = False"
        strSQL = strSQL & ", NoUpdates = " & rdoNoUpdates1.Checked
        strSQL = strSQL & ", MonthlyUpdates = " & rdoMonthlyUpdates1.Checked
        strSQL = strSQL & ", QuarterlyUpdates = " & rdoQuarterlyUpdates1.Checked
        strSQL = strSQL & ", BiAnnualUpdates = " & rdoBiAnnualUpdates1.Checked
        strSQL = strSQL & ", AnnualUpdates = " & rdoAnnualUpdates1.Checked
        ' Marked follows the check box. When it is ticked, the placeholder step above has already
        ' made sure a row exists.
        strSQL = strSQL & ", Marked = " & chkCreditorMarked1.Checked
        ' Most text values come from the m_strTxt fields and are placed inside the quotes as they
        ' stand. In this statement only the DOB text and the idnumber pass through QuoteText.
        strSQL = strSQL & ", C_CreditorsIDName = '" & m_strTxtC_CreditorsIDName1 & "'"
        strSQL = strSQL & ", C_PrimaryLastName = '" & m_strTxtC_PrimaryLastName & "'"
        strSQL = strSQL & ", C_PrimaryFirstName = '" & m_strTxtC_PrimaryFirstName & "'"
        strSQL = strSQL & ", C_PrimaryMailname = '" & m_strTxtC_PrimaryMailname11 & "'"
        strSQL = strSQL & ", C_PrimaryMailname2 = '" & m_strTxtC_PrimaryMailname21 & "'"
        strSQL = strSQL & ", C_PrimaryEmail = '" & m_strTxtC_PrimaryEmail & "'"
        strSQL = strSQL & ", C_PrimaryPhone1 = '" & m_strTxtC_PrimaryPhone11 & "'"
        strSQL = strSQL & ", C_PrimaryPhone2 = '" & m_strTxtC_PrimaryPhone21 & "'"
        strSQL = strSQL & ", C_PrimaryAddress1 = '" & m_strTxtC_PrimaryAddress11 & "'"
        strSQL = strSQL & ", C_PrimaryAddress2 = '" & m_strTxtC_PrimaryAddress21 & "'"
        strSQL = strSQL & ", C_PrimaryCity = '" & m_strTxtC_PrimaryCity & "'"
        strSQL = strSQL & ", C_PrimaryState = '" & m_strTxtC_PrimaryState & "'"
        strSQL = strSQL & ", C_PrimaryZip = '" & m_strTxtC_PrimaryZip & "'"
        strSQL = strSQL & ", C_PrimarySSN = '" & m_strTxtC_PrimarySSN & "'"
        strSQL = strSQL & ", C_PrimaryDOB = '" & QuoteText(txtC_PrimaryDOB1.Text) & "'"
        strSQL = strSQL & ", Other = '" & m_strTxtCreditorOther & "'"
        strSQL = strSQL & ", UpLow = " & chkUpLowC1.Checked
        ' WhoOpened is set to an empty string on every save.
        strSQL = strSQL & ", WhoOpened = ''"
        strSQL = strSQL & " WHERE idnumber = '" & QuoteText(m_strCreditor1ID) & "'"
        ' The OnlineID filter and closing semicolon are kept in p rather than appended. The same
        ' SET and WHERE text can then be sent with the filter to the M connection and reused below
        ' with a different ending.
        p = " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
            GetConnectionM()
        End If
        ' The M connection always receives the filtered form, whatever p_shoDataBase is.
        m_commandM.CommandText = strSQL & p
        Try
            m_commandM.ExecuteNonQuery()
        Catch ex As Exception
            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                ' The retry reruns the filtered text, since CommandText still holds strSQL & p.
                System.Threading.Thread.Sleep(p_shoTimer * 7)
                Try
                    m_commandM.ExecuteNonQuery()
                Catch ex2 As Exception
                    ' The report shows the text as actually sent, strSQL followed by p.
                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & p & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & p & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End Try

        ' The field update is sent a second time, to the selected database, only while
        ' m_shoIsLockedC1 is 0. Otherwise this write, and the address history further down, are
        ' skipped.
        If m_shoIsLockedC1 = 0 Then

            ' For databases above 1, the filtered text passes through OnlineSQL by way of
            ' m_strSQL. It is placed in that field, OnlineSQL is called, and whatever m_strSQL
            ' holds afterwards becomes the statement to run.
            If p_shoDataBase > 1 Then
                m_strSQL = strSQL & p
                OnlineSQL()
                strSQL = m_strSQL
            End If
            Select Case p_shoDataBase
                Case 1
                    ' Database 1 runs the unfiltered text with a semicolon added, so its row is
                    ' matched by idnumber alone.
                    strSQL = strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQL
                    Try
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                    ' The backup receives the same unfiltered field update as the primary.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' Databases 2 to 5 run the text returned through m_strSQL, with no semicolon added
                ' here.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select
        End If

        ' A second round of RPSyncC markers, keyed by m_strCreditor1ID, runs after the field
        ' update on every save. On the new-creditor path it deletes the untagged marker written
        ' earlier and inserts another.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            ' The same delete-then-insert order as the earlier round applies, so at most one
            ' untagged RPSyncC row per creditor and OnlineID remains from this method.
            For i = 1 To 2
                Select Case i
                    Case 1
                        strSQL = "DELETE FROM RPSyncC"
                        strSQL = strSQL & " WHERE IDNumber = '" & QuoteText(m_strCreditor1ID) & "'"
                        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & " AND Tagged = '';"
                    Case 2
                        strSQL = "INSERT INTO RPSyncC (IDNumber, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & QuoteText(m_strCreditor1ID) & "',"
                        strSQL = strSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQL = strSQL & ");"
                End Select
                ' Each pass goes to the selected database, with the backup copy for database 1.
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_command.CommandText = strSQL
                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                        ' The backup's RPSyncC is cleared and refilled in the same order.
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_commandDB2.CommandText = strSQL
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
            Next i
        End If

        ' The five address parts are joined with a comma and a space, empty parts included: parts
        ' A, empty, C, S and Z give A, , C, S, Z. This joined text is compared with
        ' m_strHistoryAddressC1, and a HistoryC entry is written only when the two differ.
        strNewAddress = txtC_PrimaryAddress11.Text
        strNewAddress = strNewAddress & ", " & txtC_PrimaryAddress21.Text
        strNewAddress = strNewAddress & ", " & txtC_PrimaryCity1.Text
        strNewAddress = strNewAddress & ", " & txtC_PrimaryState1.Text
        strNewAddress = strNewAddress & ", " & txtC_PrimaryZip1.Text

        ' The comparison is exact and case-sensitive as far as the string operator goes. A change
        ' of spacing or letter case alone counts as a new address.
        If m_strHistoryAddressC1 <> strNewAddress Then
            strAddressText = strNewAddress
            ' strNewAddressF starts as the raw text and is replaced by the quote-doubled version
            ' only when a quote is present. strAddressText itself stays unchanged.
            strNewAddressF = strAddressText
            ' get any single quotes doubled up
            If InStr(strAddressText, "'") > 0 Then
                strDoubled = ""
                ' Walks the text one character at a time and writes every single quote twice:
                ' O'Hara becomes O''Hara. The result equals what QuoteText returns for the same
                ' text. Mid counts from 1, so i runs from 1 to the length.
                For i = 1 To Len(strAddressText)
                    strCharacter = Mid(strAddressText, i, 1)
                    If strCharacter = "'" Then
                        strDoubled = strDoubled & "'"
                    End If
                    strDoubled = strDoubled & strCharacter
                Next i
                ' Only the doubled text is used in the history insert; the raw address is not
                ' written to the database.
                strNewAddressF = strDoubled
            End If

            ' Connectivity is checked once more before the history insert.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If

            ' As with the second field write, the history entry depends on m_shoIsLockedC1 being
            ' 0, so no change is logged while it is non-zero.
            If m_shoIsLockedC1 = 0 Then
                strSQL = "INSERT INTO HistoryC (IDNumber, NotesDate, NotesID, Address,"
                strSQL = strSQL & " HistoryType, OnlineID"
                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & "'" & QuoteText(m_strCreditor1ID) & "'"
                ' NotesDate is Now() in local time, turned to text by CStr under the current
                ' culture. It differs in zone and format from the UTC invariant HistoryDate stamp
                ' above, so the two dates of one save need not agree.
                strSQL = strSQL & ", '" & CStr(Now()) & "'"
                ' The user ID is quoted like the other keys, so an apostrophe in it does not break
                ' the literal.
                strSQL = strSQL & ", '" & QuoteText(m_strUserId) & "'"
                ' The address is already quote-doubled, so it does not pass through QuoteText
                ' again; doubling it twice would store two quotes for each one.
                strSQL = strSQL & ", '" & strNewAddressF & "'"
                strSQL = strSQL & ", '2'"
                ' OnlineID is stored on the history row for every database, 1 included.
                strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "');"

                ' The history row goes to the selected database, and to the backup for database 1.
                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If

                        m_command.CommandText = strSQL
                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                        ' The backup gets the same history row, with the same NotesDate text,
                        ' since the statement is built once.
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex2 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                    ' For databases 2 to 5, a failure here leaves the fields updated but the
                    ' address change unlogged.
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_commandDB2.CommandText = strSQL
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
            End If
        End If

        ' Puts the normal cursor back. This runs only when every step has either succeeded or been
        ' skipped by its own condition.
        System.Windows.Forms.Cursor.Current = Cursors.Default()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a single-quoted SQL literal: O'Hara
    ''' becomes O''Hara, and text with no quotes comes back unchanged. Each idnumber, account number
    ''' and user ID placed in quotes in this method passes through it.
    ''' </summary>
    Private Function QuoteText(ByVal value As String) As String
        ' Replace changes every occurrence in one call, so a value with several quotes has each
        ' one doubled.
        Return Replace(value, "'", "''")
    End Function

#End Region

End Class
