Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the 30 user-defined text boxes for the current account in three stages. First it
    ''' stamps and archives the existing DefinedFields row into DefinedFieldsH. Next it updates that
    ''' row on the database chosen by p_shoDataBase, and on the backup as well when database 1 uses
    ''' one. Last it replaces the row on the M connection with a delete and an insert. Any error it
    ''' shows ends the Sub early, so later stages never run and the change flag stays set.
    ''' </summary>
    Private Sub SaveUserDefined()

        ' A locked account returns before anything is stamped, copied or written.
        ' m_shoUserDefinedChanged is left as it was.
        If m_shoIsLockedJ = 1 Then Exit Sub

        Dim strSQL As String = ""
        Dim strUserDefined1 As String
        Dim strUserDefined2 As String
        Dim strUserDefined3 As String
        Dim strUserDefined4 As String
        Dim strUserDefined5 As String
        Dim strUserDefined6 As String
        Dim strUserDefined7 As String
        Dim strUserDefined8 As String
        Dim strUserDefined9 As String
        Dim strUserDefined10 As String
        Dim strUserDefined11 As String
        Dim strUserDefined12 As String
        Dim strUserDefined13 As String
        Dim strUserDefined14 As String
        Dim strUserDefined15 As String
        Dim strUserDefined16 As String
        Dim strUserDefined17 As String
        Dim strUserDefined18 As String
        Dim strUserDefined19 As String
        Dim strUserDefined20 As String
        Dim strUserDefined21 As String
        Dim strUserDefined22 As String
        Dim strUserDefined23 As String
        Dim strUserDefined24 As String
        Dim strUserDefined25 As String
        Dim strUserDefined26 As String
        Dim strUserDefined27 As String
        Dim strUserDefined28 As String
        Dim strUserDefined29 As String
        Dim strUserDefined30 As String
        ' One UTC moment is taken here and reused twice. It goes into the HistoryDate literal and
        ' into m_strDefinedFieldsRestoreID, so both come from the same instant.
        Dim datHistoryUTCDateTime As Date = Date.UtcNow
        Dim intUserFieldCount As Short
        Dim intCount As Short
        ' These arrays hold indexes 0 to 200, which is 201 entries. strUserFieldList keeps the
        ' column names read from RPDefinedFields and must be at least as long as that table has
        ' rows.
        Dim strUserFieldList() As String = New String(200) {}
        Dim strFieldList() As String = New String(200) {}
        Dim strTemp As String
        Dim strA As String
        Dim strL As String
        ' The account number has its single quotes doubled once here. Every statement below embeds
        ' this copy, so a value such as AB'1 is sent as AB''1 inside the quoted literal.
        Dim strAccountNumber As String = Replace(m_strAccountNumber, "'", "''")

        ' Trim converts the Date to text with the current culture's default format. This string
        ' can therefore differ in layout from the invariant yyyy-MM-dd HH:mm:ss text written to
        ' HistoryDate, even though both hold the same moment.
        m_strDefinedFieldsRestoreID = Trim(datHistoryUTCDateTime)
        ' This loop runs two statements in a fixed order against the same target. Pass 1 stamps
        ' the live row with the new HistoryDate, and pass 2 copies that stamped row into
        ' DefinedFieldsH. Because of this order, the archived copy carries the timestamp of this
        ' save.
        For intCount = 1 To 2
            Select Case intCount
                Case 1
                    ' The invariant culture and explicit pattern give the same literal layout
                    ' whatever the machine's regional settings are. Every row matching the account
                    ' gets this HistoryDate, plus the OnlineID filter added below when the
                    ' database is above 1.
                    strSQL = "UPDATE DefinedFields SET HistoryDate = '" & datHistoryUTCDateTime.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
                    strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                Case 2
                    ' For database 1 the archive copies all columns with SELECT *, which relies on
                    ' DefinedFieldsH having the same column layout as DefinedFields. The other
                    ' databases get an explicit column list built from RPDefinedFields instead.
                    If p_shoDataBase = 1 Then
                        strSQL = "INSERT INTO DefinedFieldsH"
                        strSQL = strSQL & " SELECT DefinedFields.* FROM DefinedFields"
                        strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                    Else
                        ' The list of column names to archive is read from RPDefinedFields through
                        ' the W connection. That connection is separate from whichever connection
                        ' later runs the archive insert.
                        strSQL = "SELECT FieldName FROM RPDefinedFields;"
                        ' The W connection is reopened through GetConnectionW only when it is
                        ' Closed or Broken. An already open connection is reused as it is.
                        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then GetConnectionW()
                        m_daDataAdapterW = New OleDb.OleDbDataAdapter(strSQL, m_ConnectionW)
                        ' Fill adds rows to the existing table, so it is cleared first. Without
                        ' this, names left over from an earlier call would be appended and
                        ' repeated in the column list.
                        m_recSelectW.Clear()
                        m_daDataAdapterW.Fill(m_recSelectW)
                        ' This is the last row index, not the count: three field names give 2, and
                        ' the loop fills strUserFieldList(0) to (2). Each name is trimmed before
                        ' being stored.
                        intUserFieldCount = m_recSelectW.Rows.Count - 1
                        For intMainCount As Short = 0 To intUserFieldCount
                            strUserFieldList(intMainCount) = Trim(m_recSelectW.Rows(intMainCount).Item("FieldName").ToString)
                        Next

                        ' The column list is written twice, once for the target columns and once
                        ' for the SELECT, so both sides match in order. With names A, B and C the
                        ' result is INSERT INTO DefinedFieldsH (A, B, C) SELECT A, B, C FROM
                        ' DefinedFields WHERE AccountNumber = '...'.
                        strSQL = "INSERT INTO DefinedFieldsH ("
                        ' The loop stops one short of the last name so that every earlier name
                        ' gets a trailing comma and space. The last name is appended alone on the
                        ' next line so the list does not end with a comma.
                        For intMainCount As Short = 0 To m_recSelectW.Rows.Count - 2
                            strSQL = strSQL & strUserFieldList(intMainCount) & ", "
                        Next intMainCount
                        ' The final name closes the target column list and opens the SELECT. The
                        ' second loop then repeats the same names in the same order.
                        strSQL = strSQL & strUserFieldList(m_recSelectW.Rows.Count - 1) & ") SELECT "
                        For intMainCount As Short = 0 To m_recSelectW.Rows.Count - 2
                            strSQL = strSQL & strUserFieldList(intMainCount) & ", "
                        Next intMainCount
                        ' The last name ends the SELECT list with no comma, so FROM follows
                        ' directly.
                        strSQL = strSQL & strUserFieldList(m_recSelectW.Rows.Count - 1)
                        strSQL = strSQL & " FROM DefinedFields"
                        strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "'"
                    End If
            End Select
            ' This filter applies to both passes whenever the target is database 2 to 5. It limits
            ' the stamp and the archive to the row for that database's OnlineID. Database 1 gets
            ' no OnlineID filter, so every row of the account is affected there.
            If p_shoDataBase > 1 Then strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            ' The semicolon is added once here for both passes, after any OnlineID filter. Nothing
            ' may be appended to strSQL after this line within the pass.
            strSQL = strSQL & ";"

            ' p_shoDataBase picks the connection and command pair that runs the statement: 1 uses
            ' m_Connection, and 2 to 5 use the matching DB connection. A value outside 1 to 5
            ' matches no case, so nothing is executed in this loop.
            Select Case p_shoDataBase
                Case 1
                    ' Like every connection check in this Sub, the connection is reopened only
                    ' when Closed or Broken. The command object is assumed to be bound to that
                    ' connection already.
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                    Try
                        m_command.CommandText = strSQL
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Only these three message fragments earn a retry, and the text is
                        ' upper-cased before matching so case differences do not matter. Any other
                        ' exception goes straight to the message box and ends the Sub.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            ' The pause before the single retry is p_shoTimer times 7
                            ' milliseconds; for example, a p_shoTimer of 100 waits 700 ms. The
                            ' CommandText is set again before the retry, although it already holds
                            ' the same text.
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.CommandText = strSQL
                                m_command.ExecuteNonQuery()
                            Catch ex1 As Exception
                                ' The retry failed as well, so the error number, message, stack
                                ' trace and full SQL text are shown. Exiting here skips the
                                ' remaining pass, the field update, the delete and insert, and the
                                ' flag reset.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            ' A non-transient error is reported once with no retry, and the Sub
                            ' ends with the same consequences as a failed retry.
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try
                    ' The backup copy is written only for database 1 when p_shoUseBK is 1. It is
                    ' reached only after the primary statement succeeds, so a primary failure
                    ' never touches the backup.
                    If p_shoUseBK = 1 Then
                        ' The backup has its own connection and command, so its state is checked
                        ' and reopened separately from the primary.
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                        Try
                            m_command1.CommandText = strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                    Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                        Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                ' The backup gets the same single delayed retry. If it fails, the
                                ' primary has already run the statement while the backup has not,
                                ' and the Sub exits.
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.CommandText = strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex1 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                            vbCritical + vbOKOnly)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' Cases 2 to 5 repeat the primary pattern for their own DB connection: reopen if
                ' needed, execute, then retry once on the three transient messages. None of these
                ' cases has a backup write.
                Case 2
                    ' GetConnectionDB2 is called only when the connection is Closed or Broken.
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                    Try
                        m_commandDB2.CommandText = strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        ' The same three upper-cased fragments decide between one delayed retry
                        ' and an immediate error box with exit.
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.CommandText = strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try
                ' Database 3 follows the same reopen, execute and single-retry sequence on its own
                ' connection and command.
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                    Try
                        m_commandDB3.CommandText = strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.CommandText = strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try
                ' Database 4 follows the same sequence on m_ConnectionDB4 and m_commandDB4.
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                    Try
                        m_commandDB4.CommandText = strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.CommandText = strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try
                ' Database 5 follows the same sequence on m_ConnectionDB5 and m_commandDB5.
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                    Try
                        m_commandDB5.CommandText = strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.CommandText = strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try
            End Select
        Next intCount

        ' Each box is trimmed first, so leading and trailing spaces are never saved. An empty or
        ' blank box becomes an empty string and is stored as ''.
        strA = Trim(txtUserDefined1.Text)
        strUserDefined1 = strA
        ' The per-character rebuild runs only when the text contains a quote. Otherwise the
        ' trimmed text is used unchanged.
        If InStr(strA, "'") > 0 Then
            strL = ""
            ' intCount is reused from the archive loop; its earlier value no longer matters here.
            ' The rebuild walks the string one character at a time from position 1 to Len.
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                ' Each single quote is written twice, so O'Brien becomes O''Brien and the value
                ' stays inside its quoted SQL literal. Other characters are copied as they are.
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            ' The escaped copy replaces the plain trimmed value only in the quote case. Either
            ' way, strUserDefined1 is what both the UPDATE and the INSERT embed.
            strUserDefined1 = strL
        End If

        ' Box 2 goes through the same trim and quote doubling. Every box from 2 to 30 repeats the
        ' block and stores into its own matching variable.
        strA = Trim(txtUserDefined2.Text)
        strUserDefined2 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined2 = strL
        End If

        ' The same trim and quote doubling is applied to box 3. A value of two quotes, '', becomes
        ' four quotes.
        strA = Trim(txtUserDefined3.Text)
        strUserDefined3 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined3 = strL
        End If

        strA = Trim(txtUserDefined4.Text)
        strUserDefined4 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined4 = strL
        End If

        strA = Trim(txtUserDefined5.Text)
        strUserDefined5 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined5 = strL
        End If

        strA = Trim(txtUserDefined6.Text)
        strUserDefined6 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined6 = strL
        End If

        strA = Trim(txtUserDefined7.Text)
        strUserDefined7 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined7 = strL
        End If

        strA = Trim(txtUserDefined8.Text)
        strUserDefined8 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined8 = strL
        End If

        strA = Trim(txtUserDefined9.Text)
        strUserDefined9 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined9 = strL
        End If

        ' Box 10 is handled identically. Keeping the box number and the variable number equal
        ' matters, because UserDefinedDFn is later filled from strUserDefinedn.
        strA = Trim(txtUserDefined10.Text)
        strUserDefined10 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined10 = strL
        End If

        strA = Trim(txtUserDefined11.Text)
        strUserDefined11 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined11 = strL
        End If

        strA = Trim(txtUserDefined12.Text)
        strUserDefined12 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined12 = strL
        End If

        strA = Trim(txtUserDefined13.Text)
        strUserDefined13 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined13 = strL
        End If

        strA = Trim(txtUserDefined14.Text)
        strUserDefined14 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined14 = strL
        End If

        strA = Trim(txtUserDefined15.Text)
        strUserDefined15 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined15 = strL
        End If

        strA = Trim(txtUserDefined16.Text)
        strUserDefined16 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined16 = strL
        End If

        strA = Trim(txtUserDefined17.Text)
        strUserDefined17 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined17 = strL
        End If

        strA = Trim(txtUserDefined18.Text)
        strUserDefined18 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined18 = strL
        End If

        ' Box 19 gets the same treatment. A text of only spaces trims to empty and skips the quote
        ' loop.
        strA = Trim(txtUserDefined19.Text)
        strUserDefined19 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined19 = strL
        End If

        strA = Trim(txtUserDefined20.Text)
        strUserDefined20 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined20 = strL
        End If

        strA = Trim(txtUserDefined21.Text)
        strUserDefined21 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined21 = strL
        End If

        strA = Trim(txtUserDefined22.Text)
        strUserDefined22 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined22 = strL
        End If

        strA = Trim(txtUserDefined23.Text)
        strUserDefined23 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined23 = strL
        End If

        strA = Trim(txtUserDefined24.Text)
        strUserDefined24 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined24 = strL
        End If

        strA = Trim(txtUserDefined25.Text)
        strUserDefined25 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined25 = strL
        End If

        strA = Trim(txtUserDefined26.Text)
        strUserDefined26 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined26 = strL
        End If

        strA = Trim(txtUserDefined27.Text)
        strUserDefined27 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined27 = strL
        End If

        strA = Trim(txtUserDefined28.Text)
        strUserDefined28 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined28 = strL
        End If

        strA = Trim(txtUserDefined29.Text)
        strUserDefined29 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            strUserDefined29 = strL
        End If

        ' Box 30 is the last field written. Adding another field would need a new block here plus
        ' matching entries in the UPDATE and INSERT lists.
        strA = Trim(txtUserDefined30.Text)
        strUserDefined30 = strA
        If InStr(strA, "'") > 0 Then
            strL = ""
            For intCount = 1 To Len(strA)
                strTemp = Mid(strA, intCount, 1)
                If strTemp = "'" Then strL = strL & "'"
                strL = strL & strTemp
            Next intCount
            ' After this, all 30 variables hold trimmed, quote-doubled values ready to embed
            ' between single quotes.
            strUserDefined30 = strL
        End If

        ' On databases 2 to 5 with no internet, the Sub stops after the history stage. No update,
        ' delete or insert is sent, and m_shoUserDefinedChanged keeps its value.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub

        ' The SET list names UserDefinedDF1 to UserDefinedDF30, each taken from the variable with
        ' the same number. It is built before the database-specific WHERE clause is added.
        strSQL = "UPDATE DefinedFields SET"
        ' Each value is wrapped in single quotes. Because the quotes inside it were doubled above,
        ' the literal ends only at the closing quote added here.
        strSQL = strSQL & " UserDefinedDF1 = '" & strUserDefined1 & "'"
        strSQL = strSQL & ", UserDefinedDF2 = '" & strUserDefined2 & "'"
        strSQL = strSQL & ", UserDefinedDF3 = '" & strUserDefined3 & "'"
        strSQL = strSQL & ", UserDefinedDF4 = '" & strUserDefined4 & "'"
        strSQL = strSQL & ", UserDefinedDF5 = '" & strUserDefined5 & "'"
        strSQL = strSQL & ", UserDefinedDF6 = '" & strUserDefined6 & "'"
        strSQL = strSQL & ", UserDefinedDF7 = '" & strUserDefined7 & "'"
        strSQL = strSQL & ", UserDefinedDF8 = '" & strUserDefined8 & "'"
        strSQL = strSQL & ", UserDefinedDF9 = '" & strUserDefined9 & "'"
        strSQL = strSQL & ", UserDefinedDF10 = '" & strUserDefined10 & "'"
        strSQL = strSQL & ", UserDefinedDF11 = '" & strUserDefined11 & "'"
        strSQL = strSQL & ", UserDefinedDF12 = '" & strUserDefined12 & "'"
        strSQL = strSQL & ", UserDefinedDF13 = '" & strUserDefined13 & "'"
        strSQL = strSQL & ", UserDefinedDF14 = '" & strUserDefined14 & "'"
        strSQL = strSQL & ", UserDefinedDF15 = '" & strUserDefined15 & "'"
        strSQL = strSQL & ", UserDefinedDF16 = '" & strUserDefined16 & "'"
        strSQL = strSQL & ", UserDefinedDF17 = '" & strUserDefined17 & "'"
        strSQL = strSQL & ", UserDefinedDF18 = '" & strUserDefined18 & "'"
        strSQL = strSQL & ", UserDefinedDF19 = '" & strUserDefined19 & "'"
        strSQL = strSQL & ", UserDefinedDF20 = '" & strUserDefined20 & "'"
        strSQL = strSQL & ", UserDefinedDF21 = '" & strUserDefined21 & "'"
        strSQL = strSQL & ", UserDefinedDF22 = '" & strUserDefined22 & "'"
        strSQL = strSQL & ", UserDefinedDF23 = '" & strUserDefined23 & "'"
        strSQL = strSQL & ", UserDefinedDF24 = '" & strUserDefined24 & "'"
        strSQL = strSQL & ", UserDefinedDF25 = '" & strUserDefined25 & "'"
        strSQL = strSQL & ", UserDefinedDF26 = '" & strUserDefined26 & "'"
        strSQL = strSQL & ", UserDefinedDF27 = '" & strUserDefined27 & "'"
        strSQL = strSQL & ", UserDefinedDF28 = '" & strUserDefined28 & "'"
        strSQL = strSQL & ", UserDefinedDF29 = '" & strUserDefined29 & "'"
        ' The SET list ends without a trailing comma. That lets database 1 append OnlineID as one
        ' more assignment before its WHERE clause.
        strSQL = strSQL & ", UserDefinedDF30 = '" & strUserDefined30 & "'"
        ' For databases 2 to 5 the WHERE clause and the final semicolon are added here. That case
        ' must add nothing more, so only case 1 below extends the statement.
        If p_shoDataBase > 1 Then
            strSQL = strSQL & " WHERE OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
            ' Together with the OnlineID condition, this limits the update to the single row for
            ' this account on that database.
            strSQL = strSQL & " AND AccountNumber = '" & strAccountNumber & "';"
        End If
        ' Database 1 finishes and runs the UPDATE on m_Connection, and 2 to 5 run it on their own
        ' connections. Any other value runs no update, but the delete and insert below still
        ' happen.
        Select Case p_shoDataBase
            Case 1
                ' On database 1 the row's OnlineID is set to p_strCompanyID as part of the same
                ' UPDATE. This has to come before the WHERE clause added next.
                strSQL = strSQL & ", OnlineID = '" & p_strCompanyID & "'"
                ' Database 1 filters by account number alone, so every row for the account gets
                ' the new values and the company ID.
                strSQL = strSQL & " WHERE AccountNumber = '" & strAccountNumber & "';"
                If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then GetConnection()
                m_command.CommandText = strSQL
                ' This primary update is not inside a Try, so an exception here goes to the caller
                ' instead of the retry logic. The backup update, delete, insert and flag reset are
                ' skipped.
                m_command.ExecuteNonQuery()
                ' The backup copy of database 1 gets the identical UPDATE, but only after the
                ' primary has succeeded.
                If p_shoUseBK = 1 Then
                    If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then GetConnection1()
                    ' CommandText is set once before the Try. The retry below reuses it without
                    ' setting it again.
                    m_command1.CommandText = strSQL
                    Try
                        m_command1.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                                Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                    Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                ' The retry runs after the same pause of p_shoTimer times 7 ms. If
                                ' it fails, the primary already holds the new values while the
                                ' backup does not, and the Sub exits.
                                m_command1.ExecuteNonQuery()
                            Catch ex1 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                        vbCritical + vbOKOnly)
                            Exit Sub
                        End If
                    End Try
                End If
            ' Database 2 runs the UPDATE with the same single delayed retry on the three transient
            ' messages. Any other error shows the box and exits.
            Case 2
                If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then GetConnectionDB2()
                ' CommandText is assigned before the Try, so the retry on this command reruns the
                ' same UPDATE text.
                m_commandDB2.CommandText = strSQL
                Try
                    m_commandDB2.ExecuteNonQuery()
                Catch ex As Exception
                    If InStr(UCase(ex.Message), "GENERAL NETWORK ERROR") > 0 _
                            Or InStr(UCase(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 _
                                Or InStr(UCase(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                        System.Threading.Thread.Sleep(p_shoTimer * 7)
                        Try
                            ' This is the second and last attempt. Its failure ends the Sub before
                            ' the delete, insert and flag reset.
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex1 As Exception
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    vbCritical + vbOKOnly)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    vbCritical + vbOKOnly)
                        Exit Sub
                    End If
                End Try
            ' Database 3 repeats the update and retry pattern on its own command.
            Case 3
                If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then GetConnectionDB3()
                m_commandDB3.CommandText = strSQL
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
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    vbCritical + vbOKOnly)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    vbCritical + vbOKOnly)
                        Exit Sub
                    End If
                End Try
            ' Database 4 repeats the update and retry pattern on m_commandDB4.
            Case 4
                If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then GetConnectionDB4()
                m_commandDB4.CommandText = strSQL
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
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    vbCritical + vbOKOnly)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    vbCritical + vbOKOnly)
                        Exit Sub
                    End If
                End Try
            ' Database 5 repeats the update and retry pattern on m_commandDB5.
            Case 5
                If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then GetConnectionDB5()
                m_commandDB5.CommandText = strSQL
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
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex1.Message & "   " & ex1.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    vbCritical + vbOKOnly)
                            Exit Sub
                        End Try
                    Else
                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & strSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.",
                                    vbCritical + vbOKOnly)
                        Exit Sub
                    End If
                End Try
        End Select

        ' The row on the M connection is replaced rather than updated: it is deleted first, then
        ' inserted with the current values. The pair always runs after a successful update stage,
        ' whatever p_shoDataBase is.
        strSQL = "DELETE FROM DefinedFields WHERE AccountNumber = '" & strAccountNumber & "'"
        ' The row is keyed by account number plus p_strOnlineID(p_shoDataBase), so only that
        ' database's copy is removed. For database 1 this uses p_strOnlineID(1), not the
        ' p_strCompanyID written in the UPDATE above.
        strSQL = strSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
        ' The M connection is reopened only when Closed or Broken. Neither the delete nor the
        ' insert has a Try or retry, so failures propagate to the caller.
        If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then GetConnectionM()
        m_commandM.CommandText = strSQL
        ' The delete has to run before the insert. Otherwise a second row with the same account
        ' and OnlineID would be added on each save.
        m_commandM.ExecuteNonQuery()

        ' The column list gives all 30 fields, then AccountNumber and OnlineID. The VALUES list
        ' below has to follow exactly this order, or values land in the wrong columns.
        strSQL = "INSERT INTO DefinedFields ("
        strSQL = strSQL & "UserDefinedDF1, UserDefinedDF2, UserDefinedDF3, UserDefinedDF4,"
        strSQL = strSQL & "UserDefinedDF5, UserDefinedDF6, UserDefinedDF7, UserDefinedDF8,"
        strSQL = strSQL & "UserDefinedDF9, UserDefinedDF10, UserDefinedDF11, UserDefinedDF12,"
        strSQL = strSQL & "UserDefinedDF13, UserDefinedDF14, UserDefinedDF15, UserDefinedDF16,"
        strSQL = strSQL & "UserDefinedDF17, UserDefinedDF18, UserDefinedDF19, UserDefinedDF20,"
        strSQL = strSQL & "UserDefinedDF21, UserDefinedDF22, UserDefinedDF23, UserDefinedDF24,"
        strSQL = strSQL & "UserDefinedDF25, UserDefinedDF26, UserDefinedDF27, UserDefinedDF28,"
        ' AccountNumber and OnlineID come last so that the new row carries the same key the delete
        ' just removed.
        strSQL = strSQL & "UserDefinedDF29, UserDefinedDF30, AccountNumber, OnlineID"
        strSQL = strSQL & ") VALUES ("
        ' The values are the same escaped strings used in the UPDATE, so both copies receive
        ' identical text.
        strSQL = strSQL & "'" & strUserDefined1 & "'"
        strSQL = strSQL & ", '" & strUserDefined2 & "'"
        strSQL = strSQL & ", '" & strUserDefined3 & "'"
        strSQL = strSQL & ", '" & strUserDefined4 & "'"
        strSQL = strSQL & ", '" & strUserDefined5 & "'"
        strSQL = strSQL & ", '" & strUserDefined6 & "'"
        strSQL = strSQL & ", '" & strUserDefined7 & "'"
        strSQL = strSQL & ", '" & strUserDefined8 & "'"
        strSQL = strSQL & ", '" & strUserDefined9 & "'"
        strSQL = strSQL & ", '" & strUserDefined10 & "'"
        strSQL = strSQL & ", '" & strUserDefined11 & "'"
        strSQL = strSQL & ", '" & strUserDefined12 & "'"
        strSQL = strSQL & ", '" & strUserDefined13 & "'"
        strSQL = strSQL & ", '" & strUserDefined14 & "'"
        strSQL = strSQL & ", '" & strUserDefined15 & "'"
        strSQL = strSQL & ", '" & strUserDefined16 & "'"
        strSQL = strSQL & ", '" & strUserDefined17 & "'"
        strSQL = strSQL & ", '" & strUserDefined18 & "'"
        strSQL = strSQL & ", '" & strUserDefined19 & "'"
        strSQL = strSQL & ", '" & strUserDefined20 & "'"
        strSQL = strSQL & ", '" & strUserDefined21 & "'"
        strSQL = strSQL & ", '" & strUserDefined22 & "'"
        strSQL = strSQL & ", '" & strUserDefined23 & "'"
        strSQL = strSQL & ", '" & strUserDefined24 & "'"
        strSQL = strSQL & ", '" & strUserDefined25 & "'"
        strSQL = strSQL & ", '" & strUserDefined26 & "'"
        strSQL = strSQL & ", '" & strUserDefined27 & "'"
        strSQL = strSQL & ", '" & strUserDefined28 & "'"
        strSQL = strSQL & ", '" & strUserDefined29 & "'"
        strSQL = strSQL & ", '" & strUserDefined30 & "'"
        ' This is the quote-doubled account number prepared at the start, matching the delete's
        ' filter.
        strSQL = strSQL & ", '" & strAccountNumber & "'"
        ' The OnlineID is embedded as it stands, with no quote doubling. The closing parenthesis
        ' and semicolon end the statement.
        strSQL = strSQL & ", '" & p_strOnlineID(p_shoDataBase) & "');"
        ' The connection is checked again because it may have changed state since the delete.
        If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then GetConnectionM()
        m_commandM.CommandText = strSQL
        ' If the insert fails after the delete succeeded, this account and OnlineID have no row on
        ' the M connection until the next successful save.
        m_commandM.ExecuteNonQuery()
        ' The change flag is cleared only when every stage finished. Any earlier Exit Sub or
        ' exception leaves it set, so the fields still count as unsaved.
        m_shoUserDefinedChanged = 0
    End Sub

End Class
