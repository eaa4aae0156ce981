Imports System.Data.OleDb
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Save Data"
    ''' <summary>
    ''' Saves the second judgment creditor on the account screen into the database chosen by
    ''' p_shoDataBase. The order is fixed: check connectivity, create the Creditors row when the ID
    ''' box is empty, queue a sync row, stamp and copy the row into CreditorsH, fill a default mail
    ''' name, make sure a row exists on m_ConnectionM, update MainMenu, queue sync rows, write the
    ''' full Creditors update, queue the sync row again, and log an address change to HistoryC. Each
    ''' statement runs on its own with no transaction, so an Exit Sub keeps every earlier statement
    ''' applied.
    ''' </summary>
    Private Sub SaveCreditor2()

        'January 14, 2014
        'If action is to save 1) A new record is created and 2) The current record information is overwritten
        'with what the user sees on the screen.

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' A value above 1 in p_shoDataBase selects one of the online databases 2 to 5, and only
        ' those need the internet check. The value 1 selects the local database, which can also
        ' have a backup copy. TimerInternet is switched off before CheckInternet runs and is
        ' switched back on only in the Else branch, so the timer does not fire in the middle of
        ' the check.
        If p_shoDataBase > 1 Then
            ' The timer stays off until CheckInternet has finished and has reported a connection.
            ' When no connection is found, it is left off after the method returns.
            TimerInternet.Enabled = False
            ' CheckInternet reports its result through the shared flag p_shoHasInternet, which is
            ' read on the next line and again at several points further down.
            CheckInternet()
            ' With no connection the save stops before any statement is built or run. Panel8 is
            ' hidden, nothing is written anywhere, and this path returns before the cursor is set
            ' back to Default at the end of the method.
            If p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            Else
                ' The timer is turned back on only when the check found a connection.
                TimerInternet.Enabled = True
            End If
        End If

        ' strSQLI is reused for every statement in the method, and each section overwrites it
        ' before running. Any error message shown below therefore contains the text of the
        ' statement that was just attempted. The one exception is the m_commandM update, whose
        ' message also appends strSQLI2.
        Dim strSQLI As String = ""

        Dim strJCName As String
        Dim m_strNewCreditor2Address As String
        Dim m_strTxtC_PrimaryAddress13 As String
        Dim m_strSingleQoute As String
        Dim strLetter As String
        ' m_strField holds the CreditorsH column names read from RPCreditors. Its bounds are 0 to
        ' 200, so it can hold at most 201 names. A longer RPCreditors list would push the fill
        ' loop below past the last index, and the loop would throw IndexOutOfRangeException.
        Dim m_strField(200) As String
        ' A single UTC timestamp is taken per save and reused. The restore ID and the HistoryDate
        ' written to Creditors therefore carry the same instant. HistoryC.NotesDate further down
        ' uses Now(), the local clock, instead.
        Dim m_datNow As Date = Date.UtcNow
        ' x indexes the RPCreditors field list. i drives the two-pass and four-pass statement
        ' loops, and later the character scan of the address. Both are Short, so they hold values
        ' up to 32767.
        Dim x As Short
        Dim i As Short

        'When clicking Save_Data2, the program passes here,
        'so first determine whether its a new creditor, or the same record

        'Saves the current unique identifier; The way records are determined to be a change in the record or a new record 
        'i.e Duiplicate record
        m_strCreditor2RestoreID = Trim(CStr(m_datNow))

        ' The ID text box is the only test for a new record. An empty box creates a new row, and
        ' any other text is treated as the idnumber of an existing row. The text is not trimmed
        ' first, so a box holding only spaces counts as an existing ID.
        m_strCreditor2ID = txtJudgmentCreditor2ID.Text

        ' When the box has text, this whole block is skipped and the method goes straight to the
        ' history snapshot. No row is inserted for an existing creditor.
        If m_strCreditor2ID = "" Then 'This is a new record, If m_strCreditorID = m_strCreditorRestoreID, then the same record
            ' NewIDNumber leaves its result in m_strNewIDNumber, which is read on the next line.
            ' The same value then fills idnumber, CreditorID and CreditorID2 of the new row, so
            ' all three match for a creditor created here.
            NewIDNumber()
            m_strCreditor2ID = m_strNewIDNumber

            ' The new row carries only identity columns and OnlineID. The name, address and flag
            ' columns stay at their defaults until the full UPDATE further down fills them from
            ' the form.
            strSQLI = "INSERT INTO creditors (idnumber, CreditorID, CreditorID2, OnlineID"
            strSQLI = strSQLI & ") VALUES ("
            strSQLI = strSQLI & "'" & m_strCreditor2ID & "'"
            strSQLI = strSQLI & ", '" & m_strCreditor2ID & "'"
            strSQLI = strSQLI & ", '" & m_strCreditor2ID & "'"
            ' p_strOnlineID is indexed by the database number, so each database stamps rows with
            ' its own OnlineID. The later WHERE clauses filter on that same value, which ties this
            ' new row to every following UPDATE on databases 2 to 5.
            strSQLI = strSQLI & ", '" & p_strOnlineID(p_shoDataBase) & "');"

            ' At most one branch runs for each statement. Case 1 uses m_Connection and m_command,
            ' and repeats the statement on m_Connection1 and m_command1 when p_shoUseBK is 1.
            ' Cases 2 to 5 each use their own connection and command pair. A value outside 1 to 5
            ' matches no Case, so the INSERT is built but never run, and the method carries on.
            Select Case p_shoDataBase

                Case 1
                    ' The connection is reopened only when its state is Closed or Broken. Any
                    ' other state, such as Open, is used as it is. Because Or is used here rather
                    ' than OrElse, both State reads always run, which only costs a second property
                    ' read.
                    If m_Connection.State = ConnectionState.Closed Or
                        m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' CommandText is set once, before the Try, so the retry inside the Catch runs
                    ' the same INSERT without rebuilding it.
                    m_command.CommandText = strSQLI

                    ' This retry rule is used by every statement in the method. The exception
                    ' message is upper-cased and searched for GENERAL NETWORK ERROR, COULD NOT
                    ' UPDATE; CURRENTLY LOCKED or TIMEOUT EXPIRED. On a match, the thread sleeps
                    ' p_shoTimer * 7 milliseconds and the command runs once more; for example,
                    ' p_shoTimer = 300 gives a 2100 ms pause. Any other error, or a second
                    ' failure, shows a critical message box and ends the save.
                    Try
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Upper-casing the message first makes the match independent of letter
                        ' case. InStr returns 0 when the phrase is absent, so only a positive
                        ' result counts as a match.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' p_shoTimer is Short and 7 is an Integer literal, so the product is
                            ' computed as Integer before it reaches Sleep. The sleep blocks the UI
                            ' thread, so the form does not repaint during the pause.
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex1 As Exception
                                ' The message joins Err.Number, which Visual Basic fills from the
                                ' caught exception, with the exception's message, its stack trace
                                ' and the failing SQL text. A user can then report the exact
                                ' statement that failed.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                ' When the INSERT itself fails, no creditor row exists and the ID
                                ' boxes are not filled yet. The next save will therefore find
                                ' txtJudgmentCreditor2ID empty and generate a fresh ID.
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            ' Errors that match none of the three phrases get no retry. The first
                            ' failure ends the save right away.
                            Exit Sub
                        End If
                    End Try

                    'Update the Backup Database
                    If p_shoUseBK = 1 Then
                        ' The backup copy is written only after the main INSERT has succeeded. If
                        ' the backup statement then fails, the main database keeps the new row
                        ' while the backup lacks it. The method also exits before the ID boxes are
                        ' filled, so a later save would create another new ID.
                        If m_Connection1.State = ConnectionState.Closed Or _
                        m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        ' The backup command receives the exact SQL text used on the main
                        ' database, so both copies get the same idnumber and OnlineID.
                        m_command1.CommandText = strSQLI

                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                    End If

                ' Database 2 has no backup step. Only database 1 mirrors its statements to
                ' m_Connection1.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or
                   m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQLI

                    Try
                        ' If this INSERT fails on database 2, nothing has been written yet and the
                        ' ID box stays empty, as in the local case.
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Cases 3, 4 and 5 repeat case 2 with their own connection and command objects.
                ' Adding a database means adding a matching Case here and in every other Select
                ' Case on p_shoDataBase in this method, because each one dispatches on its own.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or
                   m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQLI

                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 4 follows the same reopen, run and retry sequence as databases 2 and 3.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or
                  m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQLI

                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Database 5 is the last numbered target. No Case Else follows, so any higher
                ' number silently skips the INSERT.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or
                 m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQLI

                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                               "     " & ex.Message & _
                               "   " & ex.StackTrace & _
                                "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select

            ' The new ID is shown only after the INSERT has succeeded. The sync statements just
            ' below read txtCreditorID2.Text, so these assignments must come before them.
            txtJudgmentCreditor2ID.Text = m_strCreditor2ID
            txtCreditorID2.Text = m_strCreditor2ID
            ' The display name is copied from the editing box into the read-only name box, so both
            ' show the same text after a new creditor is created.
            txtCreditorsIDName2.Text = txtC_CreditorsIDName2.Text

            ' Sync-queue rows are written when online features are enabled or an online database
            ' is in use. For database 1 with p_shoHasOnline set to 1, the queue rows go into the
            ' local database and its backup, tagged with p_strOnlineID(1).
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                ' This repeats the connectivity guard from the top. If p_shoHasInternet has
                ' dropped to 0 since then, the method stops here with the new Creditors row
                ' already inserted, and without the queue rows, history copy or field values.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                    Panel8.Visible = False
                    Exit Sub
                End If
                'UPDATE CREDITOR RECORD
                For i = 1 To 2

                    ' Pass 1 deletes untagged RPSyncC rows for this creditor, and pass 2 inserts a
                    ' fresh one. After both passes succeed, exactly one untagged row exists for
                    ' the ID and OnlineID pair. Rows whose Tagged is not empty are kept.
                    Select Case i

                        Case 1
                            ' The condition Tagged = '' matches only empty strings. Rows where
                            ' Tagged is NULL are not matched under standard SQL comparison, so
                            ' they are left in place.
                            strSQLI = "DELETE FROM RPSyncC"
                            ' The ID comes from the text box that was just filled with the new ID,
                            ' so it equals m_strCreditor2ID at this point.
                            strSQLI = strSQLI & " WHERE IDNumber = '" & txtCreditorID2.Text & "'"
                            strSQLI = strSQLI & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                            strSQLI = strSQLI & " AND Tagged = '';"

                        Case 2
                            ' The inserted row sets only IDNumber and OnlineID. Tagged receives
                            ' whatever default the table defines.
                            strSQLI = "INSERT INTO RPSyncC (IDNumber, OnlineID"
                            strSQLI = strSQLI & ") VALUES ("
                            strSQLI = strSQLI & "'" & txtCreditorID2.Text & "',"
                            strSQLI = strSQLI & " '" & p_strOnlineID(p_shoDataBase) & "'"
                            strSQLI = strSQLI & ");"
                    End Select

                    ' Each pass dispatches to the selected database exactly as the INSERT above
                    ' did.
                    Select Case p_shoDataBase

                        Case 1
                            If m_Connection.State = ConnectionState.Closed Or
                          m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_command.CommandText = strSQLI

                            Try
                                ' A failure in pass 1 exits before pass 2 runs, so the old
                                ' untagged rows are gone and no new queue row is written.
                                m_command.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex1.Message & _
                                            "   " & ex1.StackTrace & _
                                             "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                            'Update the Backup Database
                            If p_shoUseBK = 1 Then
                                ' On database 1 the backup receives both the DELETE and the INSERT
                                ' in each pass, which keeps its queue in step with the main one.
                                If m_Connection1.State = ConnectionState.Closed Or _
                            m_Connection1.State = ConnectionState.Broken Then
                                    GetConnection1()
                                End If
                                m_command1.CommandText = strSQLI

                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex As Exception
                                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            m_command1.ExecuteNonQuery()
                                        Catch ex1 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                                "     " & ex1.Message & _
                                                "   " & ex1.StackTrace & _
                                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex.Message & _
                                        "   " & ex.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End If
                                End Try

                            End If

                        Case 2
                            If m_ConnectionDB2.State = ConnectionState.Closed Or
                       m_ConnectionDB2.State = ConnectionState.Broken Then
                                GetConnectionDB2()
                            End If
                            m_commandDB2.CommandText = strSQLI

                            Try
                                ' Database 2 runs both queue passes with no backup.
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex1.Message & _
                                            "   " & ex1.StackTrace & _
                                             "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        Case 3
                            If m_ConnectionDB3.State = ConnectionState.Closed Or
                       m_ConnectionDB3.State = ConnectionState.Broken Then
                                GetConnectionDB3()
                            End If
                            m_commandDB3.CommandText = strSQLI

                            Try
                                ' Databases 3 to 5 run the same two passes on their own
                                ' connections.
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex1.Message & _
                                            "   " & ex1.StackTrace & _
                                             "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        Case 4
                            If m_ConnectionDB4.State = ConnectionState.Closed Or
                      m_ConnectionDB4.State = ConnectionState.Broken Then
                                GetConnectionDB4()
                            End If
                            m_commandDB4.CommandText = strSQLI

                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex1.Message & _
                                            "   " & ex1.StackTrace & _
                                             "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        Case 5
                            If m_ConnectionDB5.State = ConnectionState.Closed Or
                     m_ConnectionDB5.State = ConnectionState.Broken Then
                                GetConnectionDB5()
                            End If
                            m_commandDB5.CommandText = strSQLI

                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                           "     " & ex1.Message & _
                                           "   " & ex1.StackTrace & _
                                            "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                   "     " & ex.Message & _
                                   "   " & ex.StackTrace & _
                                    "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                    End Select

                Next i
            End If
        End If

        ' The active box is ticked on every save, for new and existing creditors alike. The full
        ' UPDATE further down therefore always writes Active_Creditor as True, and the ticked box
        ' is shown on screen.
        chkActiveCreditor2.Checked = True

        'UPDATE CREDITOR RECORD
        For i = 1 To 2

            ' The history snapshot runs for every save. Pass 1 stamps HistoryDate on the live row,
            ' and pass 2 copies that row into CreditorsH. The order matters: the copy must happen
            ' after the stamp so the history row carries this save's HistoryDate.
            Select Case i

                Case 1
                    ' The invariant culture and the fixed pattern yield four-digit year, month,
                    ' day, then 24-hour hours, minutes and seconds, all zero-padded. The text is
                    ' the same whatever the machine's regional settings are. The value is the UTC
                    ' instant taken at the start of the method.
                    strSQLI = "UPDATE Creditors SET HistoryDate = '" & m_datNow.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
                    strSQLI = strSQLI & " WHERE IDNumber = '" & m_strCreditor2ID & "'"
                Case 2
                    ' Database 1 copies whole rows with Creditors.*. An INSERT with no column list
                    ' needs CreditorsH to have the same number of columns as Creditors, in a
                    ' compatible order.
                    If p_shoDataBase = 1 Then
                        strSQLI = "INSERT INTO CreditorsH"
                        strSQLI = strSQLI & " SELECT Creditors.* FROM Creditors"
                        strSQLI = strSQLI & " WHERE IDNumber = '" & m_strCreditor2ID & "'"
                    Else
                        ' The other databases take the column list from RPCreditors through
                        ' m_ConnectionW. CreditorsH and Creditors then only need to share the
                        ' listed columns. The same list is written on both sides of the INSERT ...
                        ' SELECT, so each source column lands in the column of the same name.
                        strSQLI = "SELECT FieldName FROM RPCreditors;"

                        ' m_ConnectionW is used only for this field-list lookup. It is reopened
                        ' the same way as the other connections.
                        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If

                        ' A new adapter is created on every save. The shared table m_recSelectW is
                        ' cleared first because Fill appends rows to a table that already has
                        ' some, which would duplicate column names from an earlier call.
                        m_daDataAdapterW = New System.Data.OleDb.OleDbDataAdapter(strSQLI, m_ConnectionW)
                        m_recSelectW.Clear()
                        ' This Fill and the loops below sit outside any Try. A failure while
                        ' reading RPCreditors is not retried and no message box is shown here.
                        m_daDataAdapterW.Fill(m_recSelectW)

                        For x = 0 To m_recSelectW.Rows.Count - 1
                            ' Each name is trimmed before use, so padding stored in RPCreditors
                            ' does not reach the SQL text.
                            m_strField(x) = Trim(m_recSelectW.Rows(x).Item("FieldName").ToString)
                        Next x

                        'Do Insert
                        strSQLI = "INSERT INTO CreditorsH ("

                        ' The first loop adds every name but the last, each followed by a comma
                        ' and a space; the last name is then added alone. For names A, B and C the
                        ' statement becomes INSERT INTO CreditorsH (A, B, C) SELECT A, B, C FROM
                        ' Creditors WHERE IDNumber = 'id'.
                        For x = 0 To m_recSelectW.Rows.Count - 2
                            strSQLI = strSQLI & m_strField(x) & ", "
                        Next x

                        ' At least one RPCreditors row is needed. With zero rows, Rows.Count - 1
                        ' is -1, and indexing m_strField at -1 throws an IndexOutOfRangeException.
                        strSQLI = strSQLI & m_strField(m_recSelectW.Rows.Count - 1) & ") SELECT "

                        For x = 0 To m_recSelectW.Rows.Count - 2
                            strSQLI = strSQLI & m_strField(x) & ", "
                        Next x

                        ' The SELECT side uses the same names in the same order, which keeps
                        ' source and target columns aligned.
                        strSQLI = strSQLI & m_strField(m_recSelectW.Rows.Count - 1)

                        strSQLI = strSQLI & " FROM Creditors"
                        strSQLI = strSQLI & " WHERE IDNumber = '" & m_strCreditor2ID & "'"
                    End If
            End Select

            ' The OnlineID filter is added after either statement. Both end with a WHERE clause,
            ' so AND narrows it to this database's row. On database 1 the UPDATE and the copy
            ' match every row with this idnumber, whatever its OnlineID.
            If p_shoDataBase > 1 Then
                strSQLI = strSQLI & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            End If
            ' The closing semicolon is added only after the optional filter, so each statement
            ' ends with exactly one semicolon.
            strSQLI = strSQLI & ";"
            Select Case p_shoDataBase

                Case 1
                    If m_Connection.State = ConnectionState.Closed Or _
                    m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' In this section CommandText is assigned inside the Try and again before the
                    ' retry. Both assignments use the same text, so the result matches the other
                    ' sections.
                    Try
                        m_command.CommandText = strSQLI
                        ' If pass 1 fails for good, the copy in pass 2 never runs, so CreditorsH
                        ' gets no row for this save.
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.CommandText = strSQLI
                                m_command.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex1.Message & _
                                  "   " & ex1.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex.Message & _
                                  "   " & ex.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                    'Update the Backup database
                    If p_shoUseBK = 1 Then
                        ' On database 1 the backup gets both the HistoryDate stamp and the
                        ' CreditorsH copy.
                        If m_Connection1.State = ConnectionState.Closed Or _
                        m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If

                        Try
                            m_command1.CommandText = strSQLI
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.CommandText = strSQLI
                                    m_command1.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                      "     " & ex1.Message & _
                                      "   " & ex1.StackTrace & _
                                       "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                      "     " & ex.Message & _
                                      "   " & ex.StackTrace & _
                                       "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or _
                   m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    Try
                        ' Database 2 runs the stamp and the OnlineID-filtered copy with no backup.
                        m_commandDB2.CommandText = strSQLI
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.CommandText = strSQLI
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex1.Message & _
                                  "   " & ex1.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex.Message & _
                                  "   " & ex.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or _
                   m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        ' Databases 3, 4 and 5 follow the same two steps on their own commands.
                        m_commandDB3.CommandText = strSQLI
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.CommandText = strSQLI
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex1.Message & _
                                  "   " & ex1.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex.Message & _
                                  "   " & ex.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or _
                  m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = strSQLI
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.CommandText = strSQLI
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex1.Message & _
                                  "   " & ex1.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex.Message & _
                                  "   " & ex.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or _
                 m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = strSQLI
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.CommandText = strSQLI
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex1.Message & _
                                  "   " & ex1.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                  "     " & ex.Message & _
                                  "   " & ex.StackTrace & _
                                   "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select

        Next i


        ' When the mail-name box is blank, it is built as first name, a space, then last name,
        ' with each part trimmed. For example, first "  Ann " and last "Lee" give "Ann Lee". An
        ' empty first name gives just "Lee", because the space is added only when text is already
        ' there.
        If Trim(txtC_PrimaryMailname12.Text) = "" Then
            txtC_PrimaryMailname12.Text = Trim(txtC_PrimaryFirstName2.Text)
            ' The comparison with "" is true for any non-empty string, so it works here as a
            ' not-empty test.
            If txtC_PrimaryMailname12.Text > "" Then
                txtC_PrimaryMailname12.Text = txtC_PrimaryMailname12.Text & " "
            End If
            ' This default changes only the text box. The Creditors UPDATE below writes
            ' m_strTxtC_PrimaryMailname12, not this box.
            txtC_PrimaryMailname12.Text = txtC_PrimaryMailname12.Text & Trim(txtC_PrimaryLastName2.Text)
        End If

        ' The check runs when the marked box is ticked or m_shoIsMarked is 1. It makes sure a
        ' Creditors row for this ID and OnlineID exists on m_ConnectionM before the full UPDATE is
        ' sent there. Without that row, the UPDATE would match nothing and change nothing.
        If chkCreditorMarked2.Checked = True Or m_shoIsMarked = 1 Then
            'Always run the query because occassionally they are not in the marked file
            'Jan 18, 2016
            strSQLI = "SELECT Marked FROM Creditors WHERE idnumber = '" & m_strCreditor2ID & "'"
            ' The pair used here, idnumber plus the current database's OnlineID, is the same one
            ' the later UPDATE uses through strSQLI2, so the lookup and the update target the same
            ' row.
            strSQLI = strSQLI & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"

            If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                GetConnectionM()
            End If
            ' The adapter is rebuilt for this query, and m_recSelectM is cleared first so rows
            ' from an earlier Fill do not count toward the row total.
            m_daDataAdapterM = New System.Data.OleDb.OleDbDataAdapter(strSQLI, m_ConnectionM)
            m_recSelectM.Clear()
            ' Only the row count is used afterwards. The Marked value that is selected is never
            ' read.
            m_daDataAdapterM.Fill(m_recSelectM)

            ' If no row matches, a bare row is inserted. If one or more rows match, nothing is
            ' inserted, so repeated saves do not add duplicates here.
            If m_recSelectM.Rows.Count = 0 Then
                ' The bare row carries only idnumber and OnlineID. The full UPDATE further down
                ' fills the rest of its columns.
                strSQLI = "INSERT INTO Creditors (idnumber, OnlineID) VALUES"
                strSQLI = strSQLI & " ('" & m_strCreditor2ID & "'"
                strSQLI = strSQLI & ", '" & p_strOnlineID(p_shoDataBase) & "');"
                If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                    GetConnectionM()
                End If
                ' m_commandM serves both this insert and the full UPDATE later, on the same
                ' connection.
                m_commandM.CommandText = strSQLI
                Try
                    m_commandM.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandM.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex1.Message & _
                                "   " & ex1.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                            "     " & ex.Message & _
                            "   " & ex.StackTrace & _
                             "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            End If

        End If

        ' The MainMenu name comes from the m_strTxtC_CreditorsIDName2 field, not the text box. It
        ' is cut to 50 characters, so a 63-character name keeps its first 50.
        strJCName = m_strTxtC_CreditorsIDName2

        ' Len returns 0 for an empty or Nothing string, so short and missing names pass through
        ' unchanged.
        If Len(strJCName) > 50 Then
            strJCName = Strings.Left(strJCName, 50)
        End If

        ' Only online databases consult the internet flag here. Database 1 continues whatever
        ' p_shoHasInternet holds.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' When this creditor ID and the current OnlineID equal p_strMibelioID, a fixed display
        ' name replaces the one written to MainMenu. The same substitution is applied to the
        ' Creditors name further down.
        If m_strCreditor2ID = "1120201184126PM11072M9" And p_strOnlineID(p_shoDataBase) = p_strMibelioID Then
            strJCName = "Sample, Alex"
        End If

        'Update Creditors in Main Menu
        strSQLI = "UPDATE MainMenu SET"
        ' JCName receives at most 50 characters because of the truncation above.
        strSQLI = strSQLI & " JCName = '" & strJCName & "'"
        ' Every MainMenu row whose CIdNumber equals this creditor gets the new name. When no row
        ' matches, ExecuteNonQuery simply affects zero rows, and that is not treated as an error.
        strSQLI = strSQLI & " WHERE CIdNumber = '" & m_strCreditor2ID & "'"

        ' For online databases the filter clause ends with its own semicolon, and case 1 adds one
        ' itself. Either way the statement ends with exactly one semicolon.
        If p_shoDataBase > 1 Then
            strSQLI = strSQLI & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        End If

        Select Case p_shoDataBase

            Case 1
                ' The local MainMenu update matches on CIdNumber alone, with no OnlineID filter.
                strSQLI = strSQLI & ";"
                If m_Connection.State = ConnectionState.Closed Or _
                   m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQLI

                Try
                    m_command.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex1.Message & _
                                "   " & ex1.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try

                'Update the Backup Database
                If p_shoUseBK = 1 Then
                    ' The backup copy of MainMenu receives the same rename.
                    If m_Connection1.State = ConnectionState.Closed Or _
                    m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQLI

                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                End If

            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or _
                   m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQLI

                Try
                    ' Database 2 updates MainMenu only for rows with this OnlineID.
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex1.Message & _
                                "   " & ex1.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or _
                   m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_commandDB3.CommandText = strSQLI

                Try
                    ' Databases 3 to 5 run the same filtered rename.
                    m_commandDB3.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex1.Message & _
                                "   " & ex1.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or _
                  m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_commandDB4.CommandText = strSQLI

                Try
                    m_commandDB4.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex1.Message & _
                                "   " & ex1.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or _
                 m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_commandDB5.CommandText = strSQLI

                Try
                    m_commandDB5.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                        Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex1.Message & _
                                "   " & ex1.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' The four passes queue the creditor and the account for sync. Passes 1 and 2 delete
        ' untagged rows from RPSyncMC and RPSyncMA, and passes 3 and 4 insert one fresh row into
        ' each. Both deletes run before either insert.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            'UPDATE CREDITOR RECORD
            For i = 1 To 4

                ' The internet flag is checked before every pass. Losing the connection partway
                ' can therefore leave the deletes done and the inserts missing.
                If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                    Panel8.Visible = False
                    Exit Sub
                End If

                Select Case i

                    Case 1
                        ' RPSyncMC is keyed by the creditor's idnumber, the same ID used
                        ' throughout the method.
                        strSQLI = "DELETE FROM RPSyncMC"
                        strSQLI = strSQLI & " WHERE IDNumber = '" & m_strCreditor2ID & "'"
                        strSQLI = strSQLI & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQLI = strSQLI & " AND Tagged = '';"

                    Case 2
                        ' RPSyncMA is keyed by the account number from lblAccountNumber, with each
                        ' single quote doubled. For example, AB'12 becomes AB''12, which the SQL
                        ' literal reads back as AB'12.
                        strSQLI = "DELETE FROM RPSyncMA"
                        strSQLI = strSQLI & " WHERE AccountNumber = '" & Replace(lblAccountNumber.Text, "'", "''") & "'"
                        strSQLI = strSQLI & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQLI = strSQLI & " AND Tagged = '';"

                    Case 3
                        ' Pass 3 adds the creditor queue row after pass 1 has cleared the untagged
                        ' ones, leaving exactly one untagged row.
                        strSQLI = "INSERT INTO RPSyncMC (IDNumber, OnlineID"
                        strSQLI = strSQLI & ") VALUES ("
                        strSQLI = strSQLI & "'" & m_strCreditor2ID & "',"
                        strSQLI = strSQLI & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQLI = strSQLI & ");"

                    Case 4
                        strSQLI = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                        strSQLI = strSQLI & ") VALUES ("
                        ' The insert uses the same escaped account number as the delete in pass 2,
                        ' so both passes match the same key.
                        strSQLI = strSQLI & "'" & Replace(lblAccountNumber.Text, "'", "''") & "',"
                        strSQLI = strSQLI & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQLI = strSQLI & ");"
                End Select

                Select Case p_shoDataBase

                    ' On database 1 each of the four statements also runs on the backup when
                    ' p_shoUseBK is 1.
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or _
                          m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_command.CommandText = strSQLI

                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex.Message & _
                                        "   " & ex.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                        'Update the Backup Database
                        If p_shoUseBK = 1 Then
                            ' The backup receives all four queue statements in the same order.
                            If m_Connection1.State = ConnectionState.Closed Or _
                                m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQLI

                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex1.Message & _
                                            "   " & ex1.StackTrace & _
                                             "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex.Message & _
                                        "   " & ex.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If

                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or _
                   m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_commandDB2.CommandText = strSQLI

                        Try
                            ' Databases 2 to 5 run the four passes without a backup.
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or _
                   m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_commandDB3.CommandText = strSQLI

                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or _
                      m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_commandDB4.CommandText = strSQLI

                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex1.Message & _
                                       "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex.Message & _
                                       "   " & ex.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or _
                                m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_commandDB5.CommandText = strSQLI

                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex1.Message & _
                                       "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex.Message & _
                                       "   " & ex.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
            Next i
        End If

        ' This is the last guard before the full field update. Online saves without a connection
        ' stop here.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' The same ID and OnlineID pair that renamed the MainMenu entry now replaces the form
        ' field itself. The change therefore also holds for any later read of
        ' m_strTxtC_CreditorsIDName2.
        If m_strCreditor2ID = "1120201184126PM11072M9" And p_strOnlineID(p_shoDataBase) = p_strMibelioID Then
            m_strTxtC_CreditorsIDName2 = "Sample, Alex"
        End If

        'Update Creditors Record
        strSQLI = "UPDATE Creditors SET"
        ' CStr of a Boolean yields True or False, which is placed unquoted in the SQL as a boolean
        ' literal. The active box was ticked earlier in this method, so this part always reads
        ' True.
        strSQLI = strSQLI & " Active_Creditor = " & CStr(chkActiveCreditor2.Checked)
        ' Every save clears IsLead to False and, a few columns later, sets WhoOpened to an empty
        ' string.
        strSQLI = strSQLI & ", IsLead = False"
        ' Each of the five update-frequency flags is written from its own radio button, in this
        ' order: none, monthly, quarterly, twice-yearly, annual.
        strSQLI = strSQLI & ", NoUpdates = " & CStr(rdoNoUpdates2.Checked)
        strSQLI = strSQLI & ", MonthlyUpdates = " & CStr(rdoMonthlyUpdates2.Checked)
        strSQLI = strSQLI & ", QuarterlyUpdates = " & CStr(rdoQuarterlyUpdates2.Checked)
        strSQLI = strSQLI & ", BiAnnualUpdates = " & CStr(rdoBiAnnualUpdates2.Checked)
        strSQLI = strSQLI & ", AnnualUpdates = " & CStr(rdoAnnualUpdates2.Checked)
        ' Marked is written from the checkbox. The same checkbox, together with m_shoIsMarked,
        ' decided earlier whether the bare row on m_ConnectionM was created.
        strSQLI = strSQLI & ", Marked = " & CStr(chkCreditorMarked2.Checked)
        ' The text columns take their values from the m_strTxt fields, which this method does not
        ' assign apart from the name substitution above. Each value is wrapped in single quotes
        ' exactly as the field holds it.
        strSQLI = strSQLI & ", C_CreditorsIDName = '" & m_strTxtC_CreditorsIDName2 & "'"
        strSQLI = strSQLI & ", C_PrimaryLastName = '" & m_strTxtC_PrimaryLastName2 & "'"
        strSQLI = strSQLI & ", C_PrimaryFirstName = '" & m_strTxtC_PrimaryFirstName2 & "'"
        strSQLI = strSQLI & ", C_PrimaryMailname = '" & m_strTxtC_PrimaryMailname12 & "'"
        strSQLI = strSQLI & ", C_PrimaryMailname2 = '" & m_strTxtC_PrimaryMailname22 & "'"
        strSQLI = strSQLI & ", C_PrimaryEmail = '" & m_strTxtC_PrimaryEmail2 & "'"
        strSQLI = strSQLI & ", C_PrimaryPhone1 = '" & m_strTxtC_PrimaryPhone12 & "'"
        strSQLI = strSQLI & ", C_PrimaryPhone2 = '" & m_strTxtC_PrimaryPhone22 & "'"
        strSQLI = strSQLI & ", C_PrimaryAddress1 = '" & m_strTxtC_PrimaryAddress12 & "'"
        strSQLI = strSQLI & ", C_PrimaryAddress2 = '" & m_strTxtC_PrimaryAddress22 & "'"
        strSQLI = strSQLI & ", C_PrimaryCity = '" & m_strTxtC_PrimaryCity2 & "'"
        strSQLI = strSQLI & ", C_PrimaryState = '" & m_strTxtC_PrimaryState2 & "'"
        strSQLI = strSQLI & ", C_PrimaryZip = '" & m_strTxtC_PrimaryZip2 & "'"
        strSQLI = strSQLI & ", C_PrimarySSN = '" & m_strTxtC_PrimarySSN2 & "'"
        ' The date of birth is read straight from its text box, with each single quote doubled,
        ' unlike the columns around it.
        strSQLI = strSQLI & ", C_PrimaryDOB = '" & Replace(txtC_PrimaryDOB2.Text, "'", "''") & "'"
        strSQLI = strSQLI & ", Other = '" & m_strTxtCreditorOther2 & "'"
        strSQLI = strSQLI & ", UpLow = " & CStr(chkUpLowC2.Checked)
        strSQLI = strSQLI & ", WhoOpened = ''"
        ' The statement is left without a semicolon here so that the OnlineID clause can be
        ' appended for each target.
        strSQLI = strSQLI & " WHERE idnumber = '" & m_strCreditor2ID & "'"

        Dim strSQLI2 As String

        ' strSQLI2 holds the OnlineID filter and the closing semicolon. It is kept apart so the
        ' local update below can run without it.
        strSQLI2 = " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"

        If m_ConnectionM.State = ConnectionState.Closed Or _
                    m_ConnectionM.State = ConnectionState.Broken Then
            GetConnectionM()
        End If
        ' The copy sent through m_commandM always carries the OnlineID filter, whichever database
        ' number is selected.
        m_commandM.CommandText = strSQLI & strSQLI2

        Try
            m_commandM.ExecuteNonQuery()
        Catch ex As Exception
            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                System.Threading.Thread.Sleep(p_shoTimer * 7)
                Try
                    m_commandM.ExecuteNonQuery()
                Catch ex1 As Exception
                    ' Error messages for this update show strSQLI and strSQLI2 together, because
                    ' the command text is their concatenation.
                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                        "     " & ex1.Message & _
                        "   " & ex1.StackTrace & _
                         "     strSQL = " & strSQLI & strSQLI2 & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
            Else
                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                    "     " & ex.Message & _
                    "   " & ex.StackTrace & _
                     "     strSQL = " & strSQLI & strSQLI2 & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End Try

        ' The update is sent to the selected database only when m_shoIsLockedC2 is 0. Otherwise
        ' only the m_ConnectionM copy is updated, and the HistoryC entry at the end is skipped as
        ' well. The sync-queue rows below are still written either way.
        If m_shoIsLockedC2 = 0 Then

            ' For online databases the filter is appended, and the text is handed to OnlineSQL
            ' through m_strSQL. The statement actually run is whatever m_strSQL holds after that
            ' call returns.
            If p_shoDataBase > 1 Then
                strSQLI = strSQLI & strSQLI2
                m_strSQL = strSQLI
                OnlineSQL()
                strSQLI = m_strSQL
            End If
            Select Case p_shoDataBase

                Case 1
                    ' Database 1 gets only a semicolon and no OnlineID filter, so the update
                    ' applies to every local row with this idnumber.
                    strSQLI = strSQLI & ";"
                    If m_Connection.State = ConnectionState.Closed Or _
              m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQLI

                    Try
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                "     " & ex.Message & _
                                "   " & ex.StackTrace & _
                                 "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try

                    'Update the Backup Database
                    If p_shoUseBK = 1 Then
                        ' On database 1 the backup receives the same unfiltered update.
                        If m_Connection1.State = ConnectionState.Closed Or _
                        m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQLI

                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    End If
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or _
                   m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQLI

                    Try
                        ' Database 2 runs the text returned from OnlineSQL.
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or _
                   m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQLI

                    Try
                        ' Databases 3 to 5 also run their own OnlineSQL result.
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or _
                 m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQLI

                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or _
                     m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQLI

                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                            Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex1.Message & _
                                    "   " & ex1.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select
        End If

        ' The creditor sync row is queued again for every save. For a creditor created in this
        ' call, this is the second delete-and-insert, which still leaves exactly one untagged
        ' RPSyncC row.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            'UPDATE CREDITOR SYNC RECORD
            For i = 1 To 2

                Select Case i

                    Case 1
                        ' This pass uses m_strCreditor2ID rather than the text box. For a new
                        ' record the two are equal, because the box was filled from this variable.
                        strSQLI = "DELETE FROM RPSyncC"
                        strSQLI = strSQLI & " WHERE IDNumber = '" & m_strCreditor2ID & "'"
                        strSQLI = strSQLI & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQLI = strSQLI & " AND Tagged = '';"

                    Case 2
                        strSQLI = "INSERT INTO RPSyncC (IDNumber, OnlineID"
                        strSQLI = strSQLI & ") VALUES ("
                        strSQLI = strSQLI & "'" & m_strCreditor2ID & "',"
                        strSQLI = strSQLI & " '" & p_strOnlineID(p_shoDataBase) & "'"
                        strSQLI = strSQLI & ");"
                End Select

                Select Case p_shoDataBase

                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or _
                          m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        ' On database 1 the queue rows again go to the main database and then to
                        ' the backup.
                        m_command.CommandText = strSQLI

                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex.Message & _
                                        "   " & ex.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                        'Update the Backup Database
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or _
                                m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQLI

                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex1.Message & _
                                            "   " & ex1.StackTrace & _
                                             "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex.Message & _
                                        "   " & ex.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If

                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or _
                   m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_commandDB2.CommandText = strSQLI

                        Try
                            ' Databases 2 to 5 refresh the queue row without a backup.
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or _
                   m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_commandDB3.CommandText = strSQLI

                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                    "     " & ex.Message & _
                                    "   " & ex.StackTrace & _
                                     "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or _
                      m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_commandDB4.CommandText = strSQLI

                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex1.Message & _
                                       "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex.Message & _
                                       "   " & ex.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or _
                                m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_commandDB5.CommandText = strSQLI

                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex1.Message & _
                                       "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex.Message & _
                                       "   " & ex.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
            Next i
        End If

        Dim m_strCreditorFullAddress As String
        ' The address is built from the text boxes, while the Creditors UPDATE wrote the m_strTxt
        ' fields.
        m_strCreditorFullAddress = txtC_PrimaryAddress12.Text
        m_strCreditorFullAddress = m_strCreditorFullAddress & ", " & txtC_PrimaryAddress22.Text
        m_strCreditorFullAddress = m_strCreditorFullAddress & ", " & txtC_PrimaryCity2.Text
        m_strCreditorFullAddress = m_strCreditorFullAddress & ", " & txtC_PrimaryState2.Text
        m_strCreditorFullAddress = m_strCreditorFullAddress & ", " & txtC_PrimaryZip2.Text

        ' A HistoryC entry is written only when this string differs from m_strHistoryAddressC2. An
        ' unchanged address adds no history row.
        If m_strHistoryAddressC2 <> m_strCreditorFullAddress Then
            ' m_strTxtC_PrimaryAddress13 keeps the raw text, and m_strNewCreditor2Address receives
            ' the copy that goes into the SQL.
            m_strTxtC_PrimaryAddress13 = m_strCreditorFullAddress

            m_strNewCreditor2Address = m_strTxtC_PrimaryAddress13

            ' The binary search looks for an exact single-quote character. Only when one is found
            ' is the string rebuilt.
            If InStr(m_strTxtC_PrimaryAddress13, "'", CompareMethod.Binary) > 0 Then
                m_strSingleQoute = ""
                ' The scan copies each character and adds an extra quote before each quote it
                ' meets. For example, O'Neil Rd becomes O''Neil Rd, which the SQL literal reads
                ' back as one quote.
                For i = 1 To Len(m_strTxtC_PrimaryAddress13)
                    strLetter = Mid(m_strTxtC_PrimaryAddress13, i, 1)
                    If strLetter = "'" Then
                        m_strSingleQoute = m_strSingleQoute & "'"
                    End If
                    m_strSingleQoute = m_strSingleQoute & strLetter
                Next i
                ' The escaped copy replaces the raw one only when at least one quote was present.
                ' Otherwise the raw text is used unchanged.
                m_strNewCreditor2Address = m_strSingleQoute
            End If

            ' Online saves without a connection stop before the history row is written, even
            ' though the address changed.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If

            ' A locked creditor gets no HistoryC entry, in line with skipping the main-database
            ' update above.
            If m_shoIsLockedC2 = 0 Then
                strSQLI = "INSERT INTO HistoryC (IDNumber, NotesDate, NotesID, Address,"
                strSQLI = strSQLI & " HistoryType, OnlineID"
                strSQLI = strSQLI & ") VALUES ("
                strSQLI = strSQLI & "'" & m_strCreditor2ID & "'"
                ' NotesDate comes from Now(), the local clock, turned into text with the current
                ' culture's format. It differs from the invariant UTC text used for HistoryDate.
                strSQLI = strSQLI & ", '" & Now() & "'"
                ' The entry is attributed to m_strUserId, stored in NotesID.
                strSQLI = strSQLI & ", '" & m_strUserId & "'"
                strSQLI = strSQLI & ", '" & m_strNewCreditor2Address & "'"
                ' HistoryType is written as the quoted literal 2, and the address text goes into
                ' the Address column.
                strSQLI = strSQLI & ", '2'"
                strSQLI = strSQLI & ", '" & p_strOnlineID(p_shoDataBase) & "');"

                Select Case p_shoDataBase

                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or _
                            m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        ' On database 1 the history row is written first to the main database,
                        ' then to the backup when p_shoUseBK is 1.
                        m_command.CommandText = strSQLI

                        Try
                            m_command.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex.Message & _
                                        "   " & ex.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try

                        ' The backup gets the same history row. If it fails, the main database
                        ' keeps the entry and the method exits.
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or _
                                m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQLI

                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex1.Message & _
                                            "   " & ex1.StackTrace & _
                                             "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                            "     " & ex.Message & _
                                            "   " & ex.StackTrace & _
                                             "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try

                        End If
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or _
                   m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_commandDB2.CommandText = strSQLI

                        Try
                            ' Databases 2 to 5 insert the history row with the OnlineID stamped
                            ' inside the VALUES list, not in a WHERE clause.
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex.Message & _
                                        "   " & ex.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 3
                        If m_ConnectionDB3.State = ConnectionState.Closed Or _
                   m_ConnectionDB3.State = ConnectionState.Broken Then
                            GetConnectionDB3()
                        End If
                        m_commandDB3.CommandText = strSQLI

                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex1.Message & _
                                        "   " & ex1.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                        "     " & ex.Message & _
                                        "   " & ex.StackTrace & _
                                         "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 4
                        If m_ConnectionDB4.State = ConnectionState.Closed Or _
                  m_ConnectionDB4.State = ConnectionState.Broken Then
                            GetConnectionDB4()
                        End If
                        m_commandDB4.CommandText = strSQLI

                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex1.Message & _
                                       "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex.Message & _
                                       "   " & ex.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or _
                 m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_commandDB5.CommandText = strSQLI

                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex1.Message & _
                                       "   " & ex1.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & _
                                       "     " & ex.Message & _
                                       "   " & ex.StackTrace & _
                                        "     strSQL = " & strSQLI & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select

            End If

        End If
        ' The cursor is reset only when the method reaches its end. Every Exit Sub above leaves
        ' before this point.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Exit Sub

    End Sub
#End Region

End Class
