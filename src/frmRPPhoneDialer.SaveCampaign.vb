Imports System.Data
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports System.Security.Cryptography

Partial Public Class frmRPPhoneDialer
    Inherits System.Windows.Forms.Form

#Region "Save Campaign"

    ''' <summary>
    ''' Writes every Contact1 row back to its own database. It updates DEBTORS and Judgment, and
    ''' queues RPSyncD and RPSyncJPA rows when the site is online or the row's database is above 1.
    ''' It then clears this user's WhoOpened marks, empties Contact1 and re-enables the buttons. Any
    ''' error path that shows a message returns early and skips all of those final steps.
    ''' </summary>
    Private Sub SaveCampaign()

        ' The buttons stay disabled while rows are written so no second save or dial can start
        ' mid-campaign. They are turned back on only at the normal end.
        cmdSave.Enabled = False
        ' Disabling happens before Contact1 is read, so even a failure in the fill below leaves
        ' these buttons off. Only the final block turns them back on. For the power dialer and
        ' Save that also depends on m_shoHasDialer, so a user without that setting never gets
        ' those two buttons back from this method.
        cmdPowerDialer.Enabled = False
        ' The manual dialer is disabled with the other two, but it is the one button the end of
        ' this method re-enables without any condition. An exception thrown by an ExecuteNonQuery
        ' that has no Try around it, as on the database 1 paths, leaves the method before that
        ' point, so all three buttons stay disabled.
        cmdManualDialer.Enabled = False

        ' The user's own database number, fixed for the whole save. It decides where records are
        ' released at the end. Each contact row can name a different database in strDatabase.
        Dim shoWho As Short = p_shoDataBase
        ' Holds the current row's strDatabase text. It is never converted once and kept; each test
        ' calls Val on it again. "3" gives 3 and selects the DB3 connection. "2.5" gives 2.5,
        ' which passes every "> 1" test, so the OnlineID filter and OnlineSQL still run, but it
        ' matches no Case and nothing is sent to any database.
        Dim l_strDataBase As String
        ' The row's OnlineID text. Above database 1 it narrows both the debtor and the Judgment
        ' updates and is stored in both sync tables. For database 1 it is still stored in the sync
        ' tables when p_shoHasOnline is 1, whatever its content, including empty.
        Dim l_strOnlineID As String
        ' One buffer serves every statement in this method. Each statement starts with a fresh
        ' assignment (SELECT, UPDATE, INSERT or DELETE) rather than an append, so no text from the
        ' previous statement can leak into the next one.
        Dim strSQL As String

        ' All columns are selected because the loop reads them by name. If any column read below
        ' is renamed or dropped, the DataRow indexer throws on the first row instead of skipping
        ' that value.
        strSQL = "SELECT Contact1.* FROM Contact1;"
        ' The connection is reopened only when Closed or Broken. Any other state is used as it
        ' stands. The same check guards every connection below.
        If m_Connection6.State = ConnectionState.Closed Or m_Connection6.State = ConnectionState.Broken Then GetConnection6()
        ' Each save creates a new adapter and replaces the one held in m_daDataAdapter. It reads
        ' through m_Connection6, the same connection the delete at the end uses, so reading and
        ' emptying Contact1 both go through this one connection.
        m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection6)
        ' Fill adds to whatever the table already holds, so it is cleared first. Otherwise rows
        ' from an earlier save would be written again.
        m_recSelect.Clear()
        ' Fill loads every row before any write starts. The loop then works only from this
        ' in-memory copy and never reads Contact1 again while it writes.
        m_daDataAdapter.Fill(m_recSelect)

        ' An empty campaign writes nothing per row but still releases the user's records and
        ' empties Contact1.
        If m_recSelect.Rows.Count > 0 Then

            'save the campaign
            Dim shoRec As Short
            ' shoChar indexes characters in the apostrophe loops. Like shoRec it is a Short, so
            ' the loop bound Len(...) must fit in a Short. A field longer than 32,767 characters
            ' that contains an apostrophe overflows when the loop starts.
            Dim shoChar As Short
            ' strNew is reset to "" at the start of each doubling block, and it is also used as
            ' scratch space in the phone formatting. Its value only matters inside the block that
            ' last set it.
            Dim strNew As String
            Dim strChar As String
            Dim strOld As String
            Dim strIDNumber As String
            ' strToday is computed for every row, but it is read only when RecNum is "0". For all
            ' other rows the value goes unused.
            Dim strToday As String
            Dim strLastName As String
            Dim strFirstName As String
            Dim strAddress As String
            Dim strCity As String
            Dim strState As String
            Dim strZip As String
            Dim strPhone1 As String
            Dim strPhone2 As String
            Dim strUser9 As String
            Dim strUser10 As String
            Dim strLastResult As String
            Dim strNotes As String
            Dim strSpouse As String
            Dim strRecNum As String
            Dim strDoNotCall As String
            Dim strSkip As String
            Dim strSSI As String
            Dim strDeadEnd As String
            Dim strEmail As String
            Dim strAccountNo As String

            ' shoRec is a Short, so the row index cannot go past 32,767.
            For shoRec = 0 To m_recSelect.Rows.Count - 1
                ' ToString on a NULL column yields an empty string. A NULL ACCOUNTNO therefore
                ' reaches the Judgment update as AccountNumber = '', and it is also the case that
                ' keeps the row in Contact1 after the final delete.
                strAccountNo = Trim(m_recSelect.Rows(shoRec)("ACCOUNTNO").ToString)
                ' IDNumber is the debtor update's only key, apart from the OnlineID filter above
                ' database 1. When it is empty the clause becomes IDNumber = '', which touches
                ' only debtor rows whose IDNumber is itself the empty string.
                strIDNumber = Trim(m_recSelect.Rows(shoRec)("IDNumber").ToString)
                ' CStr drops the time part of a midnight DateTime, so this yields date-only text
                ' in the current culture's short date format. It is recomputed for every row.
                strToday = CStr(DateTime.Parse(CStr(Today)))
                ' These values are written to the D_ columns of DEBTORS after their apostrophes
                ' are doubled. Every one is written even when it is empty, so an empty Contact1
                ' value overwrites whatever DEBTORS held. Trim also turns a value made only of
                ' spaces into an empty string.
                strLastName = Trim(m_recSelect.Rows(shoRec)("LASTNAME").ToString)
                strFirstName = Trim(m_recSelect.Rows(shoRec)("FIRSTNAME").ToString)
                strAddress = Trim(m_recSelect.Rows(shoRec)("ADDRESS1").ToString)
                strCity = Trim(m_recSelect.Rows(shoRec)("CITY").ToString)
                strState = Trim(m_recSelect.Rows(shoRec)("STATE").ToString)
                strZip = Trim(m_recSelect.Rows(shoRec)("ZIP").ToString)
                ' Phone values are trimmed before the length test, so " 5551234567 " counts as 10
                ' characters and is stored as 555-123-4567. With inner spaces, "555 123 4567" has
                ' 12 characters and is stored exactly as typed.
                strPhone1 = Trim(m_recSelect.Rows(shoRec)("PHONE1").ToString)
                strPhone2 = Trim(m_recSelect.Rows(shoRec)("PHONE2").ToString)
                ' NOTES is never written to DEBTORS. It goes only to Judgment.Remarks, on every
                ' judgment row that carries this row's AccountNumber.
                strNotes = Trim(m_recSelect.Rows(shoRec)("NOTES").ToString)
                ' User9 and User10 go back to the DEBTORS columns of the same names with no change
                ' other than trimming and apostrophe doubling.
                strUser9 = Trim(m_recSelect.Rows(shoRec)("User9").ToString)
                strUser10 = Trim(m_recSelect.Rows(shoRec)("User10").ToString)
                ' The flag tests below compare this raw, trimmed text. The value finally stored in
                ' LastResult is decided later and is empty whenever a flag matched.
                strLastResult = Trim(m_recSelect.Rows(shoRec)("LastResult").ToString)
                ' RecNum is written back to DEBTORS on every row and also decides whether LastDate
                ' is set. The "0" comparison uses this trimmed, undoubled value.
                strRecNum = Trim(m_recSelect.Rows(shoRec)("RecNum").ToString)
                ' Contact1's USER7 column feeds D_SPOUSE_NAME in DEBTORS; the variable name
                ' follows the target column, not the source.
                strSpouse = Trim(m_recSelect.Rows(shoRec)("USER7").ToString)
                ' OnlineID and strDatabase are read per row, so one campaign can mix rows bound
                ' for different databases.
                l_strOnlineID = Trim(m_recSelect.Rows(shoRec)("OnlineID").ToString)
                l_strDataBase = Trim(m_recSelect.Rows(shoRec)("strDatabase").ToString)
                ' Email is written to D_Email on every row, so an empty Email in Contact1 clears
                ' the stored address.
                strEmail = Trim(m_recSelect.Rows(shoRec)("Email").ToString)
                ' The flags are reset for each row so one contact's result cannot carry over to
                ' the next.
                strDoNotCall = ""
                strSkip = ""
                strSSI = ""
                strDeadEnd = ""

                ' The result is classified here, before its apostrophes are doubled further down.
                ' After doubling, "DON'T CALL" would read "DON''T CALL" and stop matching, so
                ' these checks must stay ahead of that block. Matching is exact after Trim and
                ' UCase: "Do Not Call" matches, while "do not call." does not. The strings are all
                ' distinct, so at most one flag is set per row.
                If UCase(strLastResult) = "DON'T CALL" Then strDoNotCall = "1"
                ' Every test uppercases the same trimmed text. For "Don't Call", UCase gives
                ' "DON'T CALL", which matches here, so DoNotCall is written as '1' and LastResult
                ' as ''.
                If UCase(strLastResult) = "DO NOT CALL" Then strDoNotCall = "1"
                If UCase(strLastResult) = "NO CALL" Then strDoNotCall = "1"
                If UCase(strLastResult) = "NO CALLS" Then strDoNotCall = "1"
                ' A skip result writes VerifiedAddress = FALSE. For example, " skip " is trimmed
                ' to "skip", uppercased to "SKIP", matches this list and sets strSkip to "1".
                If UCase(strLastResult) = "SKIP ADDRESS" Then strSkip = "1"
                If UCase(strLastResult) = "SKIP" Then strSkip = "1"
                ' Three spellings lead to SSI = TRUE: "SSI / WELFARE" with a space on each side of
                ' the slash, "SSI" and "WELFARE". "SSI/WELFARE" without spaces matches none of
                ' them, so no flag is set and the text is kept in LastResult.
                If UCase(strLastResult) = "SSI / WELFARE" Then strSSI = "1"
                If UCase(strLastResult) = "SSI" Then strSSI = "1"
                If UCase(strLastResult) = "WELFARE" Then strSSI = "1"
                ' Three spellings set Dead_End = TRUE. A hyphenated "DEAD-END" matches none of
                ' them and is written to LastResult as plain text.
                If UCase(strLastResult) = "DEBT IS DEAD END" Then strDeadEnd = "1"
                If UCase(strLastResult) = "DEADEND" Then strDeadEnd = "1"
                If UCase(strLastResult) = "DEAD END" Then strDeadEnd = "1"

                ' Each apostrophe is doubled so the value stays inside its quoted SQL literal;
                ' "O'Neil" becomes "O''Neil". This runs once per field, and the fields handled by
                ' these blocks are concatenated below without another Replace. Adding one there
                ' would double them again. RecNum, IDNumber, AccountNo and OnlineID skip these
                ' blocks and are doubled inline where they are used.
                strOld = strLastName
                ' InStr returns 0 when there is no apostrophe, and also for an empty string, so
                ' most values skip the rebuild and keep their trimmed text. "D'Arcy's" has two
                ' apostrophes: 8 characters go in, "D''Arcy''s" with 10 comes out.
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    ' Mid is 1-based, so the loop runs from 1 to Len inclusive and visits each
                    ' position once. At an apostrophe the extra copy is appended just before the
                    ' character itself.
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strLastName = strNew
                End If

                ' Same apostrophe doubling as the last-name block.
                strOld = strFirstName
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strFirstName = strNew
                End If

                ' The address comes only from Contact1's ADDRESS1 column and ends up in D_ADDRESS.
                ' The same doubling keeps it inside its quoted literal.
                strOld = strAddress
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strAddress = strNew
                End If

                strOld = strCity
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strCity = strNew
                End If

                strOld = strState
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strState = strNew
                End If

                ' Zip is handled as text and doubled like the other fields. No length or digit
                ' check is applied to it, unlike the two phone values.
                strOld = strZip
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strZip = strNew
                End If

                ' Apostrophes are doubled before the length test, so a phone value containing one
                ' no longer counts as 10 characters and is stored unformatted.
                strOld = strPhone1
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strPhone1 = strNew
                End If

                ' Only a value of exactly 10 characters is reformatted. "5551234567" becomes
                ' "555-123-4567". Values of any other length pass through unchanged, including an
                ' already dashed 12-character number, so saving the same row twice does not
                ' reformat it again.
                strOld = strPhone1
                ' The split works on any 10 characters, not only digits. "(555)12345" has 10
                ' characters: Left gives "(55", Mid gives "5)1", Right gives "2345", and the
                ' stored value is "(55-5)1-2345".
                If Len(strOld) = 10 Then
                    strPhone1 = Strings.Left(strOld, 3)
                    strNew = Mid(strOld, 4, 3)
                    strPhone1 = strPhone1 & "-" & strNew & "-"
                    strNew = Strings.Right(strOld, 4)
                    strPhone1 = strPhone1 & strNew
                End If

                ' Phone2 goes through the same two steps as Phone1: apostrophes are doubled first,
                ' then the 10-character test runs on the doubled text.
                strOld = strPhone2
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strPhone2 = strNew
                End If

                strOld = strPhone2
                ' Phone1 and Phone2 are tested separately, so one can be stored with dashes while
                ' the other, of a different length, stays as entered.
                If Len(strOld) = 10 Then
                    strPhone2 = Strings.Left(strOld, 3)
                    strNew = Mid(strOld, 4, 3)
                    strPhone2 = strPhone2 & "-" & strNew & "-"
                    strNew = Strings.Right(strOld, 4)
                    strPhone2 = strPhone2 & strNew
                End If

                ' The notes end up between quotes in the Judgment update, so every apostrophe in
                ' them must be doubled before that statement is built.
                strOld = strNotes
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strNotes = strNew
                End If

                strOld = strUser9
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strUser9 = strNew
                End If

                strOld = strUser10
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strUser10 = strNew
                End If

                ' LastResult is doubled only after the classification above has read the raw text.
                strOld = strLastResult
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strLastResult = strNew
                End If

                ' Spouse text from USER7 is doubled here before it goes into D_SPOUSE_NAME.
                strOld = strSpouse
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strSpouse = strNew
                End If

                ' Email addresses can legally contain apostrophes, so they are doubled like any
                ' other text before D_Email is written.
                strOld = strEmail
                If InStr(strOld, "'") > 0 Then
                    strNew = ""
                    For shoChar = 1 To Len(strOld)
                        strChar = Mid(strOld, shoChar, 1)
                        If strChar = "'" Then strNew = strNew & "'"
                        strNew = strNew & strChar
                    Next shoChar
                    strEmail = strNew
                End If

                ' The statement is built by concatenation. Every text value must already have its
                ' apostrophes doubled once before it is placed between the quotes.
                strSQL = "UPDATE DEBTORS SET"
                ' The first SET item has no leading comma, and every later item begins with ", ".
                ' Any column added after this line must follow that pattern or the UPDATE will not
                ' parse.
                strSQL = strSQL & " D_LAST_NAME = '" & strLastName & "'"
                strSQL = strSQL & ", D_FIRST_NAME = '" & strFirstName & "'"
                strSQL = strSQL & ", D_ADDRESS = '" & strAddress & "'"
                strSQL = strSQL & ", D_CITY = '" & strCity & "'"
                strSQL = strSQL & ", D_State = '" & strState & "'"
                strSQL = strSQL & ", D_Zip = '" & strZip & "'"
                ' The phone values written here are the formatted ones, so a 10-character entry is
                ' stored with its two dashes.
                strSQL = strSQL & ", D_Phone1 = '" & strPhone1 & "'"
                strSQL = strSQL & ", D_Phone2 = '" & strPhone2 & "'"
                strSQL = strSQL & ", User9 = '" & strUser9 & "'"
                strSQL = strSQL & ", User10 = '" & strUser10 & "'"
                ' RecNum skips the doubling blocks above, so it is doubled here. The test below
                ' still uses the undoubled value.
                strSQL = strSQL & ", RecNum = '" & Replace(strRecNum, "'", "''") & "'"
                ' D_SPOUSE_NAME is written on every row, so an empty USER7 clears the stored
                ' spouse name.
                strSQL = strSQL & ", D_SPOUSE_NAME = '" & strSpouse & "'"
                ' LastDate is set only when RecNum is exactly "0" after trimming. "00" or " 0 "
                ' inside other text does not count. The date is written as quoted text in the
                ' format built by strToday.
                If strRecNum = "0" Then strSQL = strSQL & ", LastDate = '" & strToday & "'"
                ' DoNotCall is written for every row, as '1' or as an empty string. A row whose
                ' result is not a do-not-call value therefore clears any DoNotCall already stored.
                ' VerifiedAddress, SSI and Dead_End are different: they are set only when flagged
                ' and never cleared here.
                strSQL = strSQL & ", DoNotCall = '" & strDoNotCall & "'"
                ' D_Email comes from the email value doubled above and, unlike LastResult, does
                ' not depend on the result flags.
                strSQL = strSQL & ", D_Email = '" & strEmail & "'"
                ' When a row matches one of the flag values, LastResult is stored empty. The flag
                ' column then carries the outcome instead of the text.
                If strDoNotCall = "1" Then strLastResult = ""
                ' The flag items go after DoNotCall and D_Email and before LastResult.
                ' strLastResult must be cleared here, ahead of the line that appends LastResult,
                ' or the result text would be stored next to the flag.
                If strSkip = "1" Then
                    ' Boolean columns take unquoted TRUE or FALSE, unlike the text columns around
                    ' them.
                    strSQL = strSQL & ", VerifiedAddress = FALSE"
                    ' Clearing happens in each flag block separately. Since at most one flag
                    ' matches, only one of these assignments runs for a given row.
                    strLastResult = ""
                End If
                If strSSI = "1" Then
                    strSQL = strSQL & ", SSI = TRUE"
                    strLastResult = ""
                End If
                If strDeadEnd = "1" Then
                    strSQL = strSQL & ", Dead_End = TRUE"
                    strLastResult = ""
                End If
                ' LastResult is always written. It is empty whenever a flag was set above.
                strSQL = strSQL & ", LastResult = '" & strLastResult & "'"
                ' IDNumber is doubled inline because it skips the blocks above.
                strSQL = strSQL & " WHERE IDNumber = '" & Replace(strIDNumber, "'", "''") & "'"
                ' Databases above 1 also match on OnlineID, and the closing semicolon is added
                ' here. The statement reaches OnlineSQL only through m_strSQL, and its result is
                ' read back from the same field. Keep the assignment before the call and the read
                ' after it.
                If Val(l_strDataBase) > 1 Then
                    ' For example, database "2" with OnlineID "AB1" produces "... WHERE IDNumber =
                    ' '...' AND OnlineID = 'AB1';". The OnlineID is doubled inline because it
                    ' skipped the doubling blocks.
                    strSQL = strSQL & " AND OnlineID = '" & Replace(l_strOnlineID, "'", "''") & "';"
                    ' m_strSQL is a shared field. After this row it holds the statement as
                    ' OnlineSQL left it, and the next use overwrites it.
                    m_strSQL = strSQL
                    ' OnlineSQL is reached only above database 1, so a database 1 statement is
                    ' executed exactly as built in this method.
                    OnlineSQL()
                    strSQL = m_strSQL
                End If
                ' Val reads strDatabase as a number. Anything outside 1–5, including an empty
                ' value (Val gives 0), matches no case. Neither the debtor update nor either sync
                ' insert is then written for that row, and the row is still deleted with the rest
                ' of Contact1 at the end.
                Select Case Val(l_strDataBase)
                    ' Database 1 gets its terminator here because only the path above 1 added one,
                    ' so every statement ends with exactly one semicolon. The main connection uses
                    ' the same retry pattern as databases 2–5. A failure on the second connection
                    ' leaves SaveCampaign as an exception and the error message box is never shown.
                    Case 1
                        ' For database 1 this ";" is the statement's only terminator, because the
                        ' OnlineID block that adds one was skipped.
                        strSQL = strSQL & ";"
                        ' m_Connection and m_command serve database 1. The connection is reopened
                        ' only when it is Closed or Broken; it is not checked again before the
                        ' retry below.
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        ' m_command is reused for every database 1 statement in this method;
                        ' setting CommandText replaces whatever statement it held before.
                        m_command.CommandText = strSQL
                        Try
                            ' First attempt. A failure goes to the Catch, which chooses between
                            ' one retry and ending the save.
                            m_command.ExecuteNonQuery()
                        Catch ex As Exception
                            ' A message such as "Timeout expired. The timeout period elapsed..."
                            ' contains "TIMEOUT EXPIRED" once uppercased and is retried. "Syntax
                            ' error in UPDATE statement" contains none of the three texts, so the
                            ' save ends at once.
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    ' The retry sends the same CommandText on the same connection.
                                    ' No reconnect happens between the two attempts.
                                    m_command.ExecuteNonQuery()
                                Catch exc As Exception
                                    ' The message joins the error number, the exception's message
                                    ' and its stack trace. After it the method returns, and every
                                    ' write already made stays in place.
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                ' A first failure that is not one of the three retryable texts
                                ' ends the save in the same way as a failed retry.
                                MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                        ' With p_shoUseBK = 1, the same statement is run a second time on
                        ' m_Connection1. This happens for database 1 only.
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                            ' The second database 1 connection gets identical text, including the
                            ' ";" added above, so both copies receive the same change.
                            m_command1.CommandText = strSQL
                            ' This runs only after the main write, or its retry, has succeeded,
                            ' because a failed main write has already returned from the method.
                            m_command1.ExecuteNonQuery()
                        End If
                    ' Databases 2–5 share one pattern. A failure whose message matches a listed
                    ' text is retried once after a pause; any other failure, or a failed retry,
                    ' shows the message box and ends the save.
                    Case 2
                        ' Database 2 reconnect check, written as a block; it behaves the same as
                        ' the one-line form used for database 1.
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        ' The statement for database 2 already ends with the ";" added in the
                        ' OnlineID block and may have been changed by OnlineSQL.
                        m_commandDB2.CommandText = strSQL
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            ' Only these three message texts get a second attempt. The match is on
                            ' the uppercased English text of the message, not on an error code.
                            ' The wait is p_shoTimer * 7 milliseconds, so a p_shoTimer of 500
                            ' waits 3,500 ms. The product is an Integer, so it does not overflow
                            ' Short. The form's own thread blocks for that time. There is exactly
                            ' one retry.
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch exc As Exception
                                    ' Exit Sub here stops the whole save. Rows already processed
                                    ' stay written and later rows are not written. The user's
                                    ' records are not released, Contact1 is not emptied, and the
                                    ' buttons disabled at the start stay disabled.
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Database 3 follows the database 2 pattern using m_ConnectionDB3 and
                    ' m_commandDB3. Its text was built the same way, with the OnlineID filter and
                    ' the OnlineSQL round trip.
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
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Database 4 follows the same pattern with m_ConnectionDB4 and m_commandDB4.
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
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' Database 5 is the highest value handled. A strDatabase of 6 or more still
                    ' passes the "> 1" tests and runs through OnlineSQL, but no case sends it
                    ' anywhere.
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
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select

                ' A sync row is queued when the site has online use, or when the row's database is
                ' above 1 whatever that setting is. For database 1 it goes to the local connection
                ' and, with p_shoUseBK = 1, to the second one as well. Each save adds another row,
                ' and nothing here checks for an existing one.
                If p_shoHasOnline = 1 Or Val(l_strDataBase) > 1 Then
                    ' The insert names only IDNumber and OnlineID. Any other RPSyncD columns get
                    ' whatever the table supplies for omitted columns.
                    strSQL = "INSERT INTO RPSyncD (IDNumber, OnlineID"
                    strSQL = strSQL & ") VALUES ("
                    strSQL = strSQL & "'" & Replace(strIDNumber, "'", "''") & "',"
                    ' For database 1 this stores the OnlineID exactly as read from Contact1 (after
                    ' doubling), which may be empty.
                    strSQL = strSQL & " '" & Replace(l_strOnlineID, "'", "''") & "'"
                    strSQL = strSQL & ");"
                    ' Same Val dispatch as the update. With p_shoHasOnline = 1 and an empty
                    ' strDatabase, the insert is built, Val gives 0 and nothing is sent.
                    Select Case Val(l_strDataBase)
                        ' Unlike the database 1 update, the database 1 insert has no Try block.
                        ' Any failure here, on either connection, leaves the method as an
                        ' exception, and this code shows no message box for it.
                        Case 1
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                            m_command.CommandText = strSQL
                            m_command.ExecuteNonQuery()
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                                m_command1.CommandText = strSQL
                                m_command1.ExecuteNonQuery()
                            End If
                        ' The database 2 insert reuses the command that just ran the update; only
                        ' its CommandText changes.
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
                                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ' Database 3 insert, same pattern with m_commandDB3.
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
                                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ' Database 4 insert, same pattern with m_commandDB4.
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
                                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        ' Database 5 insert, same pattern with m_commandDB5.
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
                                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                    End Select
                End If

                ' Remarks is replaced outright by the campaign notes, even when the notes are
                ' empty. Every Judgment row with this AccountNumber, and the same OnlineID above
                ' database 1, receives the same text.
                strSQL = "UPDATE Judgment SET"
                strSQL = strSQL & " Remarks = '" & strNotes & "'"
                ' AccountNo is doubled here because it skipped the doubling blocks. The raw value
                ' is doubled again, separately, for the RPSyncJPA insert.
                strSQL = strSQL & " WHERE AccountNumber = '" & Replace(strAccountNo, "'", "''") & "'"
                ' The same OnlineID filter and OnlineSQL round trip as the debtor update.
                If Val(l_strDataBase) > 1 Then
                    ' As in the debtor update, the ";" is added only on this path, and OnlineSQL
                    ' may rewrite the statement through m_strSQL.
                    strSQL = strSQL & " AND OnlineID = '" & Replace(l_strOnlineID, "'", "''") & "';"
                    m_strSQL = strSQL
                    OnlineSQL()
                    strSQL = m_strSQL
                End If
                Select Case Val(l_strDataBase)
                    ' Database 1 again gets its terminator here. There is no Try block around this
                    ' write, so any failure leaves the method as an exception.
                    Case 1
                        strSQL = strSQL & ";"
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                        m_command.CommandText = strSQL
                        m_command.ExecuteNonQuery()
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                            m_command1.CommandText = strSQL
                            ' With p_shoUseBK = 1, the Judgment change also goes to the second
                            ' database 1 connection.
                            m_command1.ExecuteNonQuery()
                        End If
                    ' Databases 2–5 wrap the Judgment update in the same one-retry pattern used
                    ' for the debtor update.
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
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select

                ' This queues the Judgment change the same way RPSyncD queues the debtor change,
                ' keyed by AccountNumber instead of IDNumber.
                If p_shoHasOnline = 1 Or Val(l_strDataBase) > 1 Then
                    ' RPSyncJPA stores only AccountNumber and OnlineID. Two Contact1 rows that
                    ' share an account produce two identical queued rows.
                    strSQL = "INSERT INTO RPSyncJPA (AccountNumber, OnlineID"
                    strSQL = strSQL & ") VALUES ("
                    strSQL = strSQL & "'" & Replace(strAccountNo, "'", "''") & "',"
                    strSQL = strSQL & " '" & Replace(l_strOnlineID, "'", "''") & "'"
                    strSQL = strSQL & ");"
                    ' Same dispatch as RPSyncD. A row whose strDatabase matches no case queues
                    ' nothing here either.
                    Select Case Val(l_strDataBase)
                        ' As with RPSyncD, the database 1 insert has no Try block, so any failure
                        ' propagates out of the method.
                        Case 1
                            If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                            m_command.CommandText = strSQL
                            m_command.ExecuteNonQuery()
                            If p_shoUseBK = 1 Then
                                If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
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
                                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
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
                                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                    End Select
                End If
            Next shoRec

        End If

        ' This releases every Debtors record opened by this user in the user's own database
        ' (shoWho), not only the campaign's rows. The user ID is taken from p_strUserID at index
        ' shoWho. It runs even when the campaign was empty.
        strSQL = "UPDATE Debtors SET WhoOpened = ''"
        ' WhoOpened must equal this user's ID exactly. Records whose WhoOpened holds any other
        ' user's ID are left alone.
        strSQL = strSQL & " WHERE WhoOpened = '" & Replace(p_strUserID(shoWho), "'", "''") & "'"
        ' Above database 1, the release is also limited to the user's OnlineID. The terminator for
        ' database 1 is added in its case below.
        If shoWho > 1 Then strSQL = strSQL & " AND OnlineID = '" & Replace(p_strOnlineID(shoWho), "'", "''") & "';"
        ' A shoWho outside 1–5 matches no case, so no records are released. Contact1 is still
        ' emptied.
        Select Case shoWho
            ' Release in the user's own database 1; the ";" is added here because the OnlineID
            ' branch above was skipped.
            Case 1
                strSQL = strSQL & ";"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_command.CommandText = strSQL
                m_command.ExecuteNonQuery()
                ' With p_shoUseBK = 1, records are released on the second database 1 connection as
                ' well.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                    m_command1.CommandText = strSQL
                    m_command1.ExecuteNonQuery()
                End If
            ' A failed retry here returns before Contact1 is emptied. The campaign rows stay, so
            ' the next save reads and writes them again and queues their sync rows a second time.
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
                            MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 3 release, same pattern with m_commandDB3.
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
                            MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 4 release, same pattern with m_commandDB4.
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
                            MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
            ' Database 5 release, same pattern with m_commandDB5.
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
                            MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & exc.Message & "   " & exc.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Phone Dialer - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' Only rows with a non-empty ACCOUNTNO satisfy > ''. A row whose ACCOUNTNO is empty or
        ' NULL is not deleted and will be read again by the next save.
        strSQL = "DELETE FROM Contact1 WHERE ACCOUNTNO > '';"
        ' m_Connection6 may have changed state since the fill at the start, so it gets the same
        ' Closed-or-Broken check before the delete.
        If m_Connection6.State = ConnectionState.Closed Or m_Connection6.State = ConnectionState.Broken Then GetConnection6()
        m_command6.CommandText = strSQL
        ' The delete goes through m_command6, the command for Contact1's connection, not through
        ' the adapter created at the start. It has no Try, so a failure here leaves Contact1
        ' intact and the buttons disabled.
        m_command6.ExecuteNonQuery()

        ' Save and the power dialer come back only when m_shoHasDialer = 1. The manual dialer is
        ' always re-enabled.
        If m_shoHasDialer = 1 Then
            ' Save and the power dialer are enabled together, so they cannot end up in different
            ' states.
            cmdSave.Enabled = True
            cmdPowerDialer.Enabled = True
        End If
        cmdManualDialer.Enabled = True
        ' This confirmation appears only on the path that reaches the end. A save that shows no
        ' such message left through an early exit or an exception, and part of the campaign may
        ' already have been written.
        MsgBox("Data has been saved.", MsgBoxStyle.Information)
        Exit Sub

    End Sub

#End Region

End Class
