Imports System.Data.OleDb
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the account's payment state from the form to the database chosen by p_shoDataBase.
    ''' Any number above 1 needs an internet link, which is checked first. The steps run in a fixed
    ''' order: copy the current Payment1 row into Payment1H, write the form's amounts, dates and
    ''' memos in two UPDATEs, and confirm each by reading InterestDate back. It then sets
    ''' LetterTable's balance, queues RPSync rows and updates the active garnishment. Any step that
    ''' gives up returns at once, so all later steps and the final reset of m_shoPaymentChanged are
    ''' skipped.
    ''' </summary>
    Private Sub SavePayment()
        Dim strPayment1ID As String
        Dim strSQL As String

        ' Reused for three jobs. It is the step number (1 then 2) of the two-pass loops, the index
        ' over the twelve memo slots, and inside each Do loop a flag that becomes 1 once the
        ' stored InterestDate reads back equal to txtInterestDate. Each section resets or
        ' reassigns it before use, so moving sections around must keep those resets in place.
        Dim shoCounter As Short

        Dim strMemo1 As String
        Dim strApp1 As String

        ' First the character position while apostrophes are doubled, then the pass count of each
        ' Do loop. Each loop sets it to 0 before counting, so after a loop it holds how many
        ' passes ran, from 1 to 4.
        Dim shoTagged As Short

        Dim decPaymentOwed As Decimal
        Dim dtmDate As Date
        Dim strDate As String
        Dim strTime As String


        Dim strInterestStartDate As String

        Dim strMemo2 As String
        Dim strMemo3 As String
        Dim strMemo4 As String
        Dim strMemo5 As String
        Dim strMemo6 As String
        Dim strMemo7 As String
        Dim strMemo8 As String
        Dim strMemo9 As String
        Dim strMemo10 As String
        Dim strMemo11 As String
        Dim strMemo12 As String

        Dim strString1 As String
        Dim strString2 As String
        Dim arrString(5) As String
        ' Both arrays have indexes 0 to 200, so each field-name table read below can supply at
        ' most 201 names. Slots 1 to 12 of arrAccountTag1 are reused later for the note and
        ' description texts, after the history INSERT that needed the field names has already run.
        Dim arrAccountTag1(200) As String
        Dim arrAccountTag2(200) As String


        ' When this lock flag is 1 the save does nothing at all: no statement is sent and the
        ' cursor is left as it was.
        If m_shoIsLockedJ = 1 Then
            Exit Sub
        End If

        ' The timer is stopped while CheckInternet runs and is restarted only when
        ' p_shoHasInternet comes back non-zero. With no link, Panel8 is hidden, the timer stays
        ' off and nothing is written. p_shoHasInternet is tested again before several later
        ' stages, and each of those tests can also end the save.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            Else
                TimerInternet.Enabled = True
            End If
        End If


        ' The wait cursor is put back only at the very end. Every early Exit Sub below returns
        ' with it still showing.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        strSQL = ""

        ' A single UTC instant feeds both the restore ID and the HistoryDate stamp, so the two
        ' describe the same moment.
        Dim dateNow As DateTime = DateTime.UtcNow
        ' CType to String formats the date in the current culture. The HistoryDate text below uses
        ' a fixed invariant pattern instead, so the two texts can be laid out differently even
        ' though they hold the same value.
        m_strPayment1RestoreID = Trim$(CType(dateNow, String))

        'Save 2 Payment1
        For shoCounter = 1 To 2

            'Update Payment1H
            Select Case shoCounter
                Case 1 'Update Payment in connected database
                    ' Step 1 stamps the live row first, so the copy made in step 2 already carries
                    ' this HistoryDate. The invariant pattern writes a four-digit year, then
                    ' two-digit month and day, then 24-hour time, so 2:05:09 PM is written as
                    ' 14:05:09 on any regional setting.
                    strSQL = "UPDATE Payment1 SET" _
                    + " HistoryDate = '" + dateNow.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) + "'"
                    strSQL = strSQL + " WHERE AccountNumber = '" + m_strAccountNumber + "'"

                Case 2 'Add HistoryDat to Payment1H
                    ' Database 1 copies every column with Payment1.*. Without a column list,
                    ' columns are matched by position, so Payment1H must have the same columns in
                    ' the same order. The other databases get an explicit list built from the
                    ' names stored in RPPayment1 and RPPayment11, so there the columns are matched
                    ' by name.
                    If p_shoDataBase = 1 Then
                        strSQL = "INSERT INTO Payment1H"
                        strSQL = strSQL + " SELECT Payment1.* FROM Payment1"

                        ' No semicolon here: the OnlineID clause and the terminator are added
                        ' after the Select Case, once the statement text for either step is
                        ' complete.
                        strSQL = strSQL + " WHERE AccountNumber = '" + m_strAccountNumber + "'"
                    Else
                        'Get field names
                        strSQL = "SELECT FieldName FROM RPPayment1;"
                        ' Both name lists are read through m_ConnectionW, not through the
                        ' connection the INSERT will run on. GetConnectionW is called when that
                        ' connection is found closed or broken.
                        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_daDataAdapterW = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionW)
                        ' Fill adds to whatever rows the table already holds, so each table is
                        ' cleared first. Without this, names from an earlier save would be listed
                        ' again and the column list would repeat columns.
                        m_recSelectW.Clear()
                        m_daDataAdapterW.Fill(m_recSelectW)

                        strSQL = "SELECT FieldName FROM RPPayment11;"
                        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_daDataAdapterW9 = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionW)
                        m_recSelectW9.Clear()
                        m_daDataAdapterW9.Fill(m_recSelectW9)

                        Dim shoField As Short

                        ' Names are trimmed as they are copied, so padding stored in the FieldName
                        ' column cannot end up inside the column list.
                        For shoField = 0 To m_recSelectW.Rows.Count - 1
                            arrAccountTag1(shoField) = Trim(m_recSelectW.Rows(shoField).Item("FieldName").ToString)
                        Next

                        For shoField = 0 To m_recSelectW9.Rows.Count - 1
                            arrAccountTag2(shoField) = Trim(m_recSelectW9.Rows(shoField).Item("FieldName").ToString)
                        Next

                        ' The same name sequence is built twice, once as the target column list
                        ' and once as the SELECT list, so each column copies into the same-named
                        ' column. Every RPPayment1 name is followed by a comma, and so is every
                        ' RPPayment11 name except the last, which closes the list. RPPayment11
                        ' must therefore return at least one name. With RPPayment1 giving A, B and
                        ' RPPayment11 giving C, D, the text becomes INSERT INTO Payment1H (A, B,
                        ' C, D) SELECT A, B, C, D FROM Payment1 WHERE AccountNumber = '…'.
                        strSQL = "INSERT INTO Payment1H ("
                        For shoField = 0 To m_recSelectW.Rows.Count - 1
                            strSQL = strSQL + arrAccountTag1(shoField) + ", "
                        Next

                        For shoField = 0 To m_recSelectW9.Rows.Count - 2
                            strSQL = strSQL + arrAccountTag2(shoField) + ", "
                        Next
                        ' The last RPPayment11 name is taken by index Rows.Count - 1, which is why
                        ' the loop above stops one short at Rows.Count - 2.
                        strSQL = strSQL + arrAccountTag2(m_recSelectW9.Rows.Count - 1) + ") SELECT "

                        ' The SELECT half repeats the two loops exactly. A change to one half must
                        ' be made to the other in the same way, or the two lists will no longer
                        ' have the same count and order.
                        For shoField = 0 To m_recSelectW.Rows.Count - 1
                            strSQL = strSQL + arrAccountTag1(shoField) + ", "
                        Next

                        For shoField = 0 To m_recSelectW9.Rows.Count - 2
                            strSQL = strSQL + arrAccountTag2(shoField) + ", "
                        Next
                        strSQL = strSQL + arrAccountTag2(m_recSelectW9.Rows.Count - 1)

                        strSQL = strSQL + " FROM Payment1"
                        strSQL = strSQL + " WHERE AccountNumber = '" + m_strAccountNumber + "'"
                    End If
            End Select

            ' Online rows are scoped by OnlineID as well as by account number. Because this clause
            ' follows the Select Case, it is added to both the step 1 UPDATE and the step 2 INSERT
            ' … SELECT, and only then is the closing semicolon appended.
            If p_shoDataBase > 1 Then
                strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "'"
            End If
            strSQL = strSQL + ";"


            ' Each database number uses its own connection and command pair. A number outside 1 to
            ' 5 matches no case, so the statement is built but never sent.
            Select Case p_shoDataBase
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    Try
                        ' An error whose upper-cased message contains a network error, a lock
                        ' conflict or a timeout gets one more try after p_shoTimer * 7
                        ' milliseconds; with p_shoTimer at 500 that is 3500 ms. Any other error,
                        ' or a failed second try, shows the message, stack trace and SQL text,
                        ' then ends the save. A failure in step 1 therefore means step 2 is never
                        ' attempted.
                        m_command.CommandText = strSQL
                        m_command.ExecuteNonQuery()
                    Catch excError As Exception
                        If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.CommandText = strSQL
                                m_command.ExecuteNonQuery()
                            Catch excError1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try

                    'Save Payment1 for banking
                    If p_shoUseBK = 1 Then
                        ' When p_shoUseBK is 1, the same statement is also sent through m_command1
                        ' on m_Connection1, after the main write has succeeded. It uses the same
                        ' one-retry rule, and a failure there ends the save even though the main
                        ' database already holds the change. Only database 1 has this second
                        ' write.
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = strSQL
                            m_command1.ExecuteNonQuery()
                        Catch excError As Exception
                            If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.CommandText = strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch excError1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End If
                        End Try
                    End If

                ' Cases 2 to 5 differ only in the connection and command fields they use, and none
                ' has the p_shoUseBK second write. The retry rule is written out separately in
                ' each case, so changing it means editing all five.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    Try
                        m_commandDB2.CommandText = strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch excError As Exception
                        If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.CommandText = strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch excError1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try

                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch excError As Exception
                        If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.CommandText = strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch excError1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                    Catch excError As Exception
                        If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.CommandText = strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch excError1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                    Catch excError As Exception
                        If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.CommandText = strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch excError1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try
            End Select
        Next

        ' The note and the eleven description boxes are copied, trimmed, into slots 1 to 12. Slot
        ' 0 and the slots above 12 keep any field names loaded above and are not read again in
        ' this method.
        arrAccountTag1(1) = Trim(txtNoteToSelf.Text)
        arrAccountTag1(2) = Trim(txtAppDescription2.Text)
        arrAccountTag1(3) = Trim(txtAppDescription3.Text)
        arrAccountTag1(4) = Trim(txtAppDescription4.Text)
        arrAccountTag1(5) = Trim(txtAppDescription5.Text)
        arrAccountTag1(6) = Trim(txtAppDescription6.Text)
        arrAccountTag1(7) = Trim(txtAppDescription7.Text)
        arrAccountTag1(8) = Trim(txtAppDescription8.Text)
        arrAccountTag1(9) = Trim(txtAppDescription9.Text)
        arrAccountTag1(10) = Trim(txtAppDescription10.Text)
        arrAccountTag1(11) = Trim(txtAppDescription11.Text)
        arrAccountTag1(12) = Trim(txtAppDescription12.Text)
        ' Each text has every apostrophe doubled by walking it one character at a time, which
        ' gives the same result as SqlText: O'Neil's becomes O''Neil''s. A text with no apostrophe
        ' is left untouched. strSQL only serves here as a scratch string and is overwritten before
        ' any statement is built.
        For shoCounter = 1 To 12
            strSQL = arrAccountTag1(shoCounter)
            'Double up on apostrophes
            If InStr(strSQL, "'") > 0 Then
                strMemo1 = ""
                For shoTagged = 1 To Len(strSQL)
                    strApp1 = Mid(strSQL, shoTagged, 1)
                    ' When the current character is an apostrophe, one extra apostrophe is written
                    ' before it, so each original quote comes out as two.
                    If strApp1 = "'" Then strMemo1 = strMemo1 + "'"
                    strMemo1 = strMemo1 + strApp1
                Next shoTagged
                arrAccountTag1(shoCounter) = strMemo1
            End If
        Next
        ' These twelve values are already escaped, so the UPDATEs insert them as they are. Passing
        ' them through SqlText as well would double each apostrophe again, and two quotes would be
        ' stored where the user typed one.
        strMemo1 = arrAccountTag1(1)
        strMemo2 = arrAccountTag1(2)
        strMemo3 = arrAccountTag1(3)
        strMemo4 = arrAccountTag1(4)
        strMemo5 = arrAccountTag1(5)
        strMemo6 = arrAccountTag1(6)
        strMemo7 = arrAccountTag1(7)
        strMemo8 = arrAccountTag1(8)
        strMemo9 = arrAccountTag1(9)
        strMemo10 = arrAccountTag1(10)
        strMemo11 = arrAccountTag1(11)
        strMemo12 = arrAccountTag1(12)

        'Set Decimal locations
        If lblTotalInterest.Text = "" Then lblTotalInterest.Text = "$0.00"
        ' Blank total labels are set to $0.00 so the CDec calls that write GrossInterest through
        ' AdjPaidCostsExpenses in the second UPDATE have text to convert, since CDec of an empty
        ' string throws. As a side effect, the labels on screen change to $0.00.
        If lblInterestPaid2Date.Text = "" Then lblInterestPaid2Date.Text = "$0.00"
        If lblTotalPayments.Text = "" Then lblTotalPayments.Text = "$0.00"
        If lblCostsFeesExpenses.Text = "" Then lblCostsFeesExpenses.Text = "$0.00"
        If lblAdjCostsFeesExpenses.Text = "" Then lblAdjCostsFeesExpenses.Text = "$0.00"
        If lblCostsExpenses.Text = "" Then lblCostsExpenses.Text = "$0.00"
        If lblAdjCostsExpenses.Text = "" Then lblAdjCostsExpenses.Text = "$0.00"
        If lblOwedCostsFeesExpenses.Text = "" Then lblOwedCostsFeesExpenses.Text = "$0.00"
        If lblAdjOwedCostsFeesExpenses.Text = "" Then lblAdjOwedCostsFeesExpenses.Text = "$0.00"
        If lblOwedCostsExpenses.Text = "" Then lblOwedCostsExpenses.Text = "$0.00"
        If lblAdjOwedCostsExpenses.Text = "" Then lblAdjOwedCostsExpenses.Text = "$0.00"
        If lblPaidCostsFeesExpenses.Text = "" Then lblPaidCostsFeesExpenses.Text = "$0.00"
        If lblAdjPaidCostsFeesExpenses.Text = "" Then lblAdjPaidCostsFeesExpenses.Text = "$0.00"
        If lblPaidCostsExpenses.Text = "" Then lblPaidCostsExpenses.Text = "$0.00"
        If lblAdjPaidCostsExpenses.Text = "" Then lblAdjPaidCostsExpenses.Text = "$0.00"

        'Marked
        If m_shoIsGarnishMarked = 1 Or chkMarked.Checked = True Then
            ' The account counts as marked when m_shoIsGarnishMarked is 1 or chkMarked is ticked.
            ' In that case both Payment1 UPDATEs are also sent through m_commandM. An UPDATE that
            ' matches no row changes nothing, so this first checks that a row for this account and
            ' OnlineID exists there.
            strSQL = "SELECT AccountNumber FROM Payment1 WHERE AccountNumber = '" + m_strAccountNumber + "'"
            ' The lookup on the marked connection is always filtered by OnlineID, even while
            ' database 1 is active, matching the filter the UPDATEs below append for this
            ' connection.
            strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"
            If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                GetConnectionM()
            End If
            m_daDataAdapterM = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionM)
            ' Cleared before Fill so a row left from an earlier lookup cannot make the count
            ' non-zero and skip the insert.
            m_recSelectM.Clear()
            m_daDataAdapterM.Fill(m_recSelectM)
            If m_recSelectM.Rows.Count = 0 Then
                ' The inserted row holds only the two key values. Every other column is left to
                ' the database, and the UPDATEs below then fill it in.
                strSQL = "INSERT INTO Payment1 (AccountNumber, OnlineID) VALUES"
                strSQL = strSQL + " ('" + m_strAccountNumber + "'"
                strSQL = strSQL + ", '" + p_strOnlineID(p_shoDataBase) + "');"
                If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                    GetConnectionM()
                End If
                m_commandM.CommandText = strSQL
                m_commandM.ExecuteNonQuery()
            End If
        End If

        ' The internet flag is tested again before the Payment1 writes. If it is 0 for an online
        ' database, the save stops here with Panel8 hidden, and the history copy made above stays
        ' in place.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If
        ' This loop runs up to four passes while shoTagged goes from 1 to 4. Each pass writes the
        ' first half of the Payment1 fields and then reads InterestDate back. It stops as soon as
        ' the stored value matches txtInterestDate. Otherwise it waits and rebuilds the whole
        ' statement from the controls before sending it again.
        shoCounter = 0
        shoTagged = 0
        Do
            shoTagged = shoTagged + 1
            strSQL = "UPDATE payment1 SET"
            ' Each amount goes through CDec and back through CStr, so the stored text is the plain
            ' number in the current culture; a label showing $1,234.50 under a dollar culture is
            ' written as 1234.50, inside quotes. CDec throws on empty or non-numeric text, and
            ' nothing here catches it, so every amount control must hold a number before the save
            ' runs.
            strSQL = strSQL + " CurrentDate = '" + SqlText(txtCurrentDate.Text) + "'"
            strSQL = strSQL + ", CurrentPrincipal = '" + CStr(CDec(lblPrincipalOwed.Text)) + "'"
            strSQL = strSQL + ", CurrentInterest = '" + CStr(CDec(lblInterestOwed.Text)) + "'"
            strSQL = strSQL + ", CurrentRecoveryFees = '" + CStr(CDec(lblOwedRecoveryFees1.Text)) + "'"
            strSQL = strSQL + ", CurrentOJCFees = '" + CStr(CDec(lblOwedCreditorFees1.Text)) + "'"
            strSQL = strSQL + ", CurrentCourtCosts = '" + CStr(CDec(lblOwedCourtCosts1.Text)) + "'"
            strSQL = strSQL + ", CurrentBalance = '" + CStr(CDec(lblBalance.Text)) + "'"

            ' The per-diem text is cut down to its bare number. A '(' is removed from the front
            ' and a ')' from the end when either appears, and then the first remaining character
            ' is removed in every case. For example, '($1.25)' becomes '$1.25)', then '$1.25',
            ' then '1.25'. The InStr tests only check that a bracket appears somewhere, so
            ' removing it depends on it sitting at the expected end.
            strString1 = lblPerDiem.Text
            If InStr(strString1, "(") > 0 Then strString1 = Strings.Right(strString1, Len(strString1) - 1)
            If InStr(strString1, ")") > 0 Then strString1 = Strings.Left(strString1, Len(strString1) - 1)
            strString1 = Strings.Right(strString1, Len(strString1) - 1)
            strSQL = strSQL + ", PerDiem = '" + SqlText(strString1) + "'"

            ' InterestStartDate is taken from the lblInterestPaidThrough label. InterestDate,
            ' written next, is the column the loop reads back to decide whether the write arrived.
            strSQL = strSQL + ", InterestStartDate = '" + SqlText(lblInterestPaidThrough.Text) + "'"
            strSQL = strSQL + ", InterestDate = '" + SqlText(txtInterestDate.Text) + "'"
            ' The test > "" is true for any non-empty text. An empty date box stores NULL rather
            ' than an empty quoted string, so each of the five LastDate columns ends up holding
            ' either the typed text or NULL.
            If txtDate1.Text > "" Then
                strSQL = strSQL + ", LastDate1 = '" + SqlText(txtDate1.Text) + "'"
            Else
                strSQL = strSQL + ", LastDate1 = NULL"
            End If
            If txtDate2.Text > "" Then
                strSQL = strSQL + ", LastDate2 = '" + SqlText(txtDate2.Text) + "'"
            Else
                strSQL = strSQL + ", LastDate2 = NULL"
            End If
            If txtDate3.Text > "" Then
                strSQL = strSQL + ", LastDate3 = '" + SqlText(txtDate3.Text) + "'"
            Else
                strSQL = strSQL + ", LastDate3 = NULL"
            End If
            If txtDate4.Text > "" Then
                strSQL = strSQL + ", LastDate4 = '" + SqlText(txtDate4.Text) + "'"
            Else
                strSQL = strSQL + ", LastDate4 = NULL"
            End If
            If txtDate5.Text > "" Then
                strSQL = strSQL + ", LastDate5 = '" + SqlText(txtDate5.Text) + "'"
            Else
                strSQL = strSQL + ", LastDate5 = NULL"
            End If
            ' The five payment amounts and the rebate, fee and cost columns after them all use the
            ' CDec round-trip, so every one of these text boxes needs a numeric value.
            strSQL = strSQL + ", LastPayment1 = '" + CStr(CDec(txtPayment1.Text)) + "'"
            strSQL = strSQL + ", LastPayment2 = '" + CStr(CDec(txtPayment2.Text)) + "'"
            strSQL = strSQL + ", LastPayment3 = '" + CStr(CDec(txtPayment3.Text)) + "'"
            strSQL = strSQL + ", LastPayment4 = '" + CStr(CDec(txtPayment4.Text)) + "'"
            strSQL = strSQL + ", LastPayment5 = '" + CStr(CDec(txtPayment5.Text)) + "'"

            ' The m_decAppInterest entries are already Decimal and are written with CStr directly.
            ' Only slots 1 to 5 are saved.
            strSQL = strSQL + ", AppInterest1 = '" + CStr(m_decAppInterest(1)) + "'"
            strSQL = strSQL + ", AppInterest2 = '" + CStr(m_decAppInterest(2)) + "'"
            strSQL = strSQL + ", AppInterest3 = '" + CStr(m_decAppInterest(3)) + "'"
            strSQL = strSQL + ", AppInterest4 = '" + CStr(m_decAppInterest(4)) + "'"
            strSQL = strSQL + ", AppInterest5 = '" + CStr(m_decAppInterest(5)) + "'"

            strSQL = strSQL + ", LastRebate1 = '" + CStr(CDec(txtRebate1.Text)) + "'"
            strSQL = strSQL + ", LastRebate2 = '" + CStr(CDec(txtRebate2.Text)) + "'"
            strSQL = strSQL + ", LastRebate3 = '" + CStr(CDec(txtRebate3.Text)) + "'"
            strSQL = strSQL + ", LastRebate4 = '" + CStr(CDec(txtRebate4.Text)) + "'"
            strSQL = strSQL + ", LastRebate5 = '" + CStr(CDec(txtRebate5.Text)) + "'"

            strSQL = strSQL + ", LastRecoveryFees1 = '" + CStr(CDec(txtRecoveryFees1.Text)) + "'"
            strSQL = strSQL + ", LastRecoveryFees2 = '" + CStr(CDec(txtRecoveryFees2.Text)) + "'"
            strSQL = strSQL + ", LastRecoveryFees3 = '" + CStr(CDec(txtRecoveryFees3.Text)) + "'"
            strSQL = strSQL + ", LastRecoveryFees4 = '" + CStr(CDec(txtRecoveryFees4.Text)) + "'"
            strSQL = strSQL + ", LastRecoveryFees5 = '" + CStr(CDec(txtRecoveryFees5.Text)) + "'"

            strSQL = strSQL + ", LastCreditorFees1 = '" + CStr(CDec(txtCreditorFees1.Text)) + "'"
            strSQL = strSQL + ", LastCreditorFees2 = '" + CStr(CDec(txtCreditorFees2.Text)) + "'"
            strSQL = strSQL + ", LastCreditorFees3 = '" + CStr(CDec(txtCreditorFees3.Text)) + "'"
            strSQL = strSQL + ", LastCreditorFees4 = '" + CStr(CDec(txtCreditorFees4.Text)) + "'"
            strSQL = strSQL + ", LastCreditorFees5 = '" + CStr(CDec(txtCreditorFees5.Text)) + "'"

            strSQL = strSQL + ", LastCourtCosts1 = '" + CStr(CDec(txtCourtCosts1.Text)) + "'"
            strSQL = strSQL + ", LastCourtCosts2 = '" + CStr(CDec(txtCourtCosts2.Text)) + "'"
            strSQL = strSQL + ", LastCourtCosts3 = '" + CStr(CDec(txtCourtCosts3.Text)) + "'"
            strSQL = strSQL + ", LastCourtCosts4 = '" + CStr(CDec(txtCourtCosts4.Text)) + "'"
            strSQL = strSQL + ", LastCourtCosts5 = '" + CStr(CDec(txtCourtCosts5.Text)) + "'"

            ' The APR and account-type texts are trimmed and escaped but not converted, so they
            ' are stored exactly as typed apart from surrounding spaces.
            strSQL = strSQL + ", LastAPR1 = '" + SqlText(Trim(txtAPR1.Text)) + "'"
            strSQL = strSQL + ", LastAPR2 = '" + SqlText(Trim(txtAPR2.Text)) + "'"
            strSQL = strSQL + ", LastAPR3 = '" + SqlText(Trim(txtAPR3.Text)) + "'"
            strSQL = strSQL + ", LastAPR4 = '" + SqlText(Trim(txtAPR4.Text)) + "'"
            strSQL = strSQL + ", LastAPR5 = '" + SqlText(Trim(txtAPR5.Text)) + "'"

            strSQL = strSQL + ", LastAccountType1 = '" + SqlText(Trim(txtAccountType1.Text)) + "'"
            strSQL = strSQL + ", LastAccountType2 = '" + SqlText(Trim(txtAccountType2.Text)) + "'"
            strSQL = strSQL + ", LastAccountType3 = '" + SqlText(Trim(txtAccountType3.Text)) + "'"
            strSQL = strSQL + ", LastAccountType4 = '" + SqlText(Trim(txtAccountType4.Text)) + "'"
            strSQL = strSQL + ", LastAccountType5 = '" + SqlText(Trim(txtAccountType5.Text)) + "'"

            ' CStr of a Boolean gives True or False. It is placed without quotes, so the database
            ' reads it as a boolean literal rather than as text.
            strSQL = strSQL + ", Lastchangerate1 = " + CStr(chkChangeRate1.Checked)
            strSQL = strSQL + ", Lastchangerate2 = " + CStr(chkChangeRate2.Checked)
            strSQL = strSQL + ", Lastchangerate3 = " + CStr(chkChangeRate3.Checked)
            strSQL = strSQL + ", Lastchangerate4 = " + CStr(chkChangeRate4.Checked)
            strSQL = strSQL + ", Lastchangerate5 = " + CStr(chkChangeRate5.Checked)

            ' Only element 5 of each of these three arrays is written.
            strSQL = strSQL + ", LastInterestOwed = '" + CStr(m_decInterestOwed(5)) + "'"
            strSQL = strSQL + ", LastPrincipalOwed = '" + CStr(m_decPrincipalOwed(5)) + "'"
            strSQL = strSQL + ", LastCourtOwed = '" + CStr(m_decCourtOwed(5)) + "'"

            ' strMemo1 holds the note-to-self text, already escaped in the memo loop, so it goes
            ' in without SqlText, unlike the CreditorDate texts that follow.
            strSQL = strSQL + ", NoteToSelf = '" + strMemo1 + "'"
            strSQL = strSQL + ", CreditorDate2 = '" + SqlText(Trim(txtCreditorDate2.Text)) + "'"
            strSQL = strSQL + ", CreditorDate3 = '" + SqlText(Trim(txtCreditorDate3.Text)) + "'"
            strSQL = strSQL + ", CreditorDate4 = '" + SqlText(Trim(txtCreditorDate4.Text)) + "'"
            strSQL = strSQL + ", CreditorDate5 = '" + SqlText(Trim(txtCreditorDate5.Text)) + "'"
            strSQL = strSQL + ", CreditorDate6 = '" + SqlText(Trim(txtCreditorDate6.Text)) + "'"
            strSQL = strSQL + ", CreditorDate7 = '" + SqlText(Trim(txtCreditorDate7.Text)) + "'"
            strSQL = strSQL + ", CreditorDate8 = '" + SqlText(Trim(txtCreditorDate8.Text)) + "'"
            strSQL = strSQL + ", CreditorDate9 = '" + SqlText(Trim(txtCreditorDate9.Text)) + "'"
            strSQL = strSQL + ", CreditorDate10 = '" + SqlText(Trim(txtCreditorDate10.Text)) + "'"
            strSQL = strSQL + ", CreditorDate11 = '" + SqlText(Trim(txtCreditorDate11.Text)) + "'"
            strSQL = strSQL + ", CreditorDate12 = '" + SqlText(Trim(txtCreditorDate12.Text)) + "'"

            ' The twelve principal and twelve creditor-fee boxes use the same CDec round-trip, so
            ' all twenty-four must hold numbers.
            strSQL = strSQL + ", AppPrincipal1 = '" + CStr(CDec(txtAppPrincipal1.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal2 = '" + CStr(CDec(txtAppPrincipal2.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal3 = '" + CStr(CDec(txtAppPrincipal3.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal4 = '" + CStr(CDec(txtAppPrincipal4.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal5 = '" + CStr(CDec(txtAppPrincipal5.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal6 = '" + CStr(CDec(txtAppPrincipal6.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal7 = '" + CStr(CDec(txtAppPrincipal7.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal8 = '" + CStr(CDec(txtAppPrincipal8.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal9 = '" + CStr(CDec(txtAppPrincipal9.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal10 = '" + CStr(CDec(txtAppPrincipal10.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal11 = '" + CStr(CDec(txtAppPrincipal11.Text)) + "'"
            strSQL = strSQL + ", AppPrincipal12 = '" + CStr(CDec(txtAppPrincipal12.Text)) + "'"

            strSQL = strSQL + ", AppCreditorFees1 = '" + CStr(CDec(txtAppCreditorFees1.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees2 = '" + CStr(CDec(txtAppCreditorFees2.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees3 = '" + CStr(CDec(txtAppCreditorFees3.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees4 = '" + CStr(CDec(txtAppCreditorFees4.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees5 = '" + CStr(CDec(txtAppCreditorFees5.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees6 = '" + CStr(CDec(txtAppCreditorFees6.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees7 = '" + CStr(CDec(txtAppCreditorFees7.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees8 = '" + CStr(CDec(txtAppCreditorFees8.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees9 = '" + CStr(CDec(txtAppCreditorFees9.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees10 = '" + CStr(CDec(txtAppCreditorFees10.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees11 = '" + CStr(CDec(txtAppCreditorFees11.Text)) + "'"
            strSQL = strSQL + ", AppCreditorFees12 = '" + CStr(CDec(txtAppCreditorFees12.Text)) + "'"

            ' strString2 holds the OnlineID filter together with the closing semicolon. It is kept
            ' separate so the marked copy always receives it, while database 1's main statement
            ' gets only a semicolon and no OnlineID filter.
            strSQL = strSQL + " WHERE AccountNumber = '" + m_strAccountNumber + "'"
            strString2 = " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"

            ' The marked copy is sent on every pass of the loop, before the main write. It has no
            ' retry of its own, and its result is not read back.
            If m_shoIsGarnishMarked = 1 Or chkMarked.Checked = True Then
                If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                    GetConnectionM()
                End If
                m_commandM.CommandText = strSQL + strString2
                m_commandM.ExecuteNonQuery()
            End If

            ' For online databases the filter is appended and the statement is passed to OnlineSQL
            ' through the shared m_strSQL field. Whatever OnlineSQL leaves in m_strSQL is the text
            ' that runs, so nothing may overwrite m_strSQL between these lines.
            If p_shoDataBase > 1 Then
                strSQL = strSQL + strString2
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If

            Select Case p_shoDataBase
                Case 1
                    ' Database 1 gets only a semicolon, with no OnlineID filter, so every Payment1
                    ' row with this account number is updated there.
                    strSQL = strSQL + ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' Unlike the history step, any error triggers a retry here. The same command
                    ' is sent again after p_shoTimer * 2 ms and then after p_shoTimer * 3 ms,
                    ' which is 1000 and 1500 ms when p_shoTimer is 500. DoEvents before and after
                    ' each pause lets the form handle pending messages while it waits.
                    m_command.CommandText = strSQL
                    Try
                        m_command.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_command.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_command.ExecuteNonQuery()
                            Catch excError2 As Exception
                                ' On the third failure, the full message with stack trace and SQL
                                ' is shown only when p_strCompanyID equals one of the two IDs
                                ' tested here. Every other company sees a short notice. In both
                                ' cases the save ends.
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                    ' The second write through m_command1 runs only after the main write has
                    ' succeeded and uses the same three-try rule. Its failure ends the save even
                    ' though the main database already holds the new values.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch excError As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 2)
                            Application.DoEvents()
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch excError1 As Exception
                                Application.DoEvents()
                                Threading.Thread.Sleep(p_shoTimer * 3)
                                Application.DoEvents()
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch excError2 As Exception
                                    If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                    Else
                                        MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                    End If
                                    Exit Sub
                                End Try
                            End Try
                        End Try
                    End If
                ' Cases 2 to 5 repeat case 1 on their own command objects, without the second
                ' write. The statement for these databases already ends with the OnlineID clause
                ' and semicolon, so no terminator is added here.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch excError2 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch excError2 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch excError2 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch excError2 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
            End Select

            ' The read-back fetches the stored InterestDate for this account. Online databases add
            ' the OnlineID filter with its semicolon here, so they read the same row the UPDATE
            ' touched.
            strSQL = "SELECT InterestDate FROM Payment1"
            strSQL = strSQL + " WHERE AccountNumber = '" + m_strAccountNumber + "'"
            If p_shoDataBase > 1 Then
                strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"
            End If
            Select Case p_shoDataBase
                Case 1
                    ' Database 1 receives its semicolon here instead, and with no OnlineID filter
                    ' it compares against whichever matching row comes back first.
                    strSQL = strSQL + ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' m_daDataAdapterP is rebuilt on every pass against the chosen connection.
                    ' That connection may have just been reopened after the previous pass called
                    ' CloseConnections.
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)

            End Select
            ' Clearing before Fill keeps rows from the previous pass from being compared again. If
            ' no row comes back, shoCounter stays 0 and the pass counts as failed.
            m_recSelectP.Clear()
            m_daDataAdapterP.Fill(m_recSelectP)
            If m_recSelectP.Rows.Count > 0 Then
                strString1 = Trim(m_recSelectP.Rows.Item(0).Item("InterestDate").ToString)
                ' Both sides are compared as text after trimming and upper-casing. The check only
                ' passes when the database returns InterestDate in the same text form as the box,
                ' for example when both read 03/15/2020 exactly.
                If UCase(Trim(strString1)) = UCase(Trim(txtInterestDate.Text)) Then shoCounter = 1
            End If
            ' A failed check calls CloseConnections and then waits p_shoTimer * 2 ms. On the next
            ' pass, the State tests reopen any connection that is found closed before the
            ' statement is sent again.
            If shoCounter = 0 Then
                CloseConnections()
                System.Threading.Thread.Sleep(p_shoTimer * 2)
            End If
        Loop Until shoCounter = 1 Or shoTagged > 3
        ' When four passes end without a match, the save is abandoned with a notice only for the
        ' three company IDs tested here. For any other company it carries on as if the write had
        ' been confirmed.
        If shoCounter = 0 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Or p_strCompanyID = p_strEltatorID Then
                MsgBox("The payment1 update did not take")
                Exit Sub
            End If
        End If
        ' shoTagged holds the number of passes that ran, so 2 or more means at least one retry
        ' happened. That count is reported only to two of those IDs.
        If shoTagged > 1 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then MsgBox("There were " & shoTagged & " tries to update the payment1 record")
        End If

        ' The internet flag is tested again before the second half of the Payment1 fields.
        ' Stopping here leaves the first UPDATE stored without the second.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If
        ' The second confirmation loop has the same four-pass limit and the same read-back.
        ' InterestDate is written again at the head of this statement so that this loop's own
        ' check shows whether this second UPDATE arrived.
        shoCounter = 0
        shoTagged = 0
        Do
            shoTagged = shoTagged + 1
            strSQL = "UPDATE payment1 SET"
            strSQL = strSQL + " InterestDate = '" + SqlText(txtInterestDate.Text) + "'"

            ' The twelve court-cost boxes and the six Saved totals use the CDec round-trip, so
            ' each must hold a number.
            strSQL = strSQL + ", AppCourtCosts1 = '" + CStr(CDec(txtAppCourtCosts1.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts2 = '" + CStr(CDec(txtAppCourtCosts2.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts3 = '" + CStr(CDec(txtAppCourtCosts3.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts4 = '" + CStr(CDec(txtAppCourtCosts4.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts5 = '" + CStr(CDec(txtAppCourtCosts5.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts6 = '" + CStr(CDec(txtAppCourtCosts6.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts7 = '" + CStr(CDec(txtAppCourtCosts7.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts8 = '" + CStr(CDec(txtAppCourtCosts8.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts9 = '" + CStr(CDec(txtAppCourtCosts9.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts10 = '" + CStr(CDec(txtAppCourtCosts10.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts11 = '" + CStr(CDec(txtAppCourtCosts11.Text)) + "'"
            strSQL = strSQL + ", AppCourtCosts12 = '" + CStr(CDec(txtAppCourtCosts12.Text)) + "'"

            strSQL = strSQL + ", SavedPayments = '" + CStr(CDec(txtSavedPayments.Text)) + "'"
            strSQL = strSQL + ", SavedRebates = '" + CStr(CDec(txtSavedRebates.Text)) + "'"
            strSQL = strSQL + ", SavedRecoveryFees = '" + CStr(CDec(txtSavedRecoveryFees.Text)) + "'"
            strSQL = strSQL + ", SavedCreditorFees = '" + CStr(CDec(txtSavedCreditorFees.Text)) + "'"
            strSQL = strSQL + ", SavedCourtCosts = '" + CStr(CDec(txtSavedCourtCosts.Text)) + "'"
            strSQL = strSQL + ", SavedInterest = '" + CStr(CDec(txtSavedInterest.Text)) + "'"

            ' strMemo2 to strMemo12 come from the eleven description boxes and were already
            ' escaped in the memo loop, so they are inserted as they are.
            strSQL = strSQL + ", AppMemo2 = '" + strMemo2 + "'"
            strSQL = strSQL + ", AppMemo3 = '" + strMemo3 + "'"
            strSQL = strSQL + ", AppMemo4 = '" + strMemo4 + "'"
            strSQL = strSQL + ", AppMemo5 = '" + strMemo5 + "'"
            strSQL = strSQL + ", AppMemo6 = '" + strMemo6 + "'"
            strSQL = strSQL + ", AppMemo7 = '" + strMemo7 + "'"
            strSQL = strSQL + ", AppMemo8 = '" + strMemo8 + "'"
            strSQL = strSQL + ", AppMemo9 = '" + strMemo9 + "'"
            strSQL = strSQL + ", AppMemo10 = '" + strMemo10 + "'"
            strSQL = strSQL + ", AppMemo11 = '" + strMemo11 + "'"
            strSQL = strSQL + ", AppMemo12 = '" + strMemo12 + "'"

            ' The combo boxes' Text is saved, which is the shown text, not a list index, and it is
            ' escaped with SqlText like other free text.
            strSQL = strSQL + ", CPaidTo2 = '" + SqlText(cboCPaidTo2.Text) + "'"
            strSQL = strSQL + ", CPaidTo3 = '" + SqlText(cboCPaidTo3.Text) + "'"
            strSQL = strSQL + ", CPaidTo4 = '" + SqlText(cboCPaidTo4.Text) + "'"
            strSQL = strSQL + ", CPaidTo5 = '" + SqlText(cboCPaidTo5.Text) + "'"
            strSQL = strSQL + ", CPaidTo6 = '" + SqlText(cboCPaidTo6.Text) + "'"
            strSQL = strSQL + ", CPaidTo7 = '" + SqlText(cboCPaidTo7.Text) + "'"
            strSQL = strSQL + ", CPaidTo8 = '" + SqlText(cboCPaidTo8.Text) + "'"
            strSQL = strSQL + ", CPaidTo9 = '" + SqlText(cboCPaidTo9.Text) + "'"
            strSQL = strSQL + ", CPaidTo10 = '" + SqlText(cboCPaidTo10.Text) + "'"
            strSQL = strSQL + ", CPaidTo11 = '" + SqlText(cboCPaidTo11.Text) + "'"
            strSQL = strSQL + ", CPaidTo12 = '" + SqlText(cboCPaidTo12.Text) + "'"

            ' The DebtorPay columns take their values from the txtPaidBy boxes. Slot 2 of these is
            ' also used later to pick the garnishment to update.
            strSQL = strSQL + ", DebtorPay1 = '" + SqlText(txtPaidBy1.Text) + "'"
            strSQL = strSQL + ", DebtorPay2 = '" + SqlText(txtPaidBy2.Text) + "'"
            strSQL = strSQL + ", DebtorPay3 = '" + SqlText(txtPaidBy3.Text) + "'"
            strSQL = strSQL + ", DebtorPay4 = '" + SqlText(txtPaidBy4.Text) + "'"
            strSQL = strSQL + ", DebtorPay5 = '" + SqlText(txtPaidBy5.Text) + "'"

            strSQL = strSQL + ", StateName = '" + SqlText(cboStateName.Text) + "'"
            strSQL = strSQL + ", AccountType = '" + SqlText(txtAccountType.Text) + "'"

            'Save Connecticut 12% flag
            If chkCompoundAPR.Checked = False Then txtReviewInterest.Text = ""
            ' Both resets change the visible box before its value is read, so the cleared text is
            ' both stored and left on screen. ReviewInterest keeps its text only when
            ' chkCompoundAPR is ticked and either rdoJudgment or rdoCollection is selected.
            If rdoJudgment.Checked = False And rdoCollection.Checked = False Then
                txtReviewInterest.Text = ""
            End If
            strSQL = strSQL + ", ReviewInterest = '" + SqlText(txtReviewInterest.Text) + "'"

            ' The two sets of creditor-owed labels are written as separate principal, fee, cost
            ' and total columns, all through CDec.
            strSQL = strSQL + ", OwePrincipal = '" + CStr(CDec(lblOwedCreditor11.Text)) + "'"
            strSQL = strSQL + ", OweFees = '" + CStr(CDec(lblOwedCreditor12.Text)) + "'"
            strSQL = strSQL + ", OweCosts = '" + CStr(CDec(lblOwedCreditor13.Text)) + "'"
            strSQL = strSQL + ", OweTotal = '" + CStr(CDec(lblOwedCreditor14.Text)) + "'"

            strSQL = strSQL + ", OwePrincipal2 = '" + CStr(CDec(lblOwedCreditor21.Text)) + "'"
            strSQL = strSQL + ", OweFees2 = '" + CStr(CDec(lblOwedCreditor22.Text)) + "'"
            strSQL = strSQL + ", OweCosts2 = '" + CStr(CDec(lblOwedCreditor23.Text)) + "'"
            strSQL = strSQL + ", OweTotal2 = '" + CStr(CDec(lblOwedCreditor24.Text)) + "'"

            ' Exactly one of these two tests is true, so DateOwed is always set, either to the
            ' quoted text or to NULL.
            If txtDateOwed.Text > "" Then
                strSQL = strSQL + ", DateOwed = '" + SqlText(txtDateOwed.Text) + "'"
            End If
            If txtDateOwed.Text = "" Then
                strSQL = strSQL + ", DateOwed = NULL"
            End If

            strSQL = strSQL + ", PaidPrincipal = '" + CStr(CDec(lblTotalAppPrincipal.Text)) + "'"
            strSQL = strSQL + ", PaidFees = '" + CStr(CDec(lblTotalAppCreditorFees.Text)) + "'"
            strSQL = strSQL + ", PaidCosts = '" + CStr(CDec(lblTotalAppCourtCosts.Text)) + "'"
            strSQL = strSQL + ", PaidTotal = '" + CStr(CDec(lblTotalPaidOJC.Text)) + "'"

            strSQL = strSQL + ", WhoAssigned = '" + SqlText(lblWhoAssigned.Text) + "'"

            ' These totals come from the labels that were given $0.00 above when blank, so their
            ' CDec calls always have text to convert.
            strSQL = strSQL + ", GrossInterest = '" + CStr(CDec(lblTotalInterest.Text)) + "'"
            strSQL = strSQL + ", InterestPaid2Date = '" + CStr(CDec(lblInterestPaid2Date.Text)) + "'"
            strSQL = strSQL + ", TotalPayments = '" + CStr(CDec(lblTotalPayments.Text)) + "'"

            strSQL = strSQL + ", CostsFeesExpenses = '" + CStr(CDec(lblCostsFeesExpenses.Text)) + "'"
            strSQL = strSQL + ", AdjCostsFeesExpenses = '" + CStr(CDec(lblAdjCostsFeesExpenses.Text)) + "'"
            strSQL = strSQL + ", CostsExpenses = '" + CStr(CDec(lblCostsExpenses.Text)) + "'"
            strSQL = strSQL + ", AdjCostsExpenses = '" + CStr(CDec(lblAdjCostsExpenses.Text)) + "'"

            strSQL = strSQL + ", OwedCostsFeesExpenses = '" + CStr(CDec(lblOwedCostsFeesExpenses.Text)) + "'"
            strSQL = strSQL + ", AdjOwedCostsFeesExpenses = '" + CStr(CDec(lblAdjOwedCostsFeesExpenses.Text)) + "'"
            strSQL = strSQL + ", OwedCostsExpenses = '" + CStr(CDec(lblOwedCostsExpenses.Text)) + "'"
            strSQL = strSQL + ", AdjOwedCostsExpenses = '" + CStr(CDec(lblAdjOwedCostsExpenses.Text)) + "'"

            strSQL = strSQL + ", PaidCostsFeesExpenses = '" + CStr(CDec(lblPaidCostsFeesExpenses.Text)) + "'"
            strSQL = strSQL + ", AdjPaidCostsFeesExpenses = '" + CStr(CDec(lblAdjPaidCostsFeesExpenses.Text)) + "'"
            strSQL = strSQL + ", PaidCostsExpenses = '" + CStr(CDec(lblPaidCostsExpenses.Text)) + "'"
            strSQL = strSQL + ", AdjPaidCostsExpenses = '" + CStr(CDec(lblAdjPaidCostsExpenses.Text)) + "'"

            strSQL = strSQL + " WHERE AccountNumber = '" + m_strAccountNumber + "'"
            strString2 = " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"

            ' As in the first half, the marked copy receives this statement with the OnlineID
            ' filter on every pass. It has no retry and no read-back.
            If m_shoIsGarnishMarked = 1 Or chkMarked.Checked = True Then
                If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                    GetConnectionM()
                End If
                m_commandM.CommandText = strSQL + strString2
                m_commandM.ExecuteNonQuery()
            End If

            If p_shoDataBase > 1 Then
                strSQL = strSQL + strString2
                ' The statement goes through OnlineSQL by the same shared-field handoff as the
                ' first UPDATE.
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If


            Select Case p_shoDataBase
                Case 1
                    ' From here on, the execution and retry code matches the first UPDATE: three
                    ' tries with growing pauses, the second write for database 1, and the
                    ' company-dependent messages.
                    strSQL = strSQL + ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = strSQL
                    Try
                        m_command.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_command.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_command.ExecuteNonQuery()
                            Catch excError2 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch excError As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 2)
                            Application.DoEvents()
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch excError1 As Exception
                                Application.DoEvents()
                                Threading.Thread.Sleep(p_shoTimer * 3)
                                Application.DoEvents()
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch excError2 As Exception
                                    If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                    Else
                                        MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                    End If
                                    Exit Sub
                                End Try
                            End Try
                        End Try
                    End If

                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        m_commandDB2.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch excError2 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch excError2 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch excError2 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch excError As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(p_shoTimer * 2)
                        Application.DoEvents()
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch excError1 As Exception
                            Application.DoEvents()
                            Threading.Thread.Sleep(p_shoTimer * 3)
                            Application.DoEvents()
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch excError2 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Else
                                    MsgBox("The payment1 update did not take. " & excError2.Message, vbCritical + vbOKOnly)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try

            End Select

            ' This read-back mirrors the first one. It checks InterestDate, which this second
            ' statement also set.
            strSQL = "SELECT InterestDate FROM Payment1"
            strSQL = strSQL + " WHERE AccountNumber = '" + m_strAccountNumber + "'"
            If p_shoDataBase > 1 Then
                strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"
            End If
            Select Case p_shoDataBase
                Case 1
                    strSQL = strSQL + ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)

                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)

                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)

                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterP = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)

            End Select
            m_recSelectP.Clear()
            m_daDataAdapterP.Fill(m_recSelectP)
            If m_recSelectP.Rows.Count > 0 Then
                strString1 = Trim(m_recSelectP.Rows.Item(0).Item("InterestDate").ToString)
                ' shoCounter becomes 1 only on a text match, which ends the loop. With no row or a
                ' different value, the next pass starts after the pause below.
                If UCase(Trim(strString1)) = UCase(Trim(txtInterestDate.Text)) Then shoCounter = 1
            End If
            If shoCounter = 0 Then
                CloseConnections()
                System.Threading.Thread.Sleep(p_shoTimer * 2)
            End If
        Loop Until shoCounter = 1 Or shoTagged > 3
        ' An unconfirmed second UPDATE gets the same handling as the first: the save stops with a
        ' notice for three IDs and carries on for everyone else.
        If shoCounter = 0 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Or p_strCompanyID = p_strEltatorID Then
                MsgBox("The payment1 update did not take")
                Exit Sub
            End If
        End If
        If shoTagged > 1 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then MsgBox("There were " & shoTagged & " tries to update the payment1 record")
        End If

        ' This is the last internet test. From here on, both Payment1 statements have been sent
        ' and LetterTable and the sync rows come next.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If
        'Save 10 LetterTable

        decPaymentOwed = FormatCurrency(lblBalance.Text, , vbUseDefault, vbUseDefault, vbUseDefault)
        ' FormatCurrency turns the balance text into a currency string rounded to the regional
        ' number of decimal places. Assigning it to a Decimal converts it back, and CStr writes
        ' the plain number. Under a two-decimal currency format, a balance of 1234.567 is stored
        ' as 1234.57.
        strSQL = "UPDATE LetterTable SET BalanceDue = '" + CStr(decPaymentOwed)
        strSQL = strSQL + "' WHERE AccountNumber = '" + m_strAccountNumber + "'"
        ' Online databases are filtered by OnlineID, while database 1 updates every LetterTable
        ' row with this account number.
        If p_shoDataBase > 1 Then
            strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "';"
        End If

        Select Case p_shoDataBase
            Case 1
                strSQL = strSQL + ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                ' For database 1, the main LetterTable write runs outside any Try block, so an
                ' error here leaves SavePayment as an exception without the usual message. Only
                ' the second write has the one-retry handling.
                m_command.CommandText = strSQL
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch excError As Exception
                        If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch excError1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try
                End If
            ' Online LetterTable writes use the one-retry rule for network, lock and timeout
            ' messages. CommandText is set once before the Try and reused by the retry.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch excError As Exception
                    If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch excError1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                Catch excError As Exception
                    If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch excError1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                Catch excError As Exception
                    If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch excError1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                Catch excError As Exception
                    If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch excError1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                        Exit Sub
                    End If
                End Try
        End Select

        'Save 8 RPSync
        'Update RPSyncMA
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' Sync rows are queued when p_shoHasOnline is 1 or an online database is active. For
            ' an online database, the internet flag is checked once more first.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            ' There are two steps, in order. First delete this account's RPSyncMA rows whose
            ' Tagged is an empty string, then insert a row holding only AccountNumber and
            ' OnlineID. Deleting first removes untagged rows left by earlier saves before the new
            ' one is added, and rows with any other Tagged value stay. OnlineID is included even
            ' for database 1, which uses p_strOnlineID(1).
            For shoCounter = 1 To 2

                Select Case shoCounter
                    Case 1
                        strSQL = "DELETE FROM RPSyncMA"
                        strSQL = strSQL + " WHERE AccountNumber = '" + m_strAccountNumber + "'"
                        strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "'"
                        strSQL = strSQL + " AND Tagged = '';"
                    Case 2
                        strSQL = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
                        strSQL = strSQL + ") VALUES ("
                        strSQL = strSQL + "'" + m_strAccountNumber + "',"
                        strSQL = strSQL + " '" + p_strOnlineID(p_shoDataBase) + "'"
                        strSQL = strSQL + ");"
                End Select

                Select Case p_shoDataBase
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_command.CommandText = strSQL
                        ' As with LetterTable, the database 1 main write for each sync step has no
                        ' Try, while the p_shoUseBK second write retries once on network, lock or
                        ' timeout messages.
                        m_command.ExecuteNonQuery()
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch excError As Exception
                                If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch excError1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                        Catch excError As Exception
                            If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch excError1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                        Catch excError As Exception
                            If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch excError1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                        Catch excError As Exception
                            If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch excError1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                        Catch excError As Exception
                            If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch excError1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End If
                        End Try
                End Select
            Next
        End If


        'Update garnishments
        If txtDate2.Text > "" Then
            ' This runs only when the second payment date box is filled. That date is parsed with
            ' CDate and turned back into text in the current culture's format. It becomes
            ' LastPayDate on this account's active garnishments whose StartDate is on or before
            ' it. Garnishments that start after the payment date keep their old LastPayDate.
            strSQL = "UPDATE Garnishments SET LastPayDate = '" + CStr(CDate(txtDate2.Text)) + "'"
            strSQL = strSQL + " WHERE AccountNumber = '" + m_strAccountNumber + "'"
            strSQL = strSQL + " AND ActiveGarnishment = True"
            ' When txtPaidBy2 is filled, only the garnishment with that GarnisheeIdNumber is
            ' updated. Otherwise every active garnishment for the account that passes the date
            ' test is updated.
            If txtPaidBy2.Text > "" Then
                strSQL = strSQL + " AND GarnisheeIdNumber = '" + SqlText(txtPaidBy2.Text) + "'"
            End If

            If p_shoDataBase = 1 Then
                ' Database 1 takes the date between # marks as a date literal. The online
                ' databases get it as quoted text.
                strSQL = strSQL + " AND StartDate <= #" + CStr(CDate(txtDate2.Text)) + "#"
            Else
                strSQL = strSQL + " AND StartDate <= '" + CStr(CDate(txtDate2.Text)) + "'"
            End If

            ' Online statements get the OnlineID filter and then go through OnlineSQL via
            ' m_strSQL, the same handoff used for the Payment1 updates.
            If p_shoDataBase > 1 Then
                strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "'"
                m_strSQL = strSQL
                OnlineSQL()
                strSQL = m_strSQL
            End If
            ' The semicolon is added only after OnlineSQL has run. This differs from the Payment1
            ' updates, where the semicolon is part of the text passed to OnlineSQL.
            strSQL = strSQL + ";"

            Select Case p_shoDataBase
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' Garnishment writes use their own retry rule. Any error is retried twice,
                    ' each time after a plain p_shoTimer ms pause with no DoEvents. A third
                    ' failure shows the full error and ends the save.
                    Try
                        m_command.CommandText = strSQL
                        m_command.ExecuteNonQuery()
                    Catch excError As Exception
                        System.Threading.Thread.Sleep(p_shoTimer)
                        Try
                            m_command.CommandText = strSQL
                            m_command.ExecuteNonQuery()
                        Catch excError1 As Exception
                            System.Threading.Thread.Sleep(p_shoTimer)
                            Try
                                m_command.CommandText = strSQL
                                m_command.ExecuteNonQuery()
                            Catch excError2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        End Try
                    End Try
                    ' For database 1 with p_shoUseBK set, the statement is repeated through
                    ' m_command1 with the same three tries. CommandText is set again before each
                    ' try.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = strSQL
                            m_command1.ExecuteNonQuery()
                        Catch excError As Exception
                            System.Threading.Thread.Sleep(p_shoTimer)
                            Try
                                m_command1.CommandText = strSQL
                                m_command1.ExecuteNonQuery()
                            Catch excError1 As Exception
                                System.Threading.Thread.Sleep(p_shoTimer)
                                Try
                                    m_command1.CommandText = strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch excError2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                    Exit Sub
                                End Try
                            End Try
                        End Try
                    End If


                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    Try
                        m_commandDB2.CommandText = strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch excError As Exception
                        System.Threading.Thread.Sleep(p_shoTimer)
                        Try
                            m_commandDB2.CommandText = strSQL
                            m_commandDB2.ExecuteNonQuery()
                        Catch excError1 As Exception
                            System.Threading.Thread.Sleep(p_shoTimer)
                            Try
                                m_commandDB2.CommandText = strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch excError2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        End Try
                    End Try

                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch excError As Exception
                        System.Threading.Thread.Sleep(p_shoTimer)
                        Try
                            m_commandDB3.CommandText = strSQL
                            m_commandDB3.ExecuteNonQuery()
                        Catch excError1 As Exception
                            System.Threading.Thread.Sleep(p_shoTimer)
                            Try
                                m_commandDB3.CommandText = strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch excError2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        End Try
                    End Try

                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch excError As Exception
                        System.Threading.Thread.Sleep(p_shoTimer)
                        Try
                            m_commandDB4.CommandText = strSQL
                            m_commandDB4.ExecuteNonQuery()
                        Catch excError1 As Exception
                            System.Threading.Thread.Sleep(p_shoTimer)
                            Try
                                m_commandDB4.CommandText = strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch excError2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        End Try
                    End Try

                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch excError As Exception
                        System.Threading.Thread.Sleep(p_shoTimer)
                        Try
                            m_commandDB5.CommandText = strSQL
                            m_commandDB5.ExecuteNonQuery()
                        Catch excError1 As Exception
                            System.Threading.Thread.Sleep(p_shoTimer)
                            Try
                                m_commandDB5.CommandText = strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch excError2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError2.Message & "   " & excError2.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        End Try
                    End Try

            End Select


            ' The garnishment is queued for sync with the same delete-then-insert pattern as
            ' RPSyncMA, but keyed by txtGarnishmentID instead of the account number. Because this
            ' sits inside the txtDate2 test, no garnishment sync row is written when that date box
            ' is empty.
            If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
                For shoCounter = 1 To 2

                    Select Case shoCounter
                        Case 1
                            strSQL = "DELETE FROM RPSyncGarnishments"
                            ' The garnishment ID comes straight from a text box, so it is escaped
                            ' with SqlText in both the DELETE and the INSERT.
                            strSQL = strSQL + " WHERE IDNumber = '" + SqlText(txtGarnishmentID.Text) + "'"
                            strSQL = strSQL + " AND OnlineID = '" + p_strOnlineID(p_shoDataBase) + "'"
                            strSQL = strSQL + " AND Tagged = '';"
                        Case 2
                            strSQL = "INSERT INTO RPSyncGarnishments (IDNumber, OnlineID"
                            strSQL = strSQL + ") VALUES ("
                            strSQL = strSQL + "'" + SqlText(txtGarnishmentID.Text) + "',"
                            strSQL = strSQL + " '" + p_strOnlineID(p_shoDataBase) + "'"
                            strSQL = strSQL + ");"
                    End Select
                    Select Case p_shoDataBase
                        Case 1
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                                GetConnection()
                            End If
                            m_command.CommandText = strSQL
                            ' The main database 1 write for each garnishment sync step again has
                            ' no Try block. Only the p_shoUseBK second write retries once, on
                            ' network, lock or timeout messages.
                            m_command.ExecuteNonQuery()
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                    GetConnection1()
                                End If
                                m_command1.CommandText = strSQL
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch excError As Exception
                                    If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                                        Try
                                            m_command1.ExecuteNonQuery()
                                        Catch excError1 As Exception
                                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                            Exit Sub
                                        End Try
                                    Else
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                            Catch excError As Exception
                                If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB2.ExecuteNonQuery()
                                    Catch excError1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                            Catch excError As Exception
                                If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB3.ExecuteNonQuery()
                                    Catch excError1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                            Catch excError As Exception
                                If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB4.ExecuteNonQuery()
                                    Catch excError1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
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
                            Catch excError As Exception
                                If InStr(UCase(excError.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excError.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excError.Message), "TIMEOUT EXPIRED") > 0 Then
                                    System.Threading.Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_commandDB5.ExecuteNonQuery()
                                    Catch excError1 As Exception
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError1.Message & "   " & excError1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excError.Message & "   " & excError.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical + vbOKOnly)
                                    Exit Sub
                                End If
                            End Try
                    End Select
                Next
            End If
        End If

        ' This point is reached only when every stage either completed or was skipped by its own
        ' condition. The cursor returns to normal here.
        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' m_shoPaymentChanged is cleared only on this full path, so any early return above leaves
        ' it at its previous value.
        m_shoPaymentChanged = 0

    End Sub

    ''' <summary>
    ''' Doubles every apostrophe so the value can sit inside a single-quoted SQL literal: O'Neil
    ''' becomes O''Neil, and the database stores O'Neil. Apply it exactly once per value. The memo
    ''' texts in SavePayment are escaped by hand instead and must not also pass through here.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        'Double up on apostrophes
        Return Replace(strValue, "'", "''")
    End Function
End Class
