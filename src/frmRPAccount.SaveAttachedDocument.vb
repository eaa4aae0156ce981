Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Management
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.DirectoryServices
Imports System.Windows.Forms
Imports System.Threading.Thread
Imports System.Security.Cryptography
Imports Fp = Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the first letter slot as an attached document. The steps are: take the next
    ''' DocCounter, build a numbered name, upload the file, insert the AttachedDocuments row, then
    ''' queue the name in RPSyncDocs. They run in that order, and each one stops the method on a
    ''' shown error.
    ''' </summary>
    Private Sub SaveLetterPath1()
        ' Both a letter name and a path are required. A name of only spaces counts as missing
        ' because it is trimmed first.
        If Trim(txtLetterName1.Text) = vbNullString Or lblLetterPath1.Text = vbNullString Then
            ' The message box is modal, so nothing below runs until the user closes it. The check
            ' comes before the wait cursor is set, so leaving here does not change the cursor.
            MsgBox(
                     "You need a letter name and a letter path!",
                     MsgBoxStyle.Critical
                )
            ' Leaving here changes nothing. The changed flag, the save button and the restrict box
            ' keep their current state, so the user can fill in the missing name or path and press
            ' save again.
            Exit Sub
        End If
        ' Cursor.Current is a shared application setting, not a property of this form. It stays on
        ' the wait cursor through the queries, the upload and the inserts below, which all run on
        ' the form's own thread.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Database 1 is the local one. Higher numbers need an internet connection, which is
        ' checked here with the timer switched off. With no connection the method returns before
        ' any counter, file or record is touched. The timer is switched back on only when the
        ' check succeeds.
        If p_shoDataBase > 1 Then
            ' The timer is disabled before CheckInternet runs. On the no-connection path it is
            ' never enabled again in this method, so after that exit it stays off until other code
            ' turns it back on.
            TimerInternet.Enabled = False
            ' CheckInternet takes no argument and returns nothing here. Its result is read from
            ' the shared flag p_shoHasInternet on the next line, and the same flag is read again
            ' before the sync queue is written.
            CheckInternet()
            If p_shoHasInternet = False Then
                Exit Sub
            Else
                TimerInternet.Enabled = True
            End If
        End If

        ' strCounter holds the new counter as text. The UPDATE and the stored document name both
        ' use it, so the number written to PreferencesOther is the same number that appears in the
        ' name.
        Dim strCounter As String = ""
        Dim strSQL As String
        Dim strNewCode As String
        ' strName is reused for three things in turn. It first holds the trimmed letter name, then
        ' the counter text read from the table, then the file extension. Each use overwrites the
        ' last, so its value depends on which step has run.
        Dim strName As String
        ' intPosition is a Short, so the quote-doubling loop below counts positions up to 32,767.
        Dim intPosition As Short
        Dim strLetter As String
        ' The time is taken once, before the counter update and the upload. AddedOn therefore
        ' records when the save started, not when the row was inserted. With a 10-second upload,
        ' AddedOn is about 10 seconds earlier than the INSERT.
        Dim dtmAddedDate As Date
        dtmAddedDate = Now()

        ' The trimmed text is what gets stored as DocName, so spaces typed before or after the
        ' name never reach the record.
        strName = Trim(txtLetterName1.Text)
        ' When the name contains no single quote, the doubling pass below is skipped and
        ' strNewCode stays equal to the trimmed name.
        strNewCode = strName
        ' Check for bad single quotes
        If InStr(strName, "'", CompareMethod.Binary) > 0 Then
            strNewCode = ""
            ' Walks the name one character at a time, 1-based as Mid expects. Each quote is
            ' written twice and every other character once. O'Neil becomes O''Neil, and a name
            ' that is only a quote becomes two quotes.
            For intPosition = 1 To Len(strName)
                strLetter = Mid(strName, intPosition, 1)
                If strLetter = "'" Then
                    ' The extra quote is appended before the character itself, so every quote
                    ' comes out as an adjacent pair. The result matches what QuoteSqlText returns
                    ' for the same text.
                    strNewCode = strNewCode & "'"
                End If
                strNewCode = strNewCode & strLetter
            Next
        End If
        ' Online databases keep one DocCounter row per OnlineID. The local database has no filter
        ' and takes the first row returned.
        strSQL = "SELECT DocCounter FROM PreferencesOther"
        ' p_strOnlineID is indexed by the database number. Databases 2 to 5 each read the counter
        ' row for their own ID, and the same index is used for the name and every record below.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " WHERE OnlineID = '" & QuoteSqlText(p_strOnlineID(p_shoDataBase)) & "'"
        End If
        ' Every statement in this method ends with a semicolon, whichever database it goes to.
        strSQL = strSQL & ";"
        ' p_shoDataBase selects one of five connections, and each is reopened when Closed or
        ' Broken. Any value outside 1 to 5 builds no new adapter here.
        Select Case p_shoDataBase
            ' Only a Closed or Broken state triggers a reopen. A connection that is Open, or in
            ' any other state, is used as it is.
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                ' m_daDataAdapter is a form field and is replaced on each pass through this
                ' Select. Fill below uses whichever adapter the field holds at that moment, built
                ' on the connection chosen here.
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_Connection)
            ' Each online database has its own connection object and its own reopen routine.
            ' Database 2 pairs m_ConnectionDB2 with GetConnectionDB2, and cases 3 to 5 follow the
            ' same pairing by number.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB2)
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                    GetConnectionDB3()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB3)
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                    GetConnectionDB4()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB4)
            ' The last case, for database 5. Because there is no Case Else, a database number of 0
            ' or 6 leaves the adapter field as it was before this call.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                    GetConnectionDB5()
                End If
                m_daDataAdapter = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionDB5)
        End Select
        ' The table is cleared first so that Rows(0) below is the row just read, not one left from
        ' an earlier fill.
        m_recSelect.Clear()
        ' Fill adds one row to m_recSelect for each record the SELECT returns. The Rows.Count test
        ' below then tells whether a counter was found at all.
        m_daDataAdapter.Fill(m_recSelect)
        ' If PreferencesOther returns no row, strCounter stays empty. The document name then has
        ' no number, for example an ID followed by "L" and ".pdf". The counter is not updated in
        ' that case.
        If m_recSelect.Rows.Count > 0 Then
            ' Only the first row is read. If several rows match, the rest are ignored.
            strName = Trim(m_recSelect.Rows(0).Item("DocCounter").ToString())
            ' The counter is stored as text. An empty value counts as 1, so the first document
            ' gets number 2. Val reads leading digits only, so "41" gives 42 and "12a" gives 13.
            If strName = "" Then
                ' A null DocCounter also ends up here. ToString of DBNull gives an empty string,
                ' so a null counter is treated the same as an empty one and the next number is 2.
                strName = "1"
            End If
            ' A Long holds the counter, so it can grow far beyond the Short and Integer ranges
            ' before the increment would overflow.
            Dim NewCode As Long
            ' Val returns a Double, which is rounded when it is stored in the Long. "41.6" becomes
            ' 42 and then 43 after the increment. Text with no leading digit, such as "abc", gives
            ' 0, so the new counter is 1.
            NewCode = Val(strName)
            NewCode += 1
            ' CStr of a Long gives the plain digits with no leading space, unlike Str. So 43
            ' becomes "43", and the stored name gets exactly those digits. A stored "-5" gives -4,
            ' written as "-4".
            strCounter = Trim(CStr(NewCode))
            ' The new counter is written before the file is uploaded or recorded. A number taken
            ' here stays used even if a later step exits early.
            strSQL = "UPDATE PreferencesOther SET DocCounter = '"
            strSQL = strSQL & strCounter & "'"
            ' For databases 2 to 5 the UPDATE uses the same OnlineID filter as the SELECT, so it
            ' writes to the row it read. For database 1 there is no WHERE, so DocCounter is set on
            ' every row of PreferencesOther.
            If p_shoDataBase > 1 Then
                strSQL = strSQL & " WHERE OnlineID = '" & QuoteSqlText(p_strOnlineID(p_shoDataBase)) & "'"
            End If
            strSQL = strSQL & ";"
            ' Databases 2 to 5 wrap the UPDATE in the same one-retry handling. Database 1 runs it
            ' bare and mirrors it to the backup connection.
            Select Case p_shoDataBase
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' m_command is a form field that is reused for every database 1 statement in
                    ' this method. Setting CommandText replaces whatever statement it held before.
                    m_command.CommandText = strSQL
                    m_command.ExecuteNonQuery()
                    ' With p_shoUseBK = 1 the same statement also runs on m_Connection1. This
                    ' happens only after the primary statement succeeds. The primary
                    ' ExecuteNonQuery for database 1 is outside any Try, so its errors leave this
                    ' method unhandled.
                    If p_shoUseBK = 1 Then
                        ' The backup connection is checked and reopened on its own, separately
                        ' from the primary, so one of them can be open while the other is closed.
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        ' The backup gets the identical statement text, with the same new counter
                        ' value. It does not work out its own number from its own
                        ' PreferencesOther.
                        m_command1.CommandText = strSQL
                        Try
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            ' Only these three message texts get one retry, after a pause of
                            ' p_shoTimer * 7 milliseconds. With p_shoTimer = 1000 that is 7
                            ' seconds on the calling thread. Any other error, or a second failure,
                            ' shows the message and leaves the method.
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' Thread.Sleep blocks the form's thread, so the screen does not
                                ' respond during the pause.
                                Thread.Sleep(p_shoTimer * 7)
                                ' The retry runs the same CommandText on the same command object.
                                ' Nothing is rebuilt, so the second attempt sends exactly the
                                ' statement that failed.
                                Try
                                    m_command1.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    ' Err.Number is read inside a Catch, where Visual Basic fills
                                    ' the Err object from the exception being handled. The message
                                    ' shows that number, the exception text, the stack trace and
                                    ' the full statement, and asks the user to report it and
                                    ' restart.
                                    MsgBox("RecoveryPro - " _
                                         & "Account Screen - Run Time Error Number: " _
                                         & Trim(Str(Err.Number)) _
                                         & "     " & ex1.Message _
                                         & "   " & ex1.StackTrace _
                                         & "     strSQL = " & strSQL _
                                         & "     Please contact support at support@docvendor.example." _
                                         & " Send error message and what you were doing at the time of the error." _
                                         & " You should now close and restart RecoveryPro.",
                                         MsgBoxStyle.Critical)
                                    ' At this point the primary database already holds the new
                                    ' counter and the backup does not. Stopping here skips the
                                    ' upload, the AttachedDocuments row and the sync entry.
                                    Exit Sub
                                End Try
                            Else
                                ' This branch handles any message that contains none of the three
                                ' phrases. It shows the error at once, with no pause and no retry.
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex.Message _
                                     & "   " & ex.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
                                ' This leaves the method with the same outcome as a failed retry.
                                ' The primary counter has advanced, and nothing further is
                                ' uploaded or recorded for this save.
                                Exit Sub
                            End If
                        End Try
                    End If
                ' Databases 2 to 5 have no backup copy. Each uses its own connection and command
                ' pair, and here that is m_ConnectionDB2 with m_commandDB2.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_commandDB2.CommandText = strSQL
                    Try
                        ' Unlike database 1, the first attempt here is inside the Try, so a
                        ' network, lock or timeout error on the main statement gets its one retry.
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' Same single retry as for database 1's backup connection. The pause
                            ' length comes from p_shoTimer and holds the form's thread.
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex1 As Exception
                                ' If the retry also fails, this database's counter may be
                                ' unchanged. The method stops before the upload, so no file, row
                                ' or queue entry is written for this save.
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex1.Message _
                                     & "   " & ex1.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - " _
                                 & "Account Screen - Run Time Error Number: " _
                                 & Trim(Str(Err.Number)) _
                                 & "     " & ex.Message _
                                 & "   " & ex.StackTrace _
                                 & "     strSQL = " & strSQL _
                                 & "     Please contact support at support@docvendor.example." _
                                 & " Send error message and what you were doing at the time of the error." _
                                 & " You should now close and restart RecoveryPro.",
                                 MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Case 3 repeats case 2 on the third connection and command pair. The error
                ' handling and the retry rule are the same.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_commandDB3.CommandText = strSQL
                    Try
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Each phrase is searched for in the upper-cased message, so matching
                        ' ignores case and finds the phrase anywhere in a longer message.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The pause scales with p_shoTimer. With p_shoTimer at 500 the wait is
                            ' 3,500 milliseconds before the second attempt.
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex1.Message _
                                     & "   " & ex1.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - " _
                                 & "Account Screen - Run Time Error Number: " _
                                 & Trim(Str(Err.Number)) _
                                 & "     " & ex.Message _
                                 & "   " & ex.StackTrace _
                                 & "     strSQL = " & strSQL _
                                 & "     Please contact support at support@docvendor.example." _
                                 & " Send error message and what you were doing at the time of the error." _
                                 & " You should now close and restart RecoveryPro.",
                                 MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Case 4 follows the same pattern on m_ConnectionDB4 and m_commandDB4.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_commandDB4.CommandText = strSQL
                    Try
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex1.Message _
                                     & "   " & ex1.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - " _
                                 & "Account Screen - Run Time Error Number: " _
                                 & Trim(Str(Err.Number)) _
                                 & "     " & ex.Message _
                                 & "   " & ex.StackTrace _
                                 & "     strSQL = " & strSQL _
                                 & "     Please contact support at support@docvendor.example." _
                                 & " Send error message and what you were doing at the time of the error." _
                                 & " You should now close and restart RecoveryPro.",
                                 MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                ' Case 5 is the last connection handled. Because there is no Case Else, a database
                ' number outside 1 to 5 runs no UPDATE even though strCounter was computed.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_commandDB5.CommandText = strSQL
                    Try
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex1.Message _
                                     & "   " & ex1.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - " _
                                 & "Account Screen - Run Time Error Number: " _
                                 & Trim(Str(Err.Number)) _
                                 & "     " & ex.Message _
                                 & "   " & ex.StackTrace _
                                 & "     strSQL = " & strSQL _
                                 & "     Please contact support at support@docvendor.example." _
                                 & " Send error message and what you were doing at the time of the error." _
                                 & " You should now close and restart RecoveryPro.",
                                 MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
            End Select
        End If


        ' The extension is taken from the last four characters of the path, and a dot is added
        ' when the first of them is not one. So ".pdf" stays ".pdf", "docx" becomes ".docx", and a
        ' path ending "x.ps" gives ".x.ps".
        strName = Microsoft.VisualBasic.Right(lblLetterPath1.Text, 4)
        ' Only the first of the four characters is tested. Any three-letter extension with its dot
        ' passes through unchanged.
        If Microsoft.VisualBasic.Left(strName, 1) <> "." Then
            strName = "." & strName
        End If
        ' The stored name is OnlineID, then "L" for database 1 or "O" for the others, then the
        ' counter and the extension. OnlineID AB12, counter 42 and ".pdf" give AB12L42.pdf.
        If p_shoDataBase = 1 Then
            ' The local database also takes its ID from p_strOnlineID, at index 1. So local names
            ' start with an ID just as online names do, and differ only in the letter that follows
            ' it.
            m_strOnlineDocName = p_strOnlineID(p_shoDataBase) & "L" & strCounter & strName
        Else
            m_strOnlineDocName = p_strOnlineID(p_shoDataBase) & "O" & strCounter & strName
        End If
        ' The upload routines take no arguments. These fields and the label are set right before
        ' they are called, and the INSERT reads the same label.
        m_strCompleteLocalPath = lblLetterPath1.Text
        ' Writing the generated name to the label shows it on screen. The INSERT later reads it
        ' back from this label rather than from m_strOnlineDocName, and at that point both hold
        ' the same text.
        lblOnlineDocName1.Text = m_strOnlineDocName

        ' Online databases upload by FTP and the local database copies to the local store. No
        ' result is checked here, so the record and sync entry are written whatever the upload
        ' did.
        If p_shoDataBase > 1 Then
            ' No second connection check is made before the upload. The only check is the one at
            ' the start of the method for databases above 1.
            uploadFileUsingFTP()
        Else
            UploadDocToLocal()
        End If

        ' The FTP values are copied into locals, so the blanking below changes only what goes into
        ' the record. m_strFTPUsername, m_strFTPPassword and m_strFTPServer keep their values.
        Dim strFTPName As String
        Dim strFTPPassword As String
        Dim strFTPServer As String
        strFTPName = m_strFTPUsername
        strFTPPassword = m_strFTPPassword
        strFTPServer = m_strFTPServer
        ' When the HTTP server contains the host tested here, the record gets empty FTP name,
        ' password and server. Every other HTTP server gets the current FTP values stored with the
        ' document.
        If InStr(UCase(m_strHttpServer), UCase("www.docvendor.example")) > 0 Then
            strFTPName = ""
            strFTPPassword = ""
            strFTPServer = ""
        End If

        ' One row per saved letter, tying the stored name to the account, the OnlineID and the
        ' server details used for it. IsLoanMod is always False from this screen.
        strSQL = "INSERT INTO AttachedDocuments"
        strSQL = strSQL & " (DocName, OnlineDocName, AddedOn, OnlineID,"
        strSQL = strSQL & " AccountNumber, FTPUsername, FTPPassword,"
        strSQL = strSQL & " FTPServer, HttpServer, IsLoanMod, RestrictedDoc"
        strSQL = strSQL & ") VALUES ("
        ' Not passed through QuoteSqlText, because strNewCode already holds doubled quotes from
        ' the pass above.
        strSQL = strSQL & "'" & strNewCode & "'"
        ' The generated name is built from the OnlineID, the counter and the last characters of
        ' the path, and any of these can contain a quote, so the name is quoted here.
        strSQL = strSQL & ", '" & QuoteSqlText(lblOnlineDocName1.Text) & "'"
        ' The date is turned into text with the current culture's date format. The text stored
        ' therefore follows the machine's regional settings.
        strSQL = strSQL & ", '" & dtmAddedDate & "'"
        ' This is the same OnlineID used to build the document name and to filter the counter row,
        ' so the record, the name and the counter all belong to one ID.
        strSQL = strSQL & ", '" & QuoteSqlText(p_strOnlineID(p_shoDataBase)) & "'"
        ' m_strAccountNumber links the document to the account on this screen. It is not set
        ' anywhere in this method.
        strSQL = strSQL & ", '" & QuoteSqlText(m_strAccountNumber) & "'"
        strSQL = strSQL & ", '" & QuoteSqlText(strFTPName) & "'"
        strSQL = strSQL & ", '" & QuoteSqlText(strFTPPassword) & "'"
        strSQL = strSQL & ", '" & QuoteSqlText(strFTPServer) & "'"
        strSQL = strSQL & ", '" & QuoteSqlText(m_strHttpServer) & "'"
        ' IsLoanMod is written as a bare False keyword, not a quoted string, so the column
        ' receives a Boolean literal.
        strSQL = strSQL & ", False"
        ' A Boolean joined to a string becomes "True" or "False", so RestrictedDoc gets a bare
        ' keyword, like IsLoanMod's literal False.
        strSQL = strSQL & ", " & chkRestrict1.Checked
        strSQL = strSQL & ");"

        ' For online databases the statement goes through OnlineSQL by way of m_strSQL and is read
        ' back. Whatever OnlineSQL leaves in m_strSQL is what runs.
        If p_shoDataBase > 1 Then
            m_strSQL = strSQL
            OnlineSQL()
            strSQL = m_strSQL
        End If

        ' Same connection choice and error handling as the counter UPDATE. Only database 1 is
        ' mirrored to the backup connection.
        Select Case p_shoDataBase
            ' Database 1 runs the INSERT without passing it through OnlineSQL. strSQL here is
            ' exactly the text built above.
            Case 1
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                    GetConnection()
                End If
                m_command.CommandText = strSQL
                ' If this throws, the counter has already advanced and the file has already been
                ' stored, but no AttachedDocuments row exists for that name.
                m_command.ExecuteNonQuery()
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                        GetConnection1()
                    End If
                    m_command1.CommandText = strSQL
                    Try
                        ' The backup receives the same INSERT text, including the same AddedOn
                        ' text and the same generated name as the primary row.
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' A failure here comes after the primary INSERT succeeded, so database
                            ' 1 keeps the row even when the method stops.
                            Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex1.Message _
                                     & "   " & ex1.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - " _
                                 & "Account Screen - Run Time Error Number: " _
                                 & Trim(Str(Err.Number)) _
                                 & "     " & ex.Message _
                                 & "   " & ex.StackTrace _
                                 & "     strSQL = " & strSQL _
                                 & "     Please contact support at support@docvendor.example." _
                                 & " Send error message and what you were doing at the time of the error." _
                                 & " You should now close and restart RecoveryPro.",
                                 MsgBoxStyle.Critical)
                            Exit Sub
                        End If
                    End Try
                End If
            ' For databases 2 to 5, strSQL now holds whatever OnlineSQL left in m_strSQL. The
            ' error messages below show that text, not the statement as it was first built.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                    GetConnectionDB2()
                End If
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - " _
                                 & "Account Screen - Run Time Error Number: " _
                                 & Trim(Str(Err.Number)) _
                                 & "     " & ex1.Message _
                                 & "   " & ex1.StackTrace _
                                 & "     strSQL = " & strSQL _
                                 & "     Please contact support at support@docvendor.example." _
                                 & " Send error message and what you were doing at the time of the error." _
                                 & " You should now close and restart RecoveryPro.",
                                 MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - " _
                             & "Account Screen - Run Time Error Number: " _
                             & Trim(Str(Err.Number)) _
                             & "     " & ex.Message _
                             & "   " & ex.StackTrace _
                             & "     strSQL = " & strSQL _
                             & "     Please contact support at support@docvendor.example." _
                             & " Send error message and what you were doing at the time of the error." _
                             & " You should now close and restart RecoveryPro.",
                             MsgBoxStyle.Critical)
                        ' After this exit the counter has advanced and the file has been uploaded,
                        ' but this database has no document row for the name and the sync queue is
                        ' not written.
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
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - " _
                                 & "Account Screen - Run Time Error Number: " _
                                 & Trim(Str(Err.Number)) _
                                 & "     " & ex1.Message _
                                 & "   " & ex1.StackTrace _
                                 & "     strSQL = " & strSQL _
                                 & "     Please contact support at support@docvendor.example." _
                                 & " Send error message and what you were doing at the time of the error." _
                                 & " You should now close and restart RecoveryPro.",
                                 MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - " _
                             & "Account Screen - Run Time Error Number: " _
                             & Trim(Str(Err.Number)) _
                             & "     " & ex.Message _
                             & "   " & ex.StackTrace _
                             & "     strSQL = " & strSQL _
                             & "     Please contact support at support@docvendor.example." _
                             & " Send error message and what you were doing at the time of the error." _
                             & " You should now close and restart RecoveryPro.",
                             MsgBoxStyle.Critical)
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
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - " _
                                 & "Account Screen - Run Time Error Number: " _
                                 & Trim(Str(Err.Number)) _
                                 & "     " & ex1.Message _
                                 & "   " & ex1.StackTrace _
                                 & "     strSQL = " & strSQL _
                                 & "     Please contact support at support@docvendor.example." _
                                 & " Send error message and what you were doing at the time of the error." _
                                 & " You should now close and restart RecoveryPro.",
                                 MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - " _
                             & "Account Screen - Run Time Error Number: " _
                             & Trim(Str(Err.Number)) _
                             & "     " & ex.Message _
                             & "   " & ex.StackTrace _
                             & "     strSQL = " & strSQL _
                             & "     Please contact support at support@docvendor.example." _
                             & " Send error message and what you were doing at the time of the error." _
                             & " You should now close and restart RecoveryPro.",
                             MsgBoxStyle.Critical)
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
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                            InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                            InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        Thread.Sleep(p_shoTimer * 7)
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - " _
                                 & "Account Screen - Run Time Error Number: " _
                                 & Trim(Str(Err.Number)) _
                                 & "     " & ex1.Message _
                                 & "   " & ex1.StackTrace _
                                 & "     strSQL = " & strSQL _
                                 & "     Please contact support at support@docvendor.example." _
                                 & " Send error message and what you were doing at the time of the error." _
                                 & " You should now close and restart RecoveryPro.",
                                 MsgBoxStyle.Critical)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - " _
                             & "Account Screen - Run Time Error Number: " _
                             & Trim(Str(Err.Number)) _
                             & "     " & ex.Message _
                             & "   " & ex.StackTrace _
                             & "     strSQL = " & strSQL _
                             & "     Please contact support at support@docvendor.example." _
                             & " Send error message and what you were doing at the time of the error." _
                             & " You should now close and restart RecoveryPro.",
                             MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End Try
        End Select

        ' The sync queue is written when online use is on or the database is an online one. An
        ' online database with no connection at this point skips the queue, but the document
        ' record above is already written.
        If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then
            ' p_shoHasInternet is read again here rather than relying on the check at the start,
            ' so its current value decides. For database 1 this flag is not consulted.
            If p_shoDataBase > 1 And p_shoHasInternet = False Then
                Exit Sub
            End If
            ' i is a Short and takes only the values 1 and 2, which select the delete pass and
            ' then the insert pass.
            Dim i As Short
            ' First pass: delete any queue row for this DocID and OnlineID whose Tagged is an
            ' empty string. Second pass: insert a fresh row. An untagged entry for the same name
            ' is replaced rather than duplicated, and rows with any other Tagged value are left
            ' alone.
            For i = 1 To 2
                Select Case i
                    Case 1
                        ' Both passes key on the same pair: the generated document name and the
                        ' current database's OnlineID.
                        strSQL = "DELETE FROM RPSyncDocs"
                        strSQL = strSQL & " WHERE DocID = '" & QuoteSqlText(m_strOnlineDocName) & "'"
                        strSQL = strSQL & " AND OnlineID = '" & QuoteSqlText(p_strOnlineID(p_shoDataBase)) & "'"
                        ' Rows whose Tagged holds anything other than an empty string are kept, so
                        ' an entry already marked stays in the queue next to the new one.
                        strSQL = strSQL & " AND Tagged = '';"
                    Case 2
                        ' Only DocID and OnlineID are supplied. Tagged and any other columns take
                        ' whatever value the table gives to omitted columns, since no value is set
                        ' for them here.
                        strSQL = "INSERT INTO RPSyncDocs (DocID, OnlineID"
                        strSQL = strSQL & ") VALUES ("
                        strSQL = strSQL & "'" & QuoteSqlText(m_strOnlineDocName) & "',"
                        strSQL = strSQL & " '" & QuoteSqlText(p_strOnlineID(p_shoDataBase)) & "'"
                        strSQL = strSQL & ");"

                End Select
                ' Each pass runs on the active database. The delete must finish before the insert,
                ' which the loop order ensures.
                Select Case p_shoDataBase
                    ' For database 1 both passes run on the primary connection, and on the backup
                    ' as well when p_shoUseBK = 1.
                    Case 1
                        If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                            GetConnection()
                        End If
                        m_command.CommandText = strSQL
                        ' As above, the primary statement for database 1 has no Try. The backup
                        ' copy retries once on the three known messages.
                        m_command.ExecuteNonQuery()
                        If p_shoUseBK = 1 Then
                            If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                                GetConnection1()
                            End If
                            m_command1.CommandText = strSQL
                            Try
                                m_command1.ExecuteNonQuery()
                            Catch ex As Exception
                                If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                        InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                        InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                    Thread.Sleep(p_shoTimer * 7)
                                    Try
                                        m_command1.ExecuteNonQuery()
                                    Catch ex1 As Exception
                                        MsgBox("RecoveryPro - " _
                                             & "Account Screen - Run Time Error Number: " _
                                             & Trim(Str(Err.Number)) _
                                             & "     " & ex1.Message _
                                             & "   " & ex1.StackTrace _
                                             & "     strSQL = " & strSQL _
                                             & "     Please contact support at support@docvendor.example." _
                                             & " Send error message and what you were doing at the time of the error." _
                                             & " You should now close and restart RecoveryPro.",
                                             MsgBoxStyle.Critical)
                                        ' An exit in the first pass leaves the primary delete done
                                        ' and no insert run anywhere. An exit in the second pass
                                        ' leaves the queue row on the primary but not on the
                                        ' backup.
                                        Exit Sub
                                    End Try
                                Else
                                    MsgBox("RecoveryPro - " _
                                         & "Account Screen - Run Time Error Number: " _
                                         & Trim(Str(Err.Number)) _
                                         & "     " & ex.Message _
                                         & "   " & ex.StackTrace _
                                         & "     strSQL = " & strSQL _
                                         & "     Please contact support at support@docvendor.example." _
                                         & " Send error message and what you were doing at the time of the error." _
                                         & " You should now close and restart RecoveryPro.",
                                         MsgBoxStyle.Critical)
                                    Exit Sub
                                End If
                            End Try
                        End If
                    ' Each of databases 2 to 5 runs both passes on its own connection. A failure
                    ' after the retry leaves the loop at once, so if the delete fails the insert
                    ' is never tried.
                    Case 2
                        If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                            GetConnectionDB2()
                        End If
                        m_commandDB2.CommandText = strSQL
                        Try
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB2.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - " _
                                         & "Account Screen - Run Time Error Number: " _
                                         & Trim(Str(Err.Number)) _
                                         & "     " & ex1.Message _
                                         & "   " & ex1.StackTrace _
                                         & "     strSQL = " & strSQL _
                                         & "     Please contact support at support@docvendor.example." _
                                         & " Send error message and what you were doing at the time of the error." _
                                         & " You should now close and restart RecoveryPro.",
                                         MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex.Message _
                                     & "   " & ex.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
                                ' On the insert pass, leaving here means the untagged entry was
                                ' already deleted and no new entry was added for this name.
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB3.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - " _
                                         & "Account Screen - Run Time Error Number: " _
                                         & Trim(Str(Err.Number)) _
                                         & "     " & ex1.Message _
                                         & "   " & ex1.StackTrace _
                                         & "     strSQL = " & strSQL _
                                         & "     Please contact support at support@docvendor.example." _
                                         & " Send error message and what you were doing at the time of the error." _
                                         & " You should now close and restart RecoveryPro.",
                                         MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex.Message _
                                     & "   " & ex.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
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
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB4.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - " _
                                         & "Account Screen - Run Time Error Number: " _
                                         & Trim(Str(Err.Number)) _
                                         & "     " & ex1.Message _
                                         & "   " & ex1.StackTrace _
                                         & "     strSQL = " & strSQL _
                                         & "     Please contact support at support@docvendor.example." _
                                         & " Send error message and what you were doing at the time of the error." _
                                         & " You should now close and restart RecoveryPro.",
                                         MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex.Message _
                                     & "   " & ex.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                    ' The last online case. As elsewhere, a database number outside 1 to 5 makes
                    ' both passes run no statement at all.
                    Case 5
                        If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                            GetConnectionDB5()
                        End If
                        m_commandDB5.CommandText = strSQL
                        Try
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 Or _
                                    InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or _
                                    InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_commandDB5.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - " _
                                         & "Account Screen - Run Time Error Number: " _
                                         & Trim(Str(Err.Number)) _
                                         & "     " & ex1.Message _
                                         & "   " & ex1.StackTrace _
                                         & "     strSQL = " & strSQL _
                                         & "     Please contact support at support@docvendor.example." _
                                         & " Send error message and what you were doing at the time of the error." _
                                         & " You should now close and restart RecoveryPro.",
                                         MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - " _
                                     & "Account Screen - Run Time Error Number: " _
                                     & Trim(Str(Err.Number)) _
                                     & "     " & ex.Message _
                                     & "   " & ex.StackTrace _
                                     & "     strSQL = " & strSQL _
                                     & "     Please contact support at support@docvendor.example." _
                                     & " Send error message and what you were doing at the time of the error." _
                                     & " You should now close and restart RecoveryPro.",
                                     MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                        End Try
                End Select
            Next
        End If
        ' Reached only when every step above succeeded. Any early Exit Sub leaves the changed
        ' flag, the save button and the restrict box as they were.
        m_shoLetterChanged1 = False
        ' Nothing in this method enables the button again. It stays disabled until other code on
        ' the form turns it back on.
        cmdLetterSave1.Enabled = False
        ' The restrict box is locked with the save button, so the RestrictedDoc value just written
        ' matches what the screen shows.
        chkRestrict1.Enabled = False

        ' Early exits above return with the wait cursor still set. Only this path sets it back
        ' here.
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, so O'Neil
    ''' becomes O''Neil. Nothing becomes an empty string rather than an error.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal value As String) As String
        ' The function is Shared and uses no form state. A Nothing value becomes "", so the caller
        ' writes an empty quoted literal instead of failing on Replace.
        If value Is Nothing Then
            Return ""
        End If
        ' Replace doubles every quote in one pass, so "a'b'c" becomes "a''b''c". A pair that is
        ' already doubled becomes four quotes, so each value should pass through here only once.
        Return value.Replace("'", "''")
    End Function
End Class
