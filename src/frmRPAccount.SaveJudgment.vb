Imports system.math
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Management
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Threading

Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Saves the judgment screen for m_strAccountNumber in a fixed order. First it archives the
    ''' current Judgment rows into JudgmentH. Then it normalizes the on-screen values and writes
    ''' three UPDATE batches, each to the marked database and to the database chosen by
    ''' p_shoDataBase, checking after each batch that CaseNumber reads back as typed. Finally it
    ''' logs changed notes to HistoryA and, for closing statuses, resets DebtorLetters and deletes
    ''' LetterTable rows. Any failure shows a message and leaves the sub at once, so the later steps
    ''' never run.
    ''' </summary>
    Private Sub SaveJudgment()
        ' A record flagged as locked (m_shoIsLockedJ equal to 1, with m_strWhoOpenedJ naming the
        ' holder) is refused before anything is archived or written. No other value of the flag
        ' blocks the save.
        If m_shoIsLockedJ = 1 Then
            MsgBox("This record is locked by: " & m_strWhoOpenedJ & "   You will not be able to save any changes.", vbCritical)
            Exit Sub
        End If
        ' The wait cursor is set back to the default only on the last line of the method. Every
        ' Exit Sub along the way returns without touching the cursor again.
        Cursor.Current = Cursors.WaitCursor
        Dim p_intRows As Short, p_strSQL As String, p_strSQL2 As String, p_intDigit As Short, p_strDate As String
        Dim p_strLine As String, p_strLine2 As String, p_sinCerts As Short, p_sinReview As Short, p_counter As Short, p_shoOriginalAccountStatus As Short
        Dim p_strJC_AGREEMENT_NAME As String, p_strJD_AGREEMENT_NAME As String, p_strPleaNameLine1 As String, p_strPleaNameLine2 As String, p_strPleaNameLine3 As String
        Dim p_strPlain1Address As String, p_strPlain2Address As String, p_strPlain3Address As String, p_strDefenNameLine1 As String, p_strDefenNameLine2 As String
        Dim p_strDefenNameLine3 As String, p_strDefen1Address As String, p_strDefen2Address As String, p_strDefen3Address As String, p_strCourt As String
        Dim p_strCourtAddress As String, p_strCounty As String, p_strCaseNumber As String, p_strState As String, p_strValue As String, p_strReviewDescription10 As String, p_strReviewDescription9 As String
        Dim p_strMemo As String, p_intMaxLine As Int16, p_intLine As Int16, p_strCreditorsIDName1 As String, p_strCreditorsIDName2 As String, p_strErrCas As String
        Dim p_strAttorney As String, p_strAttorneyAddress As String, p_strAttorneyPhone As String, p_strNewNotes As String, p_strThisForm As String
        Dim p_strAccountNotes As String, p_strOriginalNotes As String, p_decAmount As Decimal, p_decCollected As Decimal, p_strField As String, p_strBrisanixCper As String, p_strBrisanixPper As String, p_strBrisanixOper As String
        Dim p_decCourtCosts As Decimal, p_decOJCFees As Decimal, p_decAccountValue As Decimal, p_sinScreen As Short, p_sinSave As Short, p_strReviewDescription7 As String, p_strCreditorID2 As String
        Dim p_decCreditorFees As Decimal, p_decAttorneyFees As Decimal, p_decPreJudgmentInterest As Decimal, p_decCourtOrderedPayment As Decimal, p_decMaxPayC1 As Decimal, p_decMaxPayC2 As Decimal, p_sinPaymentChanged As Short
        Dim p_strReviewDescription1 As String, p_strReviewDescription2 As String, p_strReviewDescription3 As String, p_strReviewDescription8 As String, p_strReviewDescription4 As String, p_strReasonForClose As String
        Dim p_strReviewDescription5 As String, p_strReviewDescription6 As String, p_strToday As String, p_strHistoryRestoreID As String, p_intT As Short, p_strCreditorID As String, p_strLine4 As String, p_intEveryOther As Short
        Dim p_intC As Short, p_strPNameLine1 As String, p_intD As Short, p_datNowUTC As Date, p_strJCDefault As String, p_datNow As Date, p_strJDDefault As String, p_strQueryA As String, p_strAMDefault As String, p_strTest As String
        Dim p_strAWDefault As String, p_intA As Integer, p_intB As Short, p_intField As Int16, p_shoDidWork As Short, p_strSQL2W9 As String
        Dim p_intTableNumber As Short, p_strPNameLine2 As String, p_strPNameLine3 As String, p_strCountyPrefix As String, p_strCountyPostfix As String, p_strClientNotes As String


        ' One UTC instant is read once and reused for the restore ID and for the HistoryDate
        ' stamp. The archive rows written by this save therefore share the same moment, even
        ' though the loop below runs two separate statements.
        p_datNowUTC = System.DateTime.UtcNow
        ' An upper bound of 200 gives 201 slots in each array, which caps how many field names
        ' each metadata table can supply for the archive column list. The first array is reused
        ' later, in slots 1 to 28, for the escaped text fields of the edit.
        Dim p_aryFields(200) As String, p_aryFields2(200) As String

        ' The restore ID is built with CStr, so its text follows the current culture's date and
        ' time format. HistoryDate below uses the invariant yyyy-MM-dd HH:mm:ss form instead. Both
        ' describe the same instant, but the two strings need not match character for character.
        m_strJudgmentRestoreID = Trim$(CStr(p_datNowUTC))

        'Update the HistoryDate to the current date/time for all matching records to mark them as the active record
        For p_intTableNumber = 1 To 2
            ' Pass 1 stamps HistoryDate on the live Judgment rows and pass 2 copies those rows
            ' into JudgmentH. The stamp has to come first so that the copied rows carry this
            ' save's timestamp rather than the one from an earlier save.
            Select Case p_intTableNumber
                Case 1
                    ' With the invariant culture and the 24-hour HH pattern, an afternoon hour is
                    ' written as 14 rather than 2. The separators are the same whatever regional
                    ' settings the user has, and the value is quoted as a text literal.
                    p_strSQL = "UPDATE Judgment SET HistoryDate = " & Chr(39) & p_datNowUTC.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & Chr(39)
                    p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
                Case 2
                    ' When p_shoDataBase is 1 the copy uses SELECT Judgment.* with no column list.
                    ' That only works while JudgmentH has the same number of columns as Judgment,
                    ' in the same order, because values are matched by position.
                    If p_shoDataBase = 1 Then
                        'Current Record
                        p_strSQL = "INSERT INTO JudgmentH"
                        p_strSQL = p_strSQL & " SELECT Judgment.* FROM Judgment"
                        p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
                    Else
                        'Instead of statically defining the fields to be inserted
                        'the code following creates a dynamic list of fields that 
                        'are the same in both judgment and JudgmentH tables

                        'Create a list of Judgment fields
                        p_strSQL = "SELECT FieldName FROM RPJudgment;"
                        ' The column names come from the RPJudgment and RPJudgment1 tables through
                        ' m_ConnectionW, which is a separate connection from the one the archive
                        ' statement later runs on. Like every connection in this method, it is
                        ' reopened only when its state is Closed or Broken; any other state is
                        ' used as it stands.
                        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        m_daDataAdapterW = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionW)
                        ' m_recSelectW is a member that lives across saves, so it is cleared
                        ' before Fill. Without the Clear, Fill would append to the rows left from
                        ' an earlier save and the column list would repeat names.
                        m_recSelectW.Clear()
                        m_daDataAdapterW.Fill(m_recSelectW)
                        'Create a list of JudgmentH fields
                        p_strSQL = "SELECT FieldName FROM RPJudgment1;"
                        If m_ConnectionW.State = ConnectionState.Closed Or m_ConnectionW.State = ConnectionState.Broken Then
                            GetConnectionW()
                        End If
                        ' The second metadata list is read the same way into m_recSelectW9, with
                        ' its own adapter, after a second check of the same connection.
                        m_daDataAdapterW9 = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionW)
                        m_recSelectW9.Clear()
                        m_daDataAdapterW9.Fill(m_recSelectW9)
                        'Save the Judgment records into an array Field for Field
                        For p_intField = 0 To m_recSelectW.Rows.Count - 1
                            p_aryFields(p_intField) = Trim$(m_recSelectW.Rows(p_intField).Item("FieldName").ToString)
                        Next
                        For p_intField = 0 To m_recSelectW9.Rows.Count - 1
                            p_aryFields2(p_intField) = Trim$(m_recSelectW9.Rows(p_intField).Item("FieldName").ToString)
                        Next
                        'Current Record
                        p_strSQL = "INSERT INTO JudgmentH ("
                        ' The column list is made of every name from the first list, then every
                        ' name from the second list except its last, each followed by ", ". The
                        ' final name closes the list without a comma. For example, first list A, B
                        ' and second list C, D give INSERT INTO JudgmentH (A, B, C, D) SELECT A,
                        ' B, C, D FROM Judgment.
                        For p_intField = 0 To m_recSelectW.Rows.Count - 1
                            p_strSQL = p_strSQL & p_aryFields(p_intField) & ", "
                        Next
                        For p_intField = 0 To m_recSelectW9.Rows.Count - 2
                            p_strSQL = p_strSQL & p_aryFields2(p_intField) & ", "
                        Next
                        ' Reading index Rows.Count - 1 requires RPJudgment1 to return at least one
                        ' row. With zero rows the index would be -1.
                        p_strSQL = p_strSQL & p_aryFields2(m_recSelectW9.Rows.Count - 1) & ") SELECT "
                        ' The SELECT list repeats the same names in the same order, so each
                        ' inserted JudgmentH column takes the value of the like-named Judgment
                        ' column.
                        For p_intField = 0 To m_recSelectW.Rows.Count - 1
                            p_strSQL = p_strSQL & p_aryFields(p_intField) & ", "
                        Next
                        For p_intField = 0 To m_recSelectW9.Rows.Count - 2
                            p_strSQL = p_strSQL & p_aryFields2(p_intField) & ", "
                        Next
                        p_strSQL = p_strSQL & p_aryFields2(m_recSelectW9.Rows.Count - 1)
                        p_strSQL = p_strSQL & " FROM Judgment"
                        p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
                    End If
            End Select
            ' For the online databases (p_shoDataBase above 1), both statements are also narrowed
            ' to p_strOnlineID for that slot. With 1 they match on AccountNumber alone. For pass 2
            ' the condition lands in the WHERE of the INSERT ... SELECT.
            If p_shoDataBase > 1 Then
                p_strSQL = p_strSQL & " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39)
            End If
            ' One semicolon is added here, after whichever statement this pass built, so the Case
            ' branches below do not add their own.
            p_strSQL = p_strSQL & ";"

            ' A value of p_shoDataBase outside 1 to 5 matches no Case. The statement is then not
            ' run, and no error is raised.
            Select Case p_shoDataBase
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    Try
                        m_command.CommandText = p_strSQL
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        ' An error counts as transient only if its uppercased message contains one
                        ' of these three phrases. A transient error is retried once after
                        ' Sleep(p_shoTimer * 7) milliseconds; with p_shoTimer at 500 that is a 3.5
                        ' second pause. Any other error goes straight to the message box and ends
                        ' the save.
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_command.CommandText = p_strSQL
                                m_command.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' A second failure ends the whole save here. If pass 1 already
                                ' stamped HistoryDate, that stamp stays in place without a
                                ' matching JudgmentH copy, and nothing from the screen has been
                                ' written yet.
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                    ' With p_shoUseBK equal to 1, the same statement is repeated on m_Connection1
                    ' under the same one-retry rule. A failure there also ends the save, even
                    ' though the primary write has already succeeded.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = p_strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex3 As Exception
                            If InStr(UCase$(ex3.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex3.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex3.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.CommandText = p_strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex4 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex4.Message & "   " & ex4.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' Cases 2 to 5 run the identical statement on their own connection and command
                ' pair, with the same transient-error retry. They have no backup mirror.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    Try
                        m_commandDB2.CommandText = p_strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.CommandText = p_strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = p_strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.CommandText = p_strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = p_strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.CommandText = p_strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = p_strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.CommandText = p_strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select
        Next

        'The usual second creditor carries too much debt, so until it can be afforded another creditor ID acts as C2
        p_strCreditorID2 = txtJudgmentCreditor2ID.Text
        ' The substitution requires the flag tested here to equal 1 and p_strCompanyID to differ
        ' from the ID it is compared with. The fixed ID goes only into p_strCreditorID2, which is
        ' written to CreditorID2 in the second batch. txtJudgmentCreditor2ID keeps the value shown
        ' on screen.
        If m_shoC2isBrisanix = 1 And p_strCompanyID <> p_strBrisanixID Then
            p_strCreditorID2 = "1120201184126PM11072M9"
            ' Each of the three stored percentages replaces its C2 box only when it is not the
            ' text "0" and differs from what the box already holds, so "0" means no override. Any
            ' replacement sets p_sinPaymentChanged, which starts at 0 as an unassigned Short.
            If m_strBrisanixPper <> "0" And txtPrincipalPerC2.Text <> m_strBrisanixPper Then
                txtPrincipalPerC2.Text = m_strBrisanixPper
                p_sinPaymentChanged = 1
            End If
            If m_strBrisanixOper <> "0" And txtOJCFeesPerC2.Text <> m_strBrisanixOper Then
                txtOJCFeesPerC2.Text = m_strBrisanixOper
                p_sinPaymentChanged = 1
            End If
            If m_strBrisanixCper <> "0" And txtCostsPerC2.Text <> m_strBrisanixCper Then
                txtCostsPerC2.Text = m_strBrisanixCper
                p_sinPaymentChanged = 1
            End If
            ' UpdatePayments is called at most once, after all three boxes have been set, so it
            ' sees the final percentages. When nothing changed it is not called.
            If p_sinPaymentChanged = 1 Then
                UpdatePayments()
            End If
        End If

        ' Empty money boxes are set to $0.00 because the implicit String-to-Decimal conversions
        ' below throw on an empty string. Text that is not a number still throws there. The
        ' filled-in value also stays visible on screen after the save.
        If txtAmount.Text = "" Then
            txtAmount.Text = "$0.00"
        End If
        If txtCollected.Text = "" Then
            txtCollected.Text = "$0.00"
        End If
        If txtCourtCost.Text = "" Then
            txtCourtCost.Text = "$0.00"
        End If
        If txtOJCFees.Text = "" Then
            txtOJCFees.Text = "$0.00"
        End If
        If txtAccountValue.Text = "" Then
            txtAccountValue.Text = "$0.00"
        End If
        If txtCreditorFees.Text = "" Then
            txtCreditorFees.Text = "$0.00"
        End If
        If txtAttorneyFees.Text = "" Then
            txtAttorneyFees.Text = "$0.00"
        End If
        If txtPreJudgmentInterest.Text = "" Then
            txtPreJudgmentInterest.Text = "$0.00"
        End If
        If txtCourtOrderedPayment.Text = "" Then
            txtCourtOrderedPayment.Text = "$0.00"
        End If
        If txtMaxPayC1.Text = "" Then
            txtMaxPayC1.Text = "$0.00"
        End If
        If txtMaxPayC2.Text = "" Then
            txtMaxPayC2.Text = "$0.00"
        End If
        ' These implicit conversions parse under the current culture, so "$1,234.50" yields
        ' 1234.50. The decimals, not the box text, are what the first two batches write for these
        ' columns.
        p_decAmount = txtAmount.Text
        p_decCollected = txtCollected.Text
        p_decCourtCosts = txtCourtCost.Text
        p_decOJCFees = txtOJCFees.Text
        p_decAccountValue = txtAccountValue.Text
        p_decCreditorFees = txtCreditorFees.Text
        p_decAttorneyFees = txtAttorneyFees.Text
        p_decPreJudgmentInterest = txtPreJudgmentInterest.Text
        p_decCourtOrderedPayment = txtCourtOrderedPayment.Text
        p_decMaxPayC1 = txtMaxPayC1.Text
        p_decMaxPayC2 = txtMaxPayC2.Text

        ' A ticked delete box blanks that review's date, assignee and promise-to-pay amount on
        ' screen before the third batch reads them. The deletion is therefore saved as empty
        ' strings.
        If chkDeleteReview1.Checked = True Then txtReviewDate1.Text = ""
        If chkDeleteReview2.Checked = True Then txtReviewDate2.Text = ""
        If chkDeleteReview3.Checked = True Then txtReviewDate3.Text = ""
        If chkDeleteReview4.Checked = True Then txtReviewDate4.Text = ""
        If chkDeleteReview5.Checked = True Then txtReviewDate5.Text = ""
        If chkDeleteReview6.Checked = True Then txtReviewDate6.Text = ""
        If chkDeleteReview7.Checked = True Then txtReviewDate7.Text = ""
        If chkDeleteReview8.Checked = True Then txtReviewDate8.Text = ""
        If chkDeleteReview9.Checked = True Then txtReviewDate9.Text = ""
        If chkDeleteReview10.Checked = True Then txtReviewDate10.Text = ""
        If chkDeleteReview1.Checked = True Then p_strReviewDescription1 = ""
        If chkDeleteReview2.Checked = True Then p_strReviewDescription2 = ""
        If chkDeleteReview3.Checked = True Then p_strReviewDescription3 = ""
        If chkDeleteReview4.Checked = True Then p_strReviewDescription4 = ""
        If chkDeleteReview5.Checked = True Then p_strReviewDescription5 = ""
        If chkDeleteReview6.Checked = True Then p_strReviewDescription6 = ""
        If chkDeleteReview8.Checked = True Then p_strReviewDescription8 = ""
        If chkDeleteReview7.Checked = True Then p_strReviewDescription7 = ""
        If chkDeleteReview9.Checked = True Then p_strReviewDescription9 = ""
        If chkDeleteReview10.Checked = True Then p_strReviewDescription10 = ""
        If chkDeleteReview1.Checked = True Then cboReviewAssigned1.Text = ""
        If chkDeleteReview2.Checked = True Then cboReviewAssigned2.Text = ""
        If chkDeleteReview3.Checked = True Then cboReviewAssigned3.Text = ""
        If chkDeleteReview4.Checked = True Then cboReviewAssigned4.Text = ""
        If chkDeleteReview5.Checked = True Then cboReviewAssigned5.Text = ""
        If chkDeleteReview6.Checked = True Then cboReviewAssigned6.Text = ""
        If chkDeleteReview7.Checked = True Then cboReviewAssigned7.Text = ""
        If chkDeleteReview8.Checked = True Then cboReviewAssigned8.Text = ""
        If chkDeleteReview9.Checked = True Then cboReviewAssigned9.Text = ""
        If chkDeleteReview10.Checked = True Then cboReviewAssigned10.Text = ""
        If chkDeleteReview1.Checked = True Then txtPTPAmount1.Text = ""
        If chkDeleteReview2.Checked = True Then txtPTPAmount2.Text = ""
        If chkDeleteReview3.Checked = True Then txtPTPAmount3.Text = ""
        If chkDeleteReview4.Checked = True Then txtPTPAmount4.Text = ""
        If chkDeleteReview5.Checked = True Then txtPTPAmount5.Text = ""
        If chkDeleteReview6.Checked = True Then txtPTPAmount6.Text = ""
        If chkDeleteReview7.Checked = True Then txtPTPAmount7.Text = ""
        If chkDeleteReview8.Checked = True Then txtPTPAmount8.Text = ""
        If chkDeleteReview9.Checked = True Then txtPTPAmount9.Text = ""
        If chkDeleteReview10.Checked = True Then txtPTPAmount10.Text = ""

        ' A review slot that has a date but no assignee takes lblWhoAssigned.Text. The comparison
        ' > "" is true for any non-empty text. Because this runs after the delete boxes are
        ' applied, a slot cleared above has an empty date and is left without an assignee.
        If txtReviewDate1.Text > "" And Trim$(cboReviewAssigned1.Text) = "" Then
            cboReviewAssigned1.Text = lblWhoAssigned.Text
        End If
        If txtReviewDate2.Text > "" And Trim$(cboReviewAssigned2.Text) = "" Then
            cboReviewAssigned2.Text = lblWhoAssigned.Text
        End If
        If txtReviewDate3.Text > "" And Trim$(cboReviewAssigned3.Text) = "" Then
            cboReviewAssigned3.Text = lblWhoAssigned.Text
        End If
        If txtReviewDate4.Text > "" And Trim$(cboReviewAssigned4.Text) = "" Then
            cboReviewAssigned4.Text = lblWhoAssigned.Text
        End If
        If txtReviewDate5.Text > "" And Trim$(cboReviewAssigned5.Text) = "" Then
            cboReviewAssigned5.Text = lblWhoAssigned.Text
        End If
        If txtReviewDate6.Text > "" And Trim$(cboReviewAssigned6.Text) = "" Then
            cboReviewAssigned6.Text = lblWhoAssigned.Text
        End If
        If txtReviewDate7.Text > "" And Trim$(cboReviewAssigned7.Text) = "" Then
            cboReviewAssigned7.Text = lblWhoAssigned.Text
        End If
        If txtReviewDate8.Text > "" And Trim$(cboReviewAssigned8.Text) = "" Then
            cboReviewAssigned8.Text = lblWhoAssigned.Text
        End If
        If txtReviewDate9.Text > "" And Trim$(cboReviewAssigned9.Text) = "" Then
            cboReviewAssigned9.Text = lblWhoAssigned.Text
        End If
        If txtReviewDate10.Text > "" And Trim$(cboReviewAssigned10.Text) = "" Then
            cboReviewAssigned10.Text = lblWhoAssigned.Text
        End If
        ' The award date seeds an empty SOL start date. This runs before the SOL date step, so
        ' both can be filled in the same save from the award date alone.
        If txtAwardDate.Text > "" And txtSOLStartDate.Text = "" Then
            txtSOLStartDate.Text = txtAwardDate.Text
        End If
        ' The SOL date is computed only when its box is blank: the start date plus Val(txtSOL)
        ' whole years. A start on some day with SOL "10" gives the same day ten years later. Val
        ' of an empty box is 0, which makes the SOL date equal the start date. Start text that is
        ' not a date throws on the Date assignment.
        If txtSOLStartDate.Text > "" And txtSOLDate.Text = "" Then
            Dim decSOLTime As Short, p_strSOLStartDate As Date
            ' Val returns a Double that is converted to Short here, so a fractional entry such as
            ' "6.5" is rounded to a whole number of years before DateAdd sees it.
            decSOLTime = Val(txtSOL.Text)
            p_strSOLStartDate = txtSOLStartDate.Text
            p_datNow = DateAdd(DateInterval.Year, decSOLTime, p_strSOLStartDate)
            txtSOLDate.Text = p_datNow
        End If

        ' When the account is marked, whether by the checkbox or by either flag, the marked
        ' database must hold a row for it. A missing row is created with only AccountNumber and
        ' OnlineID. Without that row, the UPDATEs sent to that database below would affect zero
        ' rows, and the database would report no error.
        If chkMarked.Checked = True Or m_shoIsGarnishMarked = 1 Or m_shoIsMarked = 1 Then
            p_strSQL = "SELECT Marked FROM judgment WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
            ' The OnlineID condition is applied here for every value of p_shoDataBase, including
            ' 1. All marked-database writes below use the same condition.
            p_strSQL = p_strSQL & " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ";"
            If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                GetConnectionM()
            End If
            m_daDataAdapterM = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionM)
            m_recSelectM.Clear()
            m_daDataAdapterM.Fill(m_recSelectM)
            If m_recSelectM.Rows.Count = 0 Then
                p_strSQL = "INSERT INTO judgment (AccountNumber, OnlineID) VALUES"
                p_strSQL = p_strSQL & " (" & Chr(39) & m_strAccountNumber & Chr(39)
                p_strSQL = p_strSQL & ", " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ");"
                If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                    GetConnectionM()
                End If
                m_commandM.CommandText = p_strSQL
                m_commandM.ExecuteNonQuery()
            End If
        End If

        ' An online database with p_shoHasInternet at 0 stops here, after Panel8 is hidden. The
        ' archive and the marked-row check above have already run, but none of the edits below are
        ' written.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
            Panel8.Visible = False
            Exit Sub
        End If

        ' New notes are put on top of the memo. The order is a header with the date, time and
        ' m_strUserID, then the trimmed note, then a 60-dash rule, then the old memo. Saving
        ' "Called" therefore puts the header, "Called" and the dashes above the previous text.
        If txtNewNotes.Text > "" Then
            For p_intDigit = 1 To 60
                p_strLine = p_strLine & "-"
            Next p_intDigit
            p_strOriginalNotes = Trim$(txtMemo.Text)
            ' TimeOfDay carries no date part, so its string form is just the time. Both the date
            ' and the time follow the current culture's format.
            txtMemo.Text = Today() & Space(1) & TimeOfDay & Space(2) & m_strUserID & ":" & vbCrLf
            txtMemo.Text = txtMemo.Text & Trim$(txtNewNotes.Text) & vbCrLf & p_strLine & vbCrLf
            txtMemo.Text = txtMemo.Text & p_strOriginalNotes
            ' Clearing the new-notes box keeps a second save from prepending the same note again.
            txtNewNotes.Text = ""
        End If

        ' Slots 1 to 28 of the array left from the archive step are overwritten with the trimmed
        ' free-text fields. Slot 0 and the slots above 28 keep whatever field names were stored
        ' there earlier.
        p_aryFields(1) = Trim$(txtJCAgreementName.Text)
        p_aryFields(2) = Trim$(txtJDAgreementName.Text)
        p_aryFields(3) = Trim$(cboPNameLine1.Text)
        p_aryFields(4) = Trim$(cboPNameLine2.Text)
        p_aryFields(5) = Trim$(cboPNameLine3.Text)
        p_aryFields(6) = Trim$(cboPlain1Address.Text)
        p_aryFields(7) = Trim$(cboPlain2Address.Text)
        p_aryFields(8) = Trim$(cboPlain3Address.Text)
        p_aryFields(9) = Trim$(cboDNameLine1.Text)
        p_aryFields(10) = Trim$(cboDNameLine2.Text)
        p_aryFields(11) = Trim$(cboDNameLine3.Text)
        p_aryFields(12) = Trim$(cboDef1Address.Text)
        p_aryFields(13) = Trim$(cboDef2Address.Text)
        p_aryFields(14) = Trim$(cboDef3Address.Text)
        p_aryFields(15) = Trim$(cboCourt.Text)
        p_aryFields(16) = Trim$(txtCourtAddress.Text)
        p_aryFields(17) = Trim$(txtCountyPrefix.Text)
        p_aryFields(18) = Trim$(txtCountyPostfix.Text)
        p_aryFields(19) = Trim$(txtCounty.Text)
        p_aryFields(20) = Trim$(txtState.Text)
        p_aryFields(21) = Trim$(txtMemo.Text)
        p_aryFields(22) = Trim$(txtClientNotes.Text)
        p_aryFields(23) = Trim$(txtReasonForClose.Text)
        p_aryFields(24) = Trim$(txtCreditorsIDName1.Text)
        p_aryFields(25) = Trim$(txtCreditorsIDName2.Text)
        p_aryFields(26) = Trim$(txtAttorney.Text)
        p_aryFields(27) = Trim$(txtAttorneyAddress.Text)
        p_aryFields(28) = Trim$(txtAttorneyPhone.Text)

        ' Each single quote is doubled so the text can sit inside a quoted SQL literal; O'Brien
        ' becomes O''Brien. Fields without a quote are left as trimmed. The result is read back by
        ' position in the block below.
        For p_intField = 1 To 28
            p_strTest = p_aryFields(p_intField)
            If InStr(p_strTest, Chr(39)) > 0 Then
                p_strValue = ""
                For p_intA = 1 To Len(p_strTest)
                    p_strNewNotes = Mid(p_strTest, p_intA, 1)
                    If p_strNewNotes = Chr(39) Then
                        p_strValue = p_strValue & Chr(39)
                    End If
                    p_strValue = p_strValue & p_strNewNotes
                Next
                p_aryFields(p_intField) = p_strValue
            End If
        Next

        ' The escaped values are copied out by slot number, so the order here must match the order
        ' in which the fields were loaded above.
        p_strJCDefault = p_aryFields(1)
        p_strJDDefault = p_aryFields(2)
        p_strPNameLine1 = p_aryFields(3)
        p_strPNameLine2 = p_aryFields(4)
        p_strPNameLine3 = p_aryFields(5)
        p_strPlain1Address = p_aryFields(6)
        p_strPlain2Address = p_aryFields(7)
        p_strPlain3Address = p_aryFields(8)
        p_strDefenNameLine1 = p_aryFields(9)
        p_strDefenNameLine2 = p_aryFields(10)
        p_strDefenNameLine3 = p_aryFields(11)
        p_strDefen1Address = p_aryFields(12)
        p_strDefen2Address = p_aryFields(13)
        p_strDefen3Address = p_aryFields(14)
        p_strCourt = p_aryFields(15)
        p_strCourtAddress = p_aryFields(16)
        p_strCountyPrefix = p_aryFields(17)
        p_strCountyPostfix = p_aryFields(18)
        p_strCounty = p_aryFields(19)
        p_strState = p_aryFields(20)
        p_strMemo = p_aryFields(21)
        p_strClientNotes = p_aryFields(22)
        p_strReasonForClose = p_aryFields(23)
        p_strCreditorsIDName1 = p_aryFields(24)
        p_strCreditorsIDName2 = p_aryFields(25)
        p_strAttorney = p_aryFields(26)
        p_strAttorneyAddress = p_aryFields(27)
        p_strAttorneyPhone = p_aryFields(28)

        ' The same slots 1 to 10 are reused for the review descriptions, replacing values that
        ' have already been copied out.
        p_aryFields(1) = Trim$(txtReviewDescription1.Text)
        p_aryFields(2) = Trim$(txtReviewDescription2.Text)
        p_aryFields(3) = Trim$(txtReviewDescription3.Text)
        p_aryFields(4) = Trim$(txtReviewDescription4.Text)
        p_aryFields(5) = Trim$(txtReviewDescription5.Text)
        p_aryFields(6) = Trim$(txtReviewDescription6.Text)
        p_aryFields(7) = Trim$(txtReviewDescription7.Text)
        p_aryFields(8) = Trim$(txtReviewDescription8.Text)
        p_aryFields(9) = Trim$(txtReviewDescription9.Text)
        p_aryFields(10) = Trim$(txtReviewDescription10.Text)

        For p_intField = 1 To 10
            p_strTest = p_aryFields(p_intField)
            ' Besides doubling quotes, every "{" is dropped from the review descriptions. "Call
            ' {Mon} re O'Neil" becomes "Call Mon} re O''Neil"; closing braces are kept.
            If InStr(p_strTest, Chr(39)) > 0 Or InStr(p_strTest, "{") > 0 Then
                p_strValue = ""
                For p_intA = 1 To Len(p_strTest)
                    p_strNewNotes = Mid(p_strTest, p_intA, 1)
                    If p_strNewNotes = Chr(39) Then
                        p_strValue = p_strValue & Chr(39)
                    End If
                    If p_strNewNotes = "{" Then
                        p_strNewNotes = ""
                    End If
                    p_strValue = p_strValue & p_strNewNotes
                Next
                p_aryFields(p_intField) = p_strValue
            End If
        Next

        p_strReviewDescription1 = p_aryFields(1)
        p_strReviewDescription2 = p_aryFields(2)
        p_strReviewDescription3 = p_aryFields(3)
        p_strReviewDescription4 = p_aryFields(4)
        p_strReviewDescription5 = p_aryFields(5)
        p_strReviewDescription6 = p_aryFields(6)
        p_strReviewDescription7 = p_aryFields(7)
        p_strReviewDescription8 = p_aryFields(8)
        p_strReviewDescription9 = p_aryFields(9)
        p_strReviewDescription10 = p_aryFields(10)

        ' p_shoDidWork records a verified write and p_intC counts attempts. Both are reset before
        ' each of the three write loops.
        p_shoDidWork = 0
        p_intC = 0

        ' Each pass builds the first UPDATE, writes it, and reads it back. The cycle repeats until
        ' CaseNumber matches or p_intC exceeds 3, so at most four attempts are made. The statement
        ' is rebuilt on every pass from the current control values.
        Do
            p_intC = p_intC + 1
            p_strSQL = "UPDATE judgment SET"
            'Debtor Defendant and Plaintiff Secion

            p_strSQL = p_strSQL & " CaseNumber = '" & Replace(txtCaseNumber.Text, "'", "''") & "'"
            ' Values taken from the escaped variables are concatenated directly. Values read from
            ' controls in these batches are escaped inline with Replace instead.
            p_strSQL = p_strSQL & ", JC_AGREEMENT_NAME = '" & p_strJCDefault & "'"
            p_strSQL = p_strSQL & ", JD_AGREEMENT_NAME = '" & p_strJDDefault & "'"

            p_strSQL = p_strSQL & ", PNAMELINE1 = '" & p_strPNameLine1 & "'"
            p_strSQL = p_strSQL & ", PNAMELINE2 = '" & p_strPNameLine2 & "'"
            p_strSQL = p_strSQL & ", PNAMELINE3 = '" & p_strPNameLine3 & "'"
            p_strSQL = p_strSQL & ", PLAIN1ADDRESS = '" & p_strPlain1Address & "'"
            p_strSQL = p_strSQL & ", PLAIN2ADDRESS = '" & p_strPlain2Address & "'"
            p_strSQL = p_strSQL & ", PLAIN3ADDRESS = '" & p_strPlain3Address & "'"

            p_strSQL = p_strSQL & ", DNAMELINE1 = '" & p_strDefenNameLine1 & "'"
            p_strSQL = p_strSQL & ", DNAMELINE2 = '" & p_strDefenNameLine2 & "'"
            p_strSQL = p_strSQL & ", DNAMELINE3 = '" & p_strDefenNameLine3 & "'"
            p_strSQL = p_strSQL & ", DEF1ADDRESS = '" & p_strDefen1Address & "'"
            p_strSQL = p_strSQL & ", DEF2ADDRESS = '" & p_strDefen2Address & "'"
            p_strSQL = p_strSQL & ", DEF3ADDRESS = '" & p_strDefen3Address & "'"

            p_strSQL = p_strSQL & ", COURT = '" & p_strCourt & "'"
            ' Uppercase copies of the court, county and state are stored in their own columns next
            ' to the values as typed.
            p_strSQL = p_strSQL & ", CourtUpperCase = '" & UCase(p_strCourt) & "'"

            p_strSQL = p_strSQL & ", CourtAddress = '" & p_strCourtAddress & "'"
            p_strSQL = p_strSQL & ", COUNTY_PREFIX = '" & p_strCountyPrefix & "'"
            p_strSQL = p_strSQL & ", COUNTY_POSTFIX = '" & p_strCountyPostfix & "'"
            p_strSQL = p_strSQL & ", COUNTY = '" & p_strCounty & "'"
            p_strSQL = p_strSQL & ", CountyUpperCase = '" & UCase(p_strCounty) & "'"
            p_strSQL = p_strSQL & ", STATE = '" & p_strState & "'"
            p_strSQL = p_strSQL & ", StateUpperCase = '" & UCase(p_strState) & "'"
            '===================================================

            'Dates and Amounts Section

            p_strSQL = p_strSQL & ", AMOUNT = '" & p_decAmount & "'"
            p_strSQL = p_strSQL & ", AWARDDATE = '" & Replace(txtAwardDate.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", INTERESTDATE = '" & Replace(txtInterestDate.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", APR = '" & Replace(txtAPR.Text, "'", "''") & "'"
            ' A Boolean concatenated into the text becomes True or False, written without quotes.
            p_strSQL = p_strSQL & ", CompoundAPR = " & chkCompoundAPR.Checked
            p_strSQL = p_strSQL & ", COURTCOST = '" & p_decCourtCosts & "'"
            p_strSQL = p_strSQL & ", CourtCostInterest = " & chkCourtCostInterest.Checked
            p_strSQL = p_strSQL & ", OJCFees = '" & p_decOJCFees & "'"
            p_strSQL = p_strSQL & ", CreditorFees = '" & p_decCreditorFees & "'"
            p_strSQL = p_strSQL & ", AttorneyFees = '" & p_decAttorneyFees & "'"
            p_strSQL = p_strSQL & ", PreJudgmentInterest = '" & p_decPreJudgmentInterest & "'"
            p_strSQL = p_strSQL & ", COLLECTED = '" & p_decCollected & "'"

            p_strSQL = p_strSQL & ", JudgeType = '" & Replace(cboJudgeType.Text, "'", "''") & "'"

            ' Val keeps only a leading number, so "7 years" stores 7 and an empty box stores 0, in
            ' both cases quoted.
            p_strSQL = p_strSQL & ", SOL = '" & Val(txtSOL.Text) & "'"
            ' Each optional date is written as NULL when its box is empty and as quoted text
            ' otherwise. The two Ifs exclude each other, so exactly one assignment is added per
            ' column.
            If txtSOLDate.Text > "" Then
                p_strSQL = p_strSQL & ", SOLDate = '" & Replace(txtSOLDate.Text, "'", "''") & "'"
            End If
            If txtSOLDate.Text = "" Then
                p_strSQL = p_strSQL & ", SOLDate = NULL"
            End If
            If txtSOLStartDate.Text > "" Then
                p_strSQL = p_strSQL & ", SOLStartDate = '" & Replace(txtSOLStartDate.Text, "'", "''") & "'"
            End If
            If txtSOLStartDate.Text = "" Then
                p_strSQL = p_strSQL & ", SOLStartDate = NULL"
            End If

            p_strSQL = p_strSQL & ", CourtOrderedPayment = '" & p_decCourtOrderedPayment & "'"
            ' Remarks receives the escaped memo, including any note prepended above.
            p_strSQL = p_strSQL & ", Remarks = '" & p_strMemo & "'"
            p_strSQL = p_strSQL & ", ClientNotes = '" & p_strClientNotes & "'"
            p_strSQL = p_strSQL & ", AGREEMENTSENT = '" & Replace(txtAgreementSent.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", FollowUp1 = '" & Replace(txtFollowUp1.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", FollowUp2 = '" & Replace(txtFollowUp2.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", AGREEMENTRECEIVED = '" & Replace(txtAgreementReceived.Text, "'", "''") & "'"
            If txtAgreementExpires.Text > "" Then
                p_strSQL = p_strSQL & ", AGREEMENT_EXPIRES = '" & Replace(txtAgreementExpires.Text, "'", "''") & "'"
            End If
            If txtAgreementExpires.Text = "" Then
                p_strSQL = p_strSQL & ", AGREEMENT_EXPIRES = NULL"
            End If
            If txtClosedDate.Text > "" Then
                p_strSQL = p_strSQL & ", ClosedDate = '" & Replace(txtClosedDate.Text, "'", "''") & "'"
            End If
            If txtClosedDate.Text = "" Then
                p_strSQL = p_strSQL & ", ClosedDate = NULL"
            End If
            p_strSQL = p_strSQL & ", ReasonForClose = '" & p_strReasonForClose & "'"
            If txtSatisfiedDate.Text > "" Then
                p_strSQL = p_strSQL & ", SATISFIEDDate = '" & Replace(txtSatisfiedDate.Text, "'", "''") & "'"
            End If
            If txtSatisfiedDate.Text = "" Then
                p_strSQL = p_strSQL & ", SATISFIEDDate = NULL"
            End If

            p_strSQL = p_strSQL & ", ActiveDebtorExam = " & chkActiveDebtorExam.Checked
            p_strSQL = p_strSQL & ", PossDebtorExam = " & chkPossDebtorExam.Checked
            p_strSQL = p_strSQL & ", Active_Execution = " & chkActiveExecution.Checked
            p_strSQL = p_strSQL & ", ActivePayments = " & chkActivePayments.Checked
            p_strSQL = p_strSQL & ", MARKED = " & chkMarked.Checked
            p_strSQL = p_strSQL & ", UserDefined1 = " & rdoUserDefined1.Checked
            p_strSQL = p_strSQL & ", UserDefined2 = " & rdoUserDefined2.Checked
            p_strSQL = p_strSQL & ", UserDefined3 = " & rdoUserDefined3.Checked
            p_strSQL = p_strSQL & ", Assigned = " & rdoAssigned.Checked
            p_strSQL = p_strSQL & ", Collection = " & rdoCollection.Checked
            p_strSQL = p_strSQL & ", Satisfied = " & rdoSatisfied.Checked
            p_strSQL = p_strSQL & ", Closed = " & rdoClosed.Checked
            p_strSQL = p_strSQL & ", ContractsOut = " & rdoContractsOut.Checked
            p_strSQL = p_strSQL & ", Judgment = " & rdoJudgment.Checked
            p_strSQL = p_strSQL & ", PendingBK = " & rdoPendingBK.Checked
            p_strSQL = p_strSQL & ", PendingJudgment = " & rdoPendingJudgment.Checked

            p_strSQL = p_strSQL & ", Purged = " & rdoPurged.Checked

            ' The OnlineID condition is kept separately in p_strSQL2. The marked database always
            ' gets it, while for p_shoDataBase 1 the main statement runs without it.
            p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
            p_strSQL2 = " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ";"
            If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                GetConnectionM()
            End If
            ' The marked-database write gets up to three attempts, with a pause and a DoEvents
            ' call before each retry. If all three fail, only a message is shown and the save goes
            ' on to the main database.
            Try
                m_commandM.CommandText = p_strSQL & p_strSQL2
                m_commandM.ExecuteNonQuery()
            Catch ex As Exception
                Try
                    ' A Short times 2.5 gives a Double, which is converted to the integer that
                    ' Sleep takes; a p_shoTimer of 300 waits 750 milliseconds.
                    System.Threading.Thread.Sleep(p_shoTimer * 2.5)
                    System.Windows.Forms.Application.DoEvents()
                    If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                        GetConnectionM()
                    End If
                    m_commandM.CommandText = p_strSQL & p_strSQL2
                    m_commandM.ExecuteNonQuery()
                Catch ex2 As Exception
                    Try
                        System.Threading.Thread.Sleep(p_shoTimer * 2.5)
                        System.Windows.Forms.Application.DoEvents()
                        If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                            GetConnectionM()
                        End If
                        m_commandM.CommandText = p_strSQL & p_strSQL2
                        m_commandM.ExecuteNonQuery()
                    Catch ex3 As Exception
                        MsgBox("Unable to save to the marked temporary database.")
                    End Try
                End Try
            End Try

            ' For online databases the filtered statement is placed in m_strSQL and OnlineSQL is
            ' called. Whatever m_strSQL holds afterward is the text run below.
            If p_shoDataBase > 1 Then
                p_strSQL = p_strSQL & p_strSQL2
                m_strSQL = p_strSQL
                OnlineSQL()
                p_strSQL = m_strSQL
            End If

            ' The main write retries any exception, with no test of the message. It waits
            ' p_shoTimer * 2 and then p_shoTimer * 3 milliseconds, with DoEvents before and after
            ' each wait, before it gives up.
            Select Case p_shoDataBase
                Case 1
                    ' For p_shoDataBase 1 the statement ends after the AccountNumber condition,
                    ' because p_strSQL2 was never appended to it.
                    p_strSQL = p_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    Try
                        m_command.CommandText = p_strSQL
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_command.CommandText = p_strSQL
                            m_command.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_command.CommandText = p_strSQL
                                m_command.ExecuteNonQuery()
                            Catch ex3 As Exception
                                ' Only the two company IDs tested here are shown the full
                                ' exception text, stack trace and SQL. Everyone else gets the
                                ' short message. Either way the save stops.
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                    ' The backup copy on m_Connection1 follows the same three-attempt rule. It
                    ' runs only after the primary write has already succeeded.
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = p_strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex4 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 2)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_command1.CommandText = p_strSQL
                                m_command1.ExecuteNonQuery()
                            Catch ex5 As Exception
                                System.Windows.Forms.Application.DoEvents()
                                System.Threading.Thread.Sleep(p_shoTimer * 3)
                                System.Windows.Forms.Application.DoEvents()
                                Try
                                    m_command1.CommandText = p_strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex6 As Exception
                                    If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex6.Message & "   " & ex6.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Else
                                        MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex6.Message, vbCritical)
                                    End If
                                    Exit Sub
                                End Try
                            End Try
                        End Try
                    End If
                ' Cases 2 to 5 run the OnlineSQL result on their own connection, with the same
                ' retry timings and messages and without a backup mirror.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    Try
                        m_commandDB2.CommandText = p_strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB2.CommandText = p_strSQL
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB2.CommandText = p_strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = p_strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB3.CommandText = p_strSQL
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB3.CommandText = p_strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = p_strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB4.CommandText = p_strSQL
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB4.CommandText = p_strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = p_strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB5.CommandText = p_strSQL
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB5.CommandText = p_strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
            End Select
            ' The check reads CaseNumber back for the same account. For the online databases the
            ' OnlineID condition brings its own semicolon; for 1, the Case below adds one.
            p_strSQL = "SELECT CaseNumber FROM Judgment"
            p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
            If p_shoDataBase > 1 Then
                p_strSQL = p_strSQL & " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ";"
            End If
            ' The read goes to the database the UPDATE targeted, not to the marked database, whose
            ' write is not checked.
            Select Case p_shoDataBase
                Case 1
                    p_strSQL = p_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB5)
            End Select
            ' m_recSelectA is shared between the three checks, so it is cleared before each Fill.
            m_recSelectA.Clear()
            m_daDataAdapterA.Fill(m_recSelectA)
            ' If no row comes back, or the stored CaseNumber differs after trimming and
            ' uppercasing, p_shoDidWork stays 0. A stored "ab-12 " matches a typed "AB-12".
            If m_recSelectA.Rows.Count > 0 Then
                p_strCaseNumber = Trim$(m_recSelectA.Rows(0)("casenumber").ToString)
                If UCase$(Trim$(p_strCaseNumber)) = UCase$(Trim$(txtCaseNumber.Text)) Then
                    p_shoDidWork = 1
                End If
            End If
            ' A failed check closes every connection through CloseConnections and then waits
            ' p_shoTimer * 2 milliseconds. On the next attempt, the Closed checks reopen whatever
            ' is needed.
            If p_shoDidWork = 0 Then
                CloseConnections()
                System.Threading.Thread.Sleep(p_shoTimer * 2)
            End If
        Loop Until p_shoDidWork = 1 Or p_intC > 3

        ' After four failed attempts the save stops here. The later batches, the notes log and the
        ' letter reset never run. Three company IDs get the "did not take" text; everyone else
        ' gets the critical message.
        If p_shoDidWork = 0 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Or p_strCompanyID = p_strEltatorID Then
                MsgBox("The update did not take")
            Else
                MsgBox("Account Screen - Unable to save the account record.", vbCritical)
            End If
            Exit Sub
        End If

        ' A p_intC above 1 means the check passed only on a retry. The attempt count is reported
        ' only to the listed company IDs.
        If p_intC > 1 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Or p_strCompanyID = p_strEltatorID Then
                MsgBox("There were " & p_intC & " tries to update the account record")
            End If
        End If

        ' The original-status letter follows from the chosen status. Judgment, Pending Judgment
        ' and Contracts Out give J; Collection gives C; Solicitation clears it; a user-defined
        ' status gives C when its type flag is 1 and J otherwise. Assigned, Satisfied, Closed,
        ' Pending Bankruptcy and Purged leave the box as it was. It must be set before the second
        ' batch, which writes it.
        If rdoJudgment.Checked = True Then
            txtOriginalAccountStatus.Text = "J"
        End If
        If rdoCollection.Checked = True Then
            txtOriginalAccountStatus.Text = "C"
        End If
        If rdoSolicitation.Checked = True Then
            txtOriginalAccountStatus.Text = ""
        End If
        If rdoPendingJudgment.Checked = True Then
            txtOriginalAccountStatus.Text = "J"
        End If
        If rdoContractsOut.Checked = True Then
            txtOriginalAccountStatus.Text = "J"
        End If
        ' If more than one of these tests were true, the last one run would decide the letter.
        If rdoUserDefined1.Checked = True Then
            If m_shoUserDefinedType1 = 1 Then
                txtOriginalAccountStatus.Text = "C"
            Else
                txtOriginalAccountStatus.Text = "J"
            End If
        End If
        If rdoUserDefined2.Checked = True Then
            If m_shoUserDefinedType2 = 1 Then
                txtOriginalAccountStatus.Text = "C"
            Else
                txtOriginalAccountStatus.Text = "J"
            End If
        End If
        If rdoUserDefined3.Checked = True Then
            If m_shoUserDefinedType3 = 1 Then
                txtOriginalAccountStatus.Text = "C"
            Else
                txtOriginalAccountStatus.Text = "J"
            End If
        End If
        p_shoDidWork = 0
        p_intC = 0

        ' The second batch carries the status, creditors, percentages, attorney, payments and
        ' pool. It uses the same write, check and retry cycle as the first.
        Do
            p_intC = p_intC + 1
            p_strSQL = "UPDATE judgment SET"
            p_strSQL = p_strSQL & " CaseNumber = '" & Replace(txtCaseNumber.Text, "'", "''") & "'"
            ' Solicitation is always written as a Boolean. AccountType and AccountStatus are added
            ' only by the branch whose status is chosen, so with none chosen neither column
            ' changes.
            p_strSQL = p_strSQL & ", Solicitation = " & rdoSolicitation.Checked
            If rdoSolicitation.Checked = True Then
                p_strSQL = p_strSQL & ", AccountType = 'Solicitation'"
                p_strSQL = p_strSQL & ", AccountStatus = 'InActive'"
            End If
            If rdoAssigned.Checked = True Then
                p_strSQL = p_strSQL & ", AccountType = 'Assigned'"
                p_strSQL = p_strSQL & ", AccountStatus = 'InActive'"
            End If
            If rdoCollection.Checked = True Then
                p_strSQL = p_strSQL & ", AccountType = 'Collection'"
                p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
            End If
            If rdoSatisfied.Checked = True Then
                p_strSQL = p_strSQL & ", AccountType = 'Satisfied'"
                p_strSQL = p_strSQL & ", AccountStatus = 'InActive'"
            End If
            If rdoClosed.Checked = True Then
                p_strSQL = p_strSQL & ", AccountType = 'Closed'"
                p_strSQL = p_strSQL & ", AccountStatus = 'InActive'"
            End If
            If rdoJudgment.Checked = True Then
                p_strSQL = p_strSQL & ", AccountType = 'Judgment'"
                p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
            End If
            If rdoPendingBK.Checked = True Then
                p_strSQL = p_strSQL & ", AccountType = 'Pending Bankruptcy'"
                p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
            End If
            If rdoPendingJudgment.Checked = True Then
                p_strSQL = p_strSQL & ", AccountType = 'Pending Judgment'"
                p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
            End If
            If rdoContractsOut.Checked = True Then
                p_strSQL = p_strSQL & ", AccountType = 'Contracts Out'"
                p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
            End If
            ' For a user-defined status, m_shoAccountType chooses the type: 0 gives Judgment, 1
            ' gives Collection and 3 gives Solicitation. Any other value, such as 2, adds no
            ' AccountType or AccountStatus, so the stored values remain.
            If rdoUserDefined1.Checked = True Then
                If m_shoAccountType = 0 Then
                    p_strSQL = p_strSQL & ", AccountType = 'Judgment'"
                    p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
                End If
                If m_shoAccountType = 1 Then
                    p_strSQL = p_strSQL & ", AccountType = 'Collection'"
                    p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
                End If
                If m_shoAccountType = 3 Then
                    p_strSQL = p_strSQL & ", AccountType = 'Solicitation'"
                    p_strSQL = p_strSQL & ", AccountStatus = 'InActive'"
                End If
            End If
            If rdoUserDefined2.Checked = True Then
                If m_shoAccountType = 0 Then
                    p_strSQL = p_strSQL & ", AccountType = 'Judgment'"
                    p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
                End If
                If m_shoAccountType = 1 Then
                    p_strSQL = p_strSQL & ", AccountType = 'Collection'"
                    p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
                End If
                If m_shoAccountType = 3 Then
                    p_strSQL = p_strSQL & ", AccountType = 'Solicitation'"
                    p_strSQL = p_strSQL & ", AccountStatus = 'InActive'"
                End If
            End If
            If rdoUserDefined3.Checked = True Then
                If m_shoAccountType = 0 Then
                    p_strSQL = p_strSQL & ", AccountType = 'Judgment'"
                    p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
                End If
                If m_shoAccountType = 1 Then
                    p_strSQL = p_strSQL & ", AccountType = 'Collection'"
                    p_strSQL = p_strSQL & ", AccountStatus = 'Active'"
                End If
                If m_shoAccountType = 3 Then
                    p_strSQL = p_strSQL & ", AccountType = 'Solicitation'"
                    p_strSQL = p_strSQL & ", AccountStatus = 'InActive'"
                End If
            End If
            p_strSQL = p_strSQL & ", CreditorsIDName = '" & p_strCreditorsIDName1 & "'"
            p_strSQL = p_strSQL & ", CreditorsIDName2 = '" & p_strCreditorsIDName2 & "'"
            p_strSQL = p_strSQL & ", CreditorID = '" & Replace(txtJudgmentCreditor1ID.Text, "'", "''") & "'"
            ' CreditorID2 takes p_strCreditorID2, which may hold the fixed substitute ID set near
            ' the top instead of the text box value.
            p_strSQL = p_strSQL & ", CreditorID2 = '" & Replace(p_strCreditorID2, "'", "''") & "'"
            p_strSQL = p_strSQL & ", JC_FEE = '" & Replace(txtJC_Fee.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", My_FEE = '" & Replace(txtMy_Fee.Text, "'", "''") & "'"

            ' The percentages are saved as typed text. They include any override applied to the C2
            ' boxes above.
            p_strSQL = p_strSQL & ", PercentPrincipal = '" & Replace(txtPrincipalPerC1.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PercentPrincipal2 = '" & Replace(txtPrincipalPerC2.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PercentCreditorFees = '" & Replace(txtOJCFeesPerC1.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PercentCreditorFees2 = '" & Replace(txtOJCFeesPerC2.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PercentCourtCosts = '" & Replace(txtCostsPerC1.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PercentCourtCosts2 = '" & Replace(txtCostsPerC2.Text, "'", "''") & "'"

            p_strSQL = p_strSQL & ", attorney = '" & p_strAttorney & "'"
            p_strSQL = p_strSQL & ", attorneyaddress = '" & p_strAttorneyAddress & "'"
            p_strSQL = p_strSQL & ", attorneyphone = '" & p_strAttorneyPhone & "'"
            ' The maximum payments use the decimals parsed earlier, so a blank box is saved as
            ' 0.00.
            p_strSQL = p_strSQL & ", MaxPayment = '" & p_decMaxPayC1 & "'"
            p_strSQL = p_strSQL & ", MaxPayment2 = '" & p_decMaxPayC2 & "'"
            p_strSQL = p_strSQL & ", CollectionType = '" & Replace(cboCollectionType.Text, "'", "''") & "'"
            ' WhoAssigned comes from the label, which is the same value used above to fill empty
            ' review assignees.
            p_strSQL = p_strSQL & ", WhoAssigned = '" & Replace(lblWhoAssigned.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", AccountValue = '" & p_decAccountValue & "'"
            p_strSQL = p_strSQL & ", OriginalAccountStatus = '" & Replace(txtOriginalAccountStatus.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", Settlement = '" & Replace(txtSettlement.Text, "'", "''") & "'"

            '+++++++++++++++++++++++From Update Others++++++++++++++++++
            p_strSQL = p_strSQL & ", WhoOpened = " & Chr(39) & Chr(39)
            p_strSQL = p_strSQL & ", OtherStatus = '" & Replace(cboAccountStatus.Text, "'", "''") & "'"
            ' DebtPool comes from the form field m_strDebtPool rather than from a control.
            p_strSQL = p_strSQL & ", DebtPool = '" & Replace(m_strDebtPool, "'", "''") & "'"

            p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
            p_strSQL2 = " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ";"
            If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                GetConnectionM()
            End If
            ' In this batch the marked-database write gets a single attempt. A failure shows a
            ' message and the main write goes ahead.
            Try
                m_commandM.CommandText = p_strSQL & p_strSQL2
                m_commandM.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Unable to save to the marked temporary database.")
            End Try

            ' The statement is handed to OnlineSQL through m_strSQL in the same way as in the
            ' first batch.
            If p_shoDataBase > 1 Then
                p_strSQL = p_strSQL & p_strSQL2
                m_strSQL = p_strSQL
                OnlineSQL()
                p_strSQL = m_strSQL
            End If

            ' The main write for the second batch has the same retry timings, backup mirror and
            ' company-dependent messages as the first.
            Select Case p_shoDataBase
                Case 1
                    p_strSQL = p_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    Try
                        m_command.CommandText = p_strSQL
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_command.CommandText = p_strSQL
                            m_command.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_command.CommandText = p_strSQL
                                m_command.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = p_strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex4 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 2)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_command1.CommandText = p_strSQL
                                m_command1.ExecuteNonQuery()
                            Catch ex5 As Exception
                                System.Windows.Forms.Application.DoEvents()
                                System.Threading.Thread.Sleep(p_shoTimer * 3)
                                System.Windows.Forms.Application.DoEvents()
                                Try
                                    m_command1.CommandText = p_strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex6 As Exception
                                    If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex6.Message & "   " & ex6.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Else
                                        MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex6.Message, vbCritical)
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
                    Try
                        m_commandDB2.CommandText = p_strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB2.CommandText = p_strSQL
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB2.CommandText = p_strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = p_strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB3.CommandText = p_strSQL
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB3.CommandText = p_strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = p_strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB4.CommandText = p_strSQL
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB4.CommandText = p_strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = p_strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB5.CommandText = p_strSQL
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB5.CommandText = p_strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
            End Select
            ' The check for the second batch is identical to the first. Success again depends only
            ' on CaseNumber reading back as typed.
            p_strSQL = "SELECT CaseNumber FROM Judgment"
            p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
            If p_shoDataBase > 1 Then
                p_strSQL = p_strSQL & " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ";"
            End If
            Select Case p_shoDataBase
                Case 1
                    p_strSQL = p_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB5)
            End Select
            m_recSelectA.Clear()
            m_daDataAdapterA.Fill(m_recSelectA)
            If m_recSelectA.Rows.Count > 0 Then
                p_strCaseNumber = Trim$(m_recSelectA.Rows(0)("casenumber").ToString)
                If UCase$(Trim$(p_strCaseNumber)) = UCase$(Trim$(txtCaseNumber.Text)) Then
                    p_shoDidWork = 1
                End If
            End If
            If p_shoDidWork = 0 Then
                CloseConnections()
                System.Threading.Thread.Sleep(p_shoTimer * 2)
            End If
        Loop Until p_shoDidWork = 1 Or p_intC > 3

        ' A failure after four attempts stops the save before the review batch, with the first
        ' batch already stored.
        If p_shoDidWork = 0 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Or p_strCompanyID = p_strEltatorID Then
                MsgBox("The update did not take")
            Else
                MsgBox("Account Screen - Unable to save the account record.", vbCritical)
            End If
            Exit Sub
        End If

        If p_intC > 1 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Or p_strCompanyID = p_strEltatorID Then
                MsgBox("There were " & p_intC & " tries to update the account record")
            End If
        End If

        ' The third batch carries the ten review slots: dates, assignees, descriptions and
        ' promise-to-pay amounts. It is checked in the same way.
        p_shoDidWork = 0
        p_intC = 0
        Do
            p_intC = p_intC + 1

            p_strSQL = "UPDATE judgment SET"
            p_strSQL = p_strSQL & " CaseNumber = '" & Replace(txtCaseNumber.Text, "'", "''") & "'"

            ' Review dates are saved as quoted text, so a cleared slot stores an empty string
            ' rather than NULL. This differs from the optional dates in the first batch.
            p_strSQL = p_strSQL & ", ReviewDate1 = '" & Replace(txtReviewDate1.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewDate2 = '" & Replace(txtReviewDate2.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewDate3 = '" & Replace(txtReviewDate3.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewDate4 = '" & Replace(txtReviewDate4.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewDate5 = '" & Replace(txtReviewDate5.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewDate6 = '" & Replace(txtReviewDate6.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewDate7 = '" & Replace(txtReviewDate7.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewDate8 = '" & Replace(txtReviewDate8.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewDate9 = '" & Replace(txtReviewDate9.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewDate10 = '" & Replace(txtReviewDate10.Text, "'", "''") & "'"

            p_strSQL = p_strSQL & ", ReviewAssigned1 = '" & Replace(cboReviewAssigned1.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewAssigned2 = '" & Replace(cboReviewAssigned2.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewAssigned3 = '" & Replace(cboReviewAssigned3.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewAssigned4 = '" & Replace(cboReviewAssigned4.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewAssigned5 = '" & Replace(cboReviewAssigned5.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewAssigned6 = '" & Replace(cboReviewAssigned6.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewAssigned7 = '" & Replace(cboReviewAssigned7.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewAssigned8 = '" & Replace(cboReviewAssigned8.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewAssigned9 = '" & Replace(cboReviewAssigned9.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", ReviewAssigned10 = '" & Replace(cboReviewAssigned10.Text, "'", "''") & "'"

            ' The descriptions use the escaped values built earlier, with quotes doubled and
            ' opening braces removed.
            p_strSQL = p_strSQL & ", ReviewDescription1 = '" & p_strReviewDescription1 & "'"
            p_strSQL = p_strSQL & ", ReviewDescription2 = '" & p_strReviewDescription2 & "'"
            p_strSQL = p_strSQL & ", ReviewDescription3 = '" & p_strReviewDescription3 & "'"
            p_strSQL = p_strSQL & ", ReviewDescription4 = '" & p_strReviewDescription4 & "'"
            p_strSQL = p_strSQL & ", ReviewDescription5 = '" & p_strReviewDescription5 & "'"
            p_strSQL = p_strSQL & ", ReviewDescription6 = '" & p_strReviewDescription6 & "'"
            p_strSQL = p_strSQL & ", ReviewDescription7 = '" & p_strReviewDescription7 & "'"
            p_strSQL = p_strSQL & ", ReviewDescription8 = '" & p_strReviewDescription8 & "'"
            p_strSQL = p_strSQL & ", ReviewDescription9 = '" & p_strReviewDescription9 & "'"
            p_strSQL = p_strSQL & ", ReviewDescription10 = '" & p_strReviewDescription10 & "'"
            ' Promise-to-pay amounts are saved as typed, without a Decimal conversion, so a blank
            ' stays blank.
            p_strSQL = p_strSQL & ", PTPAmount1 = '" & Replace(txtPTPAmount1.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PTPAmount2 = '" & Replace(txtPTPAmount2.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PTPAmount3 = '" & Replace(txtPTPAmount3.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PTPAmount4 = '" & Replace(txtPTPAmount4.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PTPAmount5 = '" & Replace(txtPTPAmount5.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PTPAmount6 = '" & Replace(txtPTPAmount6.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PTPAmount7 = '" & Replace(txtPTPAmount7.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PTPAmount8 = '" & Replace(txtPTPAmount8.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PTPAmount9 = '" & Replace(txtPTPAmount9.Text, "'", "''") & "'"
            p_strSQL = p_strSQL & ", PTPAmount10 = '" & Replace(txtPTPAmount10.Text, "'", "''") & "'"

            p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
            p_strSQL2 = " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ";"
            If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
                GetConnectionM()
            End If
            ' The marked database gets a single attempt, as in the second batch.
            Try
                m_commandM.CommandText = p_strSQL & p_strSQL2
                m_commandM.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("Unable to save to the marked temporary database.")
            End Try

            If p_shoDataBase > 1 Then
                p_strSQL = p_strSQL & p_strSQL2
                m_strSQL = p_strSQL
                OnlineSQL()
                p_strSQL = m_strSQL
            End If

            ' The main write for the third batch follows the same pattern and timings as the first
            ' two.
            Select Case p_shoDataBase
                Case 1
                    p_strSQL = p_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    Try
                        m_command.CommandText = p_strSQL
                        m_command.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_command.CommandText = p_strSQL
                            m_command.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_command.CommandText = p_strSQL
                                m_command.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = p_strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex4 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 2)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_command1.CommandText = p_strSQL
                                m_command1.ExecuteNonQuery()
                            Catch ex5 As Exception
                                System.Windows.Forms.Application.DoEvents()
                                System.Threading.Thread.Sleep(p_shoTimer * 3)
                                System.Windows.Forms.Application.DoEvents()
                                Try
                                    m_command1.CommandText = p_strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex6 As Exception
                                    If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                        MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex6.Message & "   " & ex6.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Else
                                        MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex6.Message, vbCritical)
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
                    Try
                        m_commandDB2.CommandText = p_strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB2.CommandText = p_strSQL
                            m_commandDB2.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB2.CommandText = p_strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = p_strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB3.CommandText = p_strSQL
                            m_commandDB3.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB3.CommandText = p_strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = p_strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB4.CommandText = p_strSQL
                            m_commandDB4.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB4.CommandText = p_strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = p_strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(p_shoTimer * 2)
                        System.Windows.Forms.Application.DoEvents()
                        Try
                            m_commandDB5.CommandText = p_strSQL
                            m_commandDB5.ExecuteNonQuery()
                        Catch ex2 As Exception
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(p_shoTimer * 3)
                            System.Windows.Forms.Application.DoEvents()
                            Try
                                m_commandDB5.CommandText = p_strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex3 As Exception
                                If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex3.Message & "   " & ex3.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Else
                                    MsgBox("RecoveryPro - Account Screen - Unable to save the account record.     " & ex3.Message, vbCritical)
                                End If
                                Exit Sub
                            End Try
                        End Try
                    End Try
            End Select


            ' This is the check for the review batch; the connection is chosen the same way as
            ' above.
            p_strSQL = "SELECT CaseNumber FROM Judgment"
            p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
            If p_shoDataBase > 1 Then
                p_strSQL = p_strSQL & " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ";"
            End If
            Select Case p_shoDataBase
                Case 1
                    p_strSQL = p_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_Connection)
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB2)
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB3)
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB4)
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    m_daDataAdapterA = New OleDb.OleDbDataAdapter(p_strSQL, m_ConnectionDB5)
            End Select
            m_recSelectA.Clear()
            m_daDataAdapterA.Fill(m_recSelectA)
            If m_recSelectA.Rows.Count > 0 Then
                p_strCaseNumber = Trim$(m_recSelectA.Rows(0)("casenumber").ToString)
                If UCase$(Trim$(p_strCaseNumber)) = UCase$(Trim$(txtCaseNumber.Text)) Then
                    p_shoDidWork = 1
                End If
            End If
            If p_shoDidWork = 0 Then
                CloseConnections()
                System.Threading.Thread.Sleep(p_shoTimer * 2)
            End If
        Loop Until p_shoDidWork = 1 Or p_intC > 3

        ' A failure here leaves the first two batches saved but not the review fields.
        If p_shoDidWork = 0 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Or p_strCompanyID = p_strEltatorID Then
                MsgBox("The update did not take")
            Else
                MsgBox("Account Screen - Unable to save the account record.", vbCritical)
            End If
            Exit Sub
        End If

        If p_intC > 1 Then
            If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Or p_strCompanyID = p_strEltatorID Then
                MsgBox("There were " & p_intC & " tries to update the account record")
            End If
        End If

        ' A history note is logged only when the trimmed memo differs from m_strAccountNotes. A
        ' save that changed only other fields adds no note.
        p_strAccountNotes = Trim$(txtMemo.Text)
        If m_strAccountNotes <> p_strAccountNotes Then
            p_strThisForm = Trim$(txtMemo.Text)
            p_strOriginalNotes = Trim$(p_strThisForm)
            ' The whole memo, including the old text below the new note, is escaped by doubling
            ' single quotes and stored as the note text.
            If InStr(p_strThisForm, Chr(39)) > 0 Then
                p_strValue = ""
                For p_intA = 1 To Len(p_strThisForm)
                    p_strNewNotes = Mid(p_strThisForm, p_intA, 1)
                    If p_strNewNotes = Chr(39) Then
                        p_strValue = p_strValue & Chr(39)
                    End If
                    p_strValue = p_strValue & p_strNewNotes
                Next
                p_strOriginalNotes = p_strValue
            End If
            ' An online database without internet stops here, after all three batches are saved
            ' but before the note is logged.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            p_strSQL = "INSERT INTO HistoryA (AccountNumber, NotesDate, NotesID, Notes,"
            p_strSQL = p_strSQL & " HistoryType, OnlineID"
            p_strSQL = p_strSQL & ") VALUES ("
            p_strSQL = p_strSQL & Chr(39) & m_strAccountNumber & Chr(39)
            ' NotesDate takes the local Now() as current-culture text, not the UTC instant used
            ' for the archive. HistoryType is the text 1.
            p_strSQL = p_strSQL & ", " & Chr(39) & CStr(Now()) & Chr(39)
            p_strSQL = p_strSQL & ", " & Chr(39) & m_strUserID & Chr(39)
            p_strSQL = p_strSQL & ", " & Chr(39) & p_strOriginalNotes & Chr(39)
            p_strSQL = p_strSQL & ", " & Chr(39) & "1" & Chr(39)
            ' OnlineID is included in the insert for every database, including 1.
            p_strSQL = p_strSQL & ", " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ");"
            Select Case p_shoDataBase
                Case 1
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' For database 1 the primary insert runs outside any Try, so an exception here
                    ' goes up to the caller. Only the backup copy uses the message-filtered single
                    ' retry.
                    m_command.CommandText = p_strSQL
                    m_command.ExecuteNonQuery()
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = p_strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.CommandText = p_strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    End If
                ' Cases 2 to 5 apply the one-retry rule for the three transient messages.
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    Try
                        m_commandDB2.CommandText = p_strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.CommandText = p_strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = p_strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.CommandText = p_strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = p_strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.CommandText = p_strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = p_strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.CommandText = p_strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select
        End If
        ' Choosing Pending Bankruptcy, Assigned, Satisfied, Closed or Purged clears the letter
        ' schedule and removes the queued letters. Any other status leaves both untouched.
        If rdoPendingBK.Checked = True Or rdoAssigned.Checked = True Or rdoSatisfied.Checked = True _
                Or rdoClosed.Checked = True Or rdoPurged.Checked = True Then
            ' The offline check is repeated here; by this point the note may already be logged.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            ' All twelve letter print and due dates, the twelve payroll print and due dates,
            ' LastDueDate and LetterReviewDate become empty strings. All letter, payroll and
            ' Neither flags become False.
            p_strSQL = "UPDATE DebtorLetters SET"
            p_strSQL = p_strSQL & " ToPrintDateLetter1 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter2 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter3 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter4 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter5 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter6 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter7 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter8 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter9 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter10 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter11 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " ToPrintDateLetter12 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter1 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter2 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter3 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter4 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter5 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter6 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter7 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter8 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter9 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter10 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter11 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " DueDateLetter12 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " Letter1 = False,"
            p_strSQL = p_strSQL & " Letter2 = False,"
            p_strSQL = p_strSQL & " Letter3 = False,"
            p_strSQL = p_strSQL & " Letter4 = False,"
            p_strSQL = p_strSQL & " Letter5 = False,"
            p_strSQL = p_strSQL & " Letter6 = False,"
            p_strSQL = p_strSQL & " Letter7 = False,"
            p_strSQL = p_strSQL & " Letter8 = False,"
            p_strSQL = p_strSQL & " Letter9 = False,"
            p_strSQL = p_strSQL & " Letter10 = False,"
            p_strSQL = p_strSQL & " Letter11 = False,"
            p_strSQL = p_strSQL & " Letter12 = False,"
            p_strSQL = p_strSQL & " PayrollPrint1 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint2 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint3 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint4 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint5 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint6 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint7 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint8 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint9 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint10 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint11 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollPrint12 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue1 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue2 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue3 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue4 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue5 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue6 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue7 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue8 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue9 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue10 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue11 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " PayrollDue12 = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " Payroll1 = False,"
            p_strSQL = p_strSQL & " Payroll2 = False,"
            p_strSQL = p_strSQL & " Payroll3 = False,"
            p_strSQL = p_strSQL & " Payroll4 = False,"
            p_strSQL = p_strSQL & " Payroll5 = False,"
            p_strSQL = p_strSQL & " Payroll6 = False,"
            p_strSQL = p_strSQL & " Payroll7 = False,"
            p_strSQL = p_strSQL & " Payroll8 = False,"
            p_strSQL = p_strSQL & " Payroll9 = False,"
            p_strSQL = p_strSQL & " Payroll10 = False,"
            p_strSQL = p_strSQL & " Payroll11 = False,"
            p_strSQL = p_strSQL & " Payroll12 = False,"
            p_strSQL = p_strSQL & " LastDueDate = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " LetterReviewDate = " & Chr(39) & Chr(39) & ","
            p_strSQL = p_strSQL & " Neither = False"
            p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
            ' Only the online databases get the OnlineID condition and the OnlineSQL hand-off. For
            ' 1 the UPDATE matches on AccountNumber alone.
            If p_shoDataBase > 1 Then
                p_strSQL = p_strSQL & " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ";"
                m_strSQL = p_strSQL
                OnlineSQL()
                p_strSQL = m_strSQL
            End If
            Select Case p_shoDataBase
                Case 1
                    p_strSQL = p_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    ' The primary write for database 1 runs outside any Try, as with the history
                    ' insert. Only the backup copy retries.
                    m_command.CommandText = p_strSQL
                    m_command.ExecuteNonQuery()
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = p_strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.CommandText = p_strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    End If
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    Try
                        m_commandDB2.CommandText = p_strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.CommandText = p_strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = p_strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.CommandText = p_strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = p_strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.CommandText = p_strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = p_strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.CommandText = p_strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select

            ' The offline check is repeated before the delete. If it stops here, the letter reset
            ' above has already been written.
            If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
                Panel8.Visible = False
                Exit Sub
            End If
            ' Every LetterTable row for the account is removed, narrowed by OnlineID for the
            ' online databases.
            p_strSQL = "DELETE FROM LetterTable"
            p_strSQL = p_strSQL & " WHERE AccountNumber = " & Chr(39) & m_strAccountNumber & Chr(39)
            If p_shoDataBase > 1 Then
                p_strSQL = p_strSQL & " AND OnlineID = " & Chr(39) & p_strOnlineID(p_shoDataBase) & Chr(39) & ";"
            End If
            Select Case p_shoDataBase
                Case 1
                    ' For database 1 the terminating semicolon is added here, because no OnlineID
                    ' condition was appended.
                    p_strSQL = p_strSQL & ";"
                    If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
                        GetConnection()
                    End If
                    m_command.CommandText = p_strSQL
                    m_command.ExecuteNonQuery()
                    If p_shoUseBK = 1 Then
                        If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
                            GetConnection1()
                        End If
                        Try
                            m_command1.CommandText = p_strSQL
                            m_command1.ExecuteNonQuery()
                        Catch ex As Exception
                            If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                                System.Threading.Thread.Sleep(p_shoTimer * 7)
                                Try
                                    m_command1.CommandText = p_strSQL
                                    m_command1.ExecuteNonQuery()
                                Catch ex2 As Exception
                                    MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                    Exit Sub
                                End Try
                            Else
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End If
                        End Try
                    End If
                Case 2
                    If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
                        GetConnectionDB2()
                    End If
                    Try
                        m_commandDB2.CommandText = p_strSQL
                        m_commandDB2.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB2.CommandText = p_strSQL
                                m_commandDB2.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 3
                    If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
                        GetConnectionDB3()
                    End If
                    Try
                        m_commandDB3.CommandText = p_strSQL
                        m_commandDB3.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB3.CommandText = p_strSQL
                                m_commandDB3.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 4
                    If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
                        GetConnectionDB4()
                    End If
                    Try
                        m_commandDB4.CommandText = p_strSQL
                        m_commandDB4.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB4.CommandText = p_strSQL
                                m_commandDB4.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
                Case 5
                    If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
                        GetConnectionDB5()
                    End If
                    Try
                        m_commandDB5.CommandText = p_strSQL
                        m_commandDB5.ExecuteNonQuery()
                    Catch ex As Exception
                        If InStr(UCase$(ex.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase$(ex.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase$(ex.Message), "TIMEOUT EXPIRED") > 0 Then
                            System.Threading.Thread.Sleep(p_shoTimer * 7)
                            Try
                                m_commandDB5.CommandText = p_strSQL
                                m_commandDB5.ExecuteNonQuery()
                            Catch ex2 As Exception
                                MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex2.Message & "   " & ex2.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                                Exit Sub
                            End Try
                        Else
                            MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & ex.Message & "   " & ex.StackTrace & "     strSQL = " & p_strSQL & "     Please contact support at support@helpdesk.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", vbCritical)
                            Exit Sub
                        End If
                    End Try
            End Select
        End If

        ' m_shoJudgmentChanged is cleared only here, after every step has succeeded. Any early
        ' exit above leaves it with the value it had, together with the wait cursor.
        m_shoJudgmentChanged = 0
        Cursor.Current = Cursors.Default
    End Sub

End Class
