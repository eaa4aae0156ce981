Imports System.Data.OleDb

Partial Public Class frmRPAccount
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Saves every part of the open account in a fixed order. It first turns the ten review rows
	''' into note lines and applies the row, letter and garnishment deletions, then derives the
	''' changed flags. Next it calls the per-section Check/Save routines, reads debtor activity and
	''' writes the last-worked date. It runs the payment, expense and letter steps, rebuilds the
	''' DebtorIndex and Debtors copies through m_ConnectionM when the account is marked, and writes
	''' sync markers. Any early Exit Sub leaves every later step undone, so moving a step changes
	''' what survives a failure.
	''' </summary>
	Private Sub SaveAll()
		' Databases numbered above 1 need a live internet check before anything is written. The
		' timer is stopped around CheckInternet and restarted only after the check passes. With no
		' internet the sub returns here, with TimerInternet left disabled and nothing saved.
		If p_shoDataBase > 1 Then
			'Check to see if still have an internet connection
			TimerInternet.Enabled = False
			CheckInternet()
			If p_shoHasInternet = 0 Then
				Exit Sub
			End If
			TimerInternet.Enabled = True
		End If
		
		' The wait cursor is set again after most of the save calls further down, so it stays up
		' across the whole save.
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' sSQL is reused for every statement below; each block overwrites it before running, so
		' the text of one block never carries into the next.
		Dim sSQL As String = ""
		
		Dim sDebtorsID As String
		Dim lngCounter As Long
		' shoWhichOne picks the delete step (1) or the insert step (2) when RPSyncGarnishments
		' markers are rewritten for each garnishment.
		Dim shoWhichOne As Short
		Dim sX As String
		' shoSave1 and shoSave2 start at 0 and become 1 when creditor 1 or 2 must be saved, either
		' because it changed or because the account is marked and that creditor has a name.
		Dim shoSave1 As Short
		Dim shoSave2 As Short
		' blnMarked holds the Marked value read from a Debtors row; it is written into the UPDATE
		' text as a literal rather than as a parameter.
		Dim blnMarked As Boolean
		Dim strD_DOB As String
		Dim strD_SPOUSE_DOB As String
		' shoAlreadySaved records whether a debtor row already exists on m_ConnectionM. It is
		' captured before m_recSelectM is refilled, because the refill replaces the rows it was
		' taken from.
		Dim shoAlreadySaved As Short
		
		' The arrays are declared with upper bound 10 and indexed 1 to 10 to match the numbered
		' controls, so element 0 is never used.
		Dim strReviewDate(10) As String
		Dim strReviewDescription(10) As String
		Dim strReviewAssigned(10) As String
		Dim strPTPAmount(10) As String
		Dim strNewReviewNotes(10) As String
		
		' Each row's fields are trimmed before use, so leading or trailing spaces typed into a
		' control never reach the note text or the comparison with m_strReviewStart.
		strReviewDate(1) = Trim(txtReviewDate1.Text)
		strReviewDate(2) = Trim(txtReviewDate2.Text)
		strReviewDate(3) = Trim(txtReviewDate3.Text)
		strReviewDate(4) = Trim(txtReviewDate4.Text)
		strReviewDate(5) = Trim(txtReviewDate5.Text)
		strReviewDate(6) = Trim(txtReviewDate6.Text)
		strReviewDate(7) = Trim(txtReviewDate7.Text)
		strReviewDate(8) = Trim(txtReviewDate8.Text)
		strReviewDate(9) = Trim(txtReviewDate9.Text)
		strReviewDate(10) = Trim(txtReviewDate10.Text)
		
		' The assigned combo text is collected for all ten rows before defaults are applied in the
		' loop below.
		strReviewAssigned(1) = Trim(cboReviewAssigned1.Text)
		strReviewAssigned(2) = Trim(cboReviewAssigned2.Text)
		strReviewAssigned(3) = Trim(cboReviewAssigned3.Text)
		strReviewAssigned(4) = Trim(cboReviewAssigned4.Text)
		strReviewAssigned(5) = Trim(cboReviewAssigned5.Text)
		strReviewAssigned(6) = Trim(cboReviewAssigned6.Text)
		strReviewAssigned(7) = Trim(cboReviewAssigned7.Text)
		strReviewAssigned(8) = Trim(cboReviewAssigned8.Text)
		strReviewAssigned(9) = Trim(cboReviewAssigned9.Text)
		strReviewAssigned(10) = Trim(cboReviewAssigned10.Text)
		
		' A blank assignee takes lblWhoAssigned.Text. The blank-row test in the 10-to-1 loop
		' depends on this: an untouched row must hold that name to match the "REVIEW:   " & name
		' pattern and be skipped.
		For lngCounter = 1 To 10
			If strReviewAssigned(lngCounter) = "" Then
				strReviewAssigned(lngCounter) = lblWhoAssigned.Text
			End If
		Next lngCounter
		
		' Descriptions are trimmed like the other fields, so a description of only spaces adds
		' nothing to the note line.
		strReviewDescription(1) = Trim(txtReviewDescription1.Text)
		strReviewDescription(2) = Trim(txtReviewDescription2.Text)
		strReviewDescription(3) = Trim(txtReviewDescription3.Text)
		strReviewDescription(4) = Trim(txtReviewDescription4.Text)
		strReviewDescription(5) = Trim(txtReviewDescription5.Text)
		strReviewDescription(6) = Trim(txtReviewDescription6.Text)
		strReviewDescription(7) = Trim(txtReviewDescription7.Text)
		strReviewDescription(8) = Trim(txtReviewDescription8.Text)
		strReviewDescription(9) = Trim(txtReviewDescription9.Text)
		strReviewDescription(10) = Trim(txtReviewDescription10.Text)
		
		' PTP amounts are kept as trimmed text. They are only placed in the note line and are not
		' parsed or checked as numbers here.
		strPTPAmount(1) = Trim(txtPTPAmount1.Text)
		strPTPAmount(2) = Trim(txtPTPAmount2.Text)
		strPTPAmount(3) = Trim(txtPTPAmount3.Text)
		strPTPAmount(4) = Trim(txtPTPAmount4.Text)
		strPTPAmount(5) = Trim(txtPTPAmount5.Text)
		strPTPAmount(6) = Trim(txtPTPAmount6.Text)
		strPTPAmount(7) = Trim(txtPTPAmount7.Text)
		strPTPAmount(8) = Trim(txtPTPAmount8.Text)
		strPTPAmount(9) = Trim(txtPTPAmount9.Text)
		strPTPAmount(10) = Trim(txtPTPAmount10.Text)
		
		' Each row becomes "Review: " & date & two spaces & assignee & three spaces & description
		' & three spaces & amount. An empty row for "Ann" gives "Review:   Ann" followed by six
		' trailing spaces, the exact string the later code tests for and restores.
		For lngCounter = 1 To 10
			strNewReviewNotes(lngCounter) = "Review: " & strReviewDate(lngCounter) & "  " & strReviewAssigned(lngCounter) & "   " & strReviewDescription(lngCounter) & "   " & strPTPAmount(lngCounter)
		Next lngCounter
		'Loop thru the Review codes to see if there are any changes which will be added to the Account Note field
		If chkDeleteReview1.Checked = True Then
			' The note is built from the old values before the controls are cleared, so the
			' "Deleted: " line records what the row held. Clearing the controls and unticking the
			' box afterwards means the next save sees an empty row.
			strNewReviewNotes(1) = "Deleted: " & strNewReviewNotes(1)
			txtReviewDate1.Text = ""
			cboReviewAssigned1.Text = ""
			txtReviewDescription1.Text = ""
			txtPTPAmount1.Text = ""
			chkDeleteReview1.Checked = False
		End If
		' Rows 2 to 10 repeat the row 1 deletion. Each one prefixes its own note, clears its four
		' controls and unticks its box.
		If chkDeleteReview2.Checked = True Then
			strNewReviewNotes(2) = "Deleted: " & strNewReviewNotes(2)
			txtReviewDate2.Text = ""
			txtReviewDate2.Text = ""
			cboReviewAssigned2.Text = ""
			txtReviewDescription2.Text = ""
			txtPTPAmount2.Text = ""
			chkDeleteReview2.Checked = False
		End If
		If chkDeleteReview3.Checked = True Then
			strNewReviewNotes(3) = "Deleted: " & strNewReviewNotes(3)
			txtReviewDate3.Text = ""
			txtReviewDate3.Text = ""
			cboReviewAssigned3.Text = ""
			txtReviewDescription3.Text = ""
			txtPTPAmount3.Text = ""
			chkDeleteReview3.Checked = False
		End If
		If chkDeleteReview4.Checked = True Then
			strNewReviewNotes(4) = "Deleted: " & strNewReviewNotes(4)
			txtReviewDate4.Text = ""
			txtReviewDate4.Text = ""
			cboReviewAssigned4.Text = ""
			txtReviewDescription4.Text = ""
			txtPTPAmount4.Text = ""
			chkDeleteReview4.Checked = False
		End If
		If chkDeleteReview5.Checked = True Then
			strNewReviewNotes(5) = "Deleted: " & strNewReviewNotes(5)
			txtReviewDate5.Text = ""
			txtReviewDate5.Text = ""
			cboReviewAssigned5.Text = ""
			txtReviewDescription5.Text = ""
			txtPTPAmount5.Text = ""
			chkDeleteReview5.Checked = False
		End If
		If chkDeleteReview6.Checked = True Then
			strNewReviewNotes(6) = "Deleted: " & strNewReviewNotes(6)
			txtReviewDate6.Text = ""
			txtReviewDate6.Text = ""
			cboReviewAssigned6.Text = ""
			txtReviewDescription6.Text = ""
			txtPTPAmount6.Text = ""
			chkDeleteReview6.Checked = False
		End If
		If chkDeleteReview7.Checked = True Then
			strNewReviewNotes(7) = "Deleted: " & strNewReviewNotes(7)
			txtReviewDate7.Text = ""
			txtReviewDate7.Text = ""
			cboReviewAssigned7.Text = ""
			txtReviewDescription7.Text = ""
			txtPTPAmount7.Text = ""
			chkDeleteReview7.Checked = False
		End If
		If chkDeleteReview8.Checked = True Then
			strNewReviewNotes(8) = "Deleted: " & strNewReviewNotes(8)
			txtReviewDate8.Text = ""
			txtReviewDate8.Text = ""
			cboReviewAssigned8.Text = ""
			txtReviewDescription8.Text = ""
			txtPTPAmount8.Text = ""
			chkDeleteReview8.Checked = False
		End If
		If chkDeleteReview9.Checked = True Then
			strNewReviewNotes(9) = "Deleted: " & strNewReviewNotes(9)
			txtReviewDate9.Text = ""
			txtReviewDate9.Text = ""
			cboReviewAssigned9.Text = ""
			txtReviewDescription9.Text = ""
			txtPTPAmount9.Text = ""
			chkDeleteReview9.Checked = False
		End If
		If chkDeleteReview10.Checked = True Then
			strNewReviewNotes(10) = "Deleted: " & strNewReviewNotes(10)
			txtReviewDate10.Text = ""
			txtReviewDate10.Text = ""
			cboReviewAssigned10.Text = ""
			txtReviewDescription10.Text = ""
			txtPTPAmount10.Text = ""
			chkDeleteReview10.Checked = False
		End If
		' Rows are walked from 10 down to 1 and each changed line is put in front of txtNewNotes.
		' Row 1 therefore ends up first, and any text already in txtNewNotes stays below the new
		' lines.
		For lngCounter = 10 To 1 Step -1
			' A row that is empty except for the default assignee trims to "Review:   " & the
			' assignee and is skipped. For example, "Review:   Ann      " trims and uppercases to
			' "REVIEW:   ANN", which matches.
			If Trim(UCase(strNewReviewNotes(lngCounter))) = "REVIEW:   " & UCase(lblWhoAssigned.Text) Then
				'Do Nothing
			Else
				' A line is added to the notes only when it differs from the text stored in
				' m_strReviewStart for that row. Rows that were not edited since the baseline was
				' set add nothing.
				If m_strReviewStart(lngCounter) <> strNewReviewNotes(lngCounter) Then
					If Trim(txtNewNotes.Text) = "" Then
						txtNewNotes.Text = strNewReviewNotes(lngCounter)
					Else
						txtNewNotes.Text = strNewReviewNotes(lngCounter) & vbNewLine & txtNewNotes.Text
					End If
				End If
			End If
			' The baseline is moved to the text just processed, so the next save logs only edits
			' made after this one.
			m_strReviewStart(lngCounter) = strNewReviewNotes(lngCounter)
			' After a deletion the baseline is set to the exact empty-row string built above,
			' "Review:   " & name & six spaces. The now-empty row then compares equal on the next
			' save and is not logged again.
			If Strings.Left(UCase(strNewReviewNotes(lngCounter)), 8) = "DELETED:" Then
				m_strReviewStart(lngCounter) = "Review:   " & lblWhoAssigned.Text & "      "
			End If
		Next lngCounter
		
		' Clearing the debtor 1 letter review date sets m_shoDebtor1Changed, so the SaveDebtor1
		' step below writes the cleared date. The string comparison with "" is true only when the
		' box has text, so an empty date raises no flag.
		If chkDeleteD1Review.Checked Then
			If txtLetterReviewDate1.Text > "" Then
				txtLetterReviewDate1.Text = ""
				m_shoDebtor1Changed = 1
			End If
		End If
		' Debtor 2 follows the same rule as debtor 1, through m_shoDebtor2Changed.
		If chkDeleteD2Review.Checked Then
			If txtLetterReviewDate2.Text > "" Then
				txtLetterReviewDate2.Text = ""
				m_shoDebtor2Changed = 1
			End If
		End If
		' A cleared solicitation review date sets m_shoSolicitationLettersChanged, which makes
		' SaveSolicitationLetters run later.
		If chkDeleteSReview.Checked Then
			If txtReviewDate.Text > "" Then
				txtReviewDate.Text = ""
				m_shoSolicitationLettersChanged = 1
			End If
		End If
		
		'Check to see if any Garnishments are marked
		sSQL = "SELECT Marked FROM Garnishments"
		' The query is not limited to this account, so a marked garnishment anywhere in the
		' current database (within the OnlineID filter for databases above 1) raises the flags
		' below.
		sSQL = sSQL & " WHERE Marked = True"
		' For databases above 1, the statement is handed to OnlineSQL through m_strSQL and read
		' back from m_strSQL, so whatever OnlineSQL leaves there is what runs.
		If p_shoDataBase > 1 Then
			sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
			m_strSQL = sSQL
			OnlineSQL()
			sSQL = m_strSQL
		End If
		' p_shoDataBase picks one of five connection and adapter pairs. Each branch reopens its
		' connection only when it is Closed or Broken. Only database 1 adds the closing ";" at
		' this point; the other branches already received it with the OnlineID clause.
		Select Case p_shoDataBase
			Case 1
				sSQL = sSQL & ";"
				If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
					GetConnection()
				End If
				m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_Connection)
			Case 2
				If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
					GetConnectionDB2()
				End If
				m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_ConnectionDB2)
			Case 3
				If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
					GetConnectionDB3()
				End If
				m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_ConnectionDB3)
			Case 4
				If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
					GetConnectionDB4()
				End If
				m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_ConnectionDB4)
			Case 5
				If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
					GetConnectionDB5()
				End If
				m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_ConnectionDB5)
		End Select
		' DataAdapter.Fill adds rows to the table it is given, so the table is cleared first.
		' Without this the row count would include rows left from earlier queries.
		m_recSelectGarn.Clear()
		m_daDataAdapterGarn.Fill(m_recSelectGarn)
		' Any marked garnishment sets m_shoIsGarnishMarked and makes the judgment, user-defined
		' and payment sections save, even if none of them was edited.
		If m_recSelectGarn.Rows.Count > 0 Then
			m_shoIsGarnishMarked = 1
			m_shoJudgmentChanged = 1
			m_shoUserDefinedChanged = 1
			m_shoPaymentChanged = 1
		End If
		' The garnishment-marked checkbox sets the same four flags as a marked garnishment row
		' found by the query.
		If chkGarnishmentMarked.Checked Then
			m_shoIsGarnishMarked = 1
			m_shoJudgmentChanged = 1
			m_shoUserDefinedChanged = 1
			m_shoPaymentChanged = 1
		End If
		' Ticking any of the five mark boxes sets m_shoIsMarked. That flag later decides whether
		' the creditors are saved and whether the DebtorIndex and Debtors copies are rebuilt.
		If chkMarked.Checked Or chkMarkDebtor1.Checked Or chkMarkDebtor2.Checked Or chkCreditorMarked1.Checked Or chkCreditorMarked2.Checked Then
			m_shoJudgmentChanged = 1
			m_shoUserDefinedChanged = 1
			m_shoPaymentChanged = 1
			m_shoIsMarked = 1
		End If
		
		' The progress bar runs from 0 to 25. m_shoStatusBar3 is not reset here, so it continues
		' from its last value and wraps to 0 whenever it passes 25. At 25, the next step gives 26,
		' which becomes 0.
		m_shoMaxBar3 = 25
		ProgressBar3.Minimum = 0
		ProgressBar3.Maximum = m_shoMaxBar3
		ProgressBar3.Value = 0
		Panel8.Visible = True
		
		' Each progress step adds 1, wraps past the maximum, then calls DoEvents so the bar
		' repaints while the save runs on the UI thread.
		m_shoStatusBar3 = m_shoStatusBar3 + 1
		If m_shoStatusBar3 > m_shoMaxBar3 Then
			m_shoStatusBar3 = 0
		End If
		ProgressBar3.Value = m_shoStatusBar3
		System.Windows.Forms.Application.DoEvents()
		
		
		' A ticked exam-done box clears DebtorExam on every garnishment of this account before
		' SaveGarnishments and SaveDebtorExam run further down.
		If chkExamDone.Checked = True Then
			sSQL = "UPDATE Garnishments SET DebtorExam = FALSE"
			sSQL = sSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
			If p_shoDataBase > 1 Then
				sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
				m_strSQL = sSQL
				OnlineSQL()
				sSQL = m_strSQL
			End If
			Select Case p_shoDataBase
				Case 1
					sSQL = sSQL & ";"
					If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
						GetConnection()
					End If
					' Every write in this sub that has a retry uses the same rule. When the
					' exception message contains "GENERAL NETWORK ERROR", "COULD NOT UPDATE;
					' CURRENTLY LOCKED" or "TIMEOUT EXPIRED", it waits p_shoTimer * 7 ms and tries
					' once more. Any other error, or a second failure, shows the exception text,
					' stack trace and SQL, then leaves the sub.
					m_command.CommandText = sSQL
					Try
						m_command.ExecuteNonQuery()
					Catch excpt As Exception
						If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
							' The wait is seven times p_shoTimer in milliseconds. For example, a
							' p_shoTimer of 500 gives a 3.5 second pause before the single retry.
							System.Threading.Thread.Sleep(p_shoTimer * 7)
							Try
								m_command.ExecuteNonQuery()
							Catch Excep As Exception
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End Try
						Else
							MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
							
							Exit Sub
						End If
					End Try
					' With p_shoUseBK = 1, database 1 writes are repeated on m_Connection1 with
					' the same SQL and the same retry rule. The other databases have no such
					' second write.
					If p_shoUseBK = 1 Then
						If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
							GetConnection1()
						End If
						m_command1.CommandText = sSQL
						Try
							m_command1.ExecuteNonQuery()
						Catch excpt As Exception
							If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
								System.Threading.Thread.Sleep(p_shoTimer * 7)
								Try
									m_command1.ExecuteNonQuery()
								Catch Excep As Exception
									MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
									
									Exit Sub
								End Try
							Else
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End If
						End Try
					End If
				Case 2
					If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
						GetConnectionDB2()
					End If
					m_commandDB2.CommandText = sSQL
					Try
						m_commandDB2.ExecuteNonQuery()
					Catch excpt As Exception
						If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
							System.Threading.Thread.Sleep(p_shoTimer * 7)
							Try
								m_commandDB2.ExecuteNonQuery()
							Catch Excep As Exception
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End Try
						Else
							MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
							
							Exit Sub
						End If
					End Try
				Case 3
					If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
						GetConnectionDB3()
					End If
					m_commandDB3.CommandText = sSQL
					Try
						m_commandDB3.ExecuteNonQuery()
					Catch excpt As Exception
						If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
							System.Threading.Thread.Sleep(p_shoTimer * 7)
							Try
								m_commandDB3.ExecuteNonQuery()
							Catch Excep As Exception
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End Try
						Else
							MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
							
							Exit Sub
						End If
					End Try
				Case 4
					If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
						GetConnectionDB4()
					End If
					m_commandDB4.CommandText = sSQL
					Try
						m_commandDB4.ExecuteNonQuery()
					Catch excpt As Exception
						If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
							System.Threading.Thread.Sleep(p_shoTimer * 7)
							Try
								m_commandDB4.ExecuteNonQuery()
							Catch Excep As Exception
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End Try
						Else
							MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
							
							Exit Sub
						End If
					End Try
				Case 5
					If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
						GetConnectionDB5()
					End If
					m_commandDB5.CommandText = sSQL
					Try
						m_commandDB5.ExecuteNonQuery()
					Catch excpt As Exception
						If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
							System.Threading.Thread.Sleep(p_shoTimer * 7)
							Try
								m_commandDB5.ExecuteNonQuery()
							Catch Excep As Exception
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End Try
						Else
							MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
							
							Exit Sub
						End If
					End Try
			End Select
			
			' Sync markers are written when p_shoHasOnline = 1 or when working in a database above
			' 1. For each garnishment of the account, untagged markers are removed and one new
			' marker is inserted.
			If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then 'Sync this change
				sSQL = "SELECT IdNumber FROM Garnishments"
				sSQL = sSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
				' Unlike the earlier garnishment update, this select is not passed through
				' OnlineSQL. The ";" comes from the OnlineID clause for databases above 1 and from
				' the Case 1 branch for database 1.
				If p_shoDataBase > 1 Then
					sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
				End If
				Select Case p_shoDataBase
					Case 1
						sSQL = sSQL & ";"
						If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
							GetConnection()
						End If
						m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_Connection)
					Case 2
						If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
							GetConnectionDB2()
						End If
						m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_ConnectionDB2)
					Case 3
						If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
							GetConnectionDB3()
						End If
						m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_ConnectionDB3)
					Case 4
						If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
							GetConnectionDB4()
						End If
						m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_ConnectionDB4)
					Case 5
						If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
							GetConnectionDB5()
						End If
						m_daDataAdapterGarn = New OleDbDataAdapter(sSQL, m_ConnectionDB5)
				End Select
				m_recSelectGarn.Clear()
				m_daDataAdapterGarn.Fill(m_recSelectGarn)
				If m_recSelectGarn.Rows.Count > 0 Then
					' For every garnishment row, shoWhichOne first runs the delete and then the
					' insert, so rows with an empty Tagged are cleared before the new marker for
					' that IdNumber is added.
					For lngCounter = 0 To m_recSelectGarn.Rows.Count - 1
						sDebtorsID = Trim(m_recSelectGarn.Rows(lngCounter)("IdNumber").ToString)
						'Also update the RPSYNC table
						For shoWhichOne = 1 To 2
							Select Case shoWhichOne
								Case 1 'Delete the tag
									' The marker delete filters on p_strOnlineID(p_shoDataBase)
									' for database 1 as well, not only for the online databases.
									sSQL = "DELETE FROM RPSyncGarnishments"
									sSQL = sSQL & " WHERE IDNumber = '" & sDebtorsID & "'"
									sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
									sSQL = sSQL & " AND Tagged = '';"
								Case 2 'Insert the tag
									sSQL = "INSERT INTO RPSyncGarnishments (IDNumber, OnlineID"
									sSQL = sSQL & ") VALUES ("
									sSQL = sSQL & "'" & sDebtorsID & "',"
									sSQL = sSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
									sSQL = sSQL & ");"
							End Select
							Select Case p_shoDataBase
								Case 1
									If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
										GetConnection()
									End If
									m_command.CommandText = sSQL
									Try
										m_command.ExecuteNonQuery()
									Catch excpt As Exception
										If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
											System.Threading.Thread.Sleep(p_shoTimer * 7)
											Try
												m_command.ExecuteNonQuery()
											Catch Excep As Exception
												MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
												
												Exit Sub
											End Try
										Else
											MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
											
											Exit Sub
										End If
									End Try
									If p_shoUseBK = 1 Then
										If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
											GetConnection1()
										End If
										m_command1.CommandText = sSQL
										Try
											m_command1.ExecuteNonQuery()
										Catch excpt As Exception
											If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
												System.Threading.Thread.Sleep(p_shoTimer * 7)
												Try
													m_command1.ExecuteNonQuery()
												Catch Excep As Exception
													MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
													
													Exit Sub
												End Try
											Else
												MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
												
												Exit Sub
											End If
										End Try
									End If
								Case 2
									If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
										GetConnectionDB2()
									End If
									m_commandDB2.CommandText = sSQL
									Try
										m_commandDB2.ExecuteNonQuery()
									Catch excpt As Exception
										If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
											System.Threading.Thread.Sleep(p_shoTimer * 7)
											Try
												m_commandDB2.ExecuteNonQuery()
											Catch Excep As Exception
												MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
												
												Exit Sub
											End Try
										Else
											MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
											
											Exit Sub
										End If
									End Try
								Case 3
									If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
										GetConnectionDB3()
									End If
									m_commandDB3.CommandText = sSQL
									Try
										m_commandDB3.ExecuteNonQuery()
									Catch excpt As Exception
										If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
											System.Threading.Thread.Sleep(p_shoTimer * 7)
											Try
												m_commandDB3.ExecuteNonQuery()
											Catch Excep As Exception
												MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
												
												Exit Sub
											End Try
										Else
											MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
											
											Exit Sub
										End If
									End Try
								Case 4
									If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
										GetConnectionDB4()
									End If
									m_commandDB4.CommandText = sSQL
									Try
										m_commandDB4.ExecuteNonQuery()
									Catch excpt As Exception
										If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
											System.Threading.Thread.Sleep(p_shoTimer * 7)
											Try
												m_commandDB4.ExecuteNonQuery()
											Catch Excep As Exception
												MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
												
												Exit Sub
											End Try
										Else
											MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
											
											Exit Sub
										End If
									End Try
								Case 5
									If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
										GetConnectionDB5()
									End If
									m_commandDB5.CommandText = sSQL
									Try
										m_commandDB5.ExecuteNonQuery()
									Catch excpt As Exception
										If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
											System.Threading.Thread.Sleep(p_shoTimer * 7)
											Try
												m_commandDB5.ExecuteNonQuery()
											Catch Excep As Exception
												MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
												
												Exit Sub
											End Try
										Else
											MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
											
											Exit Sub
										End If
									End Try
							End Select
						Next shoWhichOne
					Next lngCounter
				End If
			End If
		End If
		
		' Garnishments are written only when m_shoGarnishmentChanged is 1. The progress steps
		' around SaveGarnishments advance the bar by two.
		If m_shoGarnishmentChanged = 1 Then
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			SaveGarnishments()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		End If
		' SaveDebtorExam runs only when m_shoDebtorExamChanged is 1. The DebtorExam clearing above
		' happens separately and does not set this flag.
		If m_shoDebtorExamChanged = 1 Then
			SaveDebtorExam()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		End If
		
		' The creditor and debtor IDs are copied from the text boxes into fields before the
		' Check/Save pairs below run. Those calls come after this point, so they see the IDs
		' currently on the form.
		m_strCreditor1ID = txtJudgmentCreditor1ID.Text
		m_strCreditor2ID = txtJudgmentCreditor2ID.Text
		m_strDebtor1ID = txtIdNumber1.Text
		m_strDebtor2ID = txtIdNumber2.Text
		' Each debtor is saved as a Check call followed by its Save call, with a progress step
		' between them. The order stays Check then Save.
		If m_shoDebtor1Changed = 1 Then
			CheckDebtor1()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			SaveDebtor1()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		End If
		If m_shoDebtor2Changed = 1 Then
			CheckDebtor2()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			SaveDebtor2()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		End If
		' Creditor 1 is saved when it changed, or when the account is marked and it has a trimmed
		' name. A marked account with an empty creditor name does not trigger a save by itself.
		If m_shoCreditor1Changed = 1 Then
			shoSave1 = 1
		End If
		If m_shoIsMarked = 1 And Trim(txtC_CreditorsIDName1.Text) > "" Then
			shoSave1 = 1
		End If
		If shoSave1 = 1 Then
			CheckCreditor1()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			SaveCreditor1()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		End If
		' Creditor 2 follows the same two conditions as creditor 1.
		If m_shoCreditor2Changed = 1 Then
			shoSave2 = 1
		End If
		If m_shoIsMarked = 1 And Trim(txtC_CreditorsIDName2.Text) > "" Then
			shoSave2 = 1
		End If
		If shoSave2 = 1 Then
			CheckCreditor2()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			SaveCreditor2()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		End If
		' Solicitation letters are saved only when flagged, either by an edit or by the cleared
		' review date above. This step does not move the progress bar.
		If m_shoSolicitationLettersChanged = 1 Then
			SaveSolicitationLetters()
		End If
		
		' Debtor 1 letters are also saved whenever rdoSettlePer1 is checked, even if
		' m_shoDebtor1LettersChanged is 0.
		If m_shoDebtor1LettersChanged = 1 Or rdoSettlePer1.Checked Then
			SaveDebtor1Letters()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
		End If
		If m_shoDebtor2LettersChanged = 1 Or rdoSettlePer2.Checked Then
			SaveDebtor2Letters()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
		End If
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' Both activity boxes are cleared first and then set when any listed debtor has the value
		' TRUE. The result is an OR across all debtors: one active debtor is enough to tick each
		' box.
		If lstDebtorList.Items.Count > 0 Then
			chkActivePayments.Checked = False
			chkActiveExecution.Checked = False
			For lngCounter = 1 To lstDebtorList.Items.Count
				m_shoStatusBar3 = m_shoStatusBar3 + 1
				If m_shoStatusBar3 > m_shoMaxBar3 Then
					m_shoStatusBar3 = 0
				End If
				ProgressBar3.Value = m_shoStatusBar3
				System.Windows.Forms.Application.DoEvents()
				' Each list item is cut to the text after its last "#". "A#B#C" becomes "B#C" and
				' then "C". An item with no "#" is kept whole, because InStr returns 0 and Right
				' takes the full length.
				sDebtorsID = lstDebtorList.Items.Item(lngCounter - 1).ToString
				Do
					sDebtorsID = Strings.Right(sDebtorsID, Len(sDebtorsID) - InStr(sDebtorsID, "#"))
				Loop While InStr(sDebtorsID, "#") <> 0
				' The internet flag is checked again before each remote read. When it is 0 for a
				' database above 1, the panel is hidden and the sub returns, skipping every later
				' save step.
				If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
					'Database was previously offline but not anymore
					Panel8.Visible = False
					Exit Sub
				End If
				sSQL = "SELECT Active_Payment, Active_Execution FROM Debtors WHERE"
				sSQL = sSQL & " IdNumber = '" & sDebtorsID & "'"
				If p_shoDataBase > 1 Then
					sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
				End If
				Select Case p_shoDataBase
					Case 1
						sSQL = sSQL & ";"
						If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
							GetConnection()
						End If
						m_daDataAdapter = New OleDbDataAdapter(sSQL, m_Connection)
					Case 2
						If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
							GetConnectionDB2()
						End If
						m_daDataAdapter = New OleDbDataAdapter(sSQL, m_ConnectionDB2)
					Case 3
						If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
							GetConnectionDB3()
						End If
						m_daDataAdapter = New OleDbDataAdapter(sSQL, m_ConnectionDB3)
					Case 4
						If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
							GetConnectionDB4()
						End If
						m_daDataAdapter = New OleDbDataAdapter(sSQL, m_ConnectionDB4)
					Case 5
						If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
							GetConnectionDB5()
						End If
						m_daDataAdapter = New OleDbDataAdapter(sSQL, m_ConnectionDB5)
				End Select
				m_recSelect.Clear()
				m_daDataAdapter.Fill(m_recSelect)
				If m_recSelect.Rows.Count > 0 Then
					' Yes/no columns read through ToString give "True" or "False", so the
					' uppercase compare with "TRUE" ticks the box only for a true value. Null or
					' other text leaves it unticked.
					sX = Trim(m_recSelect.Rows(0)("Active_Payment").ToString)
					If UCase(sX) = "TRUE" Then
						chkActivePayments.Checked = True
					End If
					sX = Trim(m_recSelect.Rows(0)("Active_Execution").ToString)
					If UCase(sX) = "TRUE" Then
						chkActiveExecution.Checked = True
					End If
				End If
			Next lngCounter
		End If
		
		m_shoStatusBar3 = m_shoStatusBar3 + 1
		If m_shoStatusBar3 > m_shoMaxBar3 Then
			m_shoStatusBar3 = 0
		End If
		ProgressBar3.Value = m_shoStatusBar3
		System.Windows.Forms.Application.DoEvents()
		
		
		' The judgment and user-defined saves run only when their flags are set. The mark and
		' garnishment checks above can set these flags without any edit to those sections.
		If m_shoJudgmentChanged = 1 Then
			SaveJudgment()
		End If
		If m_shoUserDefinedChanged = 1 Then
			SaveUserDefined()
		End If
		' When p_shoAdminAdmin is 0, an empty work date is filled with today's date, so the
		' LastWorked update below writes a date instead of NULL.
		If p_shoAdminAdmin = 0 Then
			If txtWorkDate.Text = "" Then
				txtWorkDate.Text = Today
			End If
		End If
		' LastWorked is written as NULL when the work date is empty. Otherwise the text is parsed
		' with CDate and placed back into the SQL as a quoted date string in the current culture's
		' format.
		sSQL = "UPDATE judgment SET"
		If txtWorkDate.Text = "" Then
			sSQL = sSQL & " LastWorked = NULL"
		Else
			sSQL = sSQL & " LastWorked = '" & CDate(txtWorkDate.Text) & "'"
		End If
		sSQL = sSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
		If p_shoDataBase > 1 Then
			sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
			m_strSQL = sSQL
			OnlineSQL()
			sSQL = m_strSQL
		End If
		' Here ";" is added after OnlineSQL has run, while the other blocks add it to the OnlineID
		' clause before OnlineSQL.
		sSQL = sSQL & ";"
		Select Case p_shoDataBase
			Case 1
				If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
					GetConnection()
				End If
				' The LastWorked write is tried up to three times with no check of the error type.
				' It pauses p_shoTimer * 2 ms before the second try and p_shoTimer * 3 ms before
				' the third, calling DoEvents around each pause.
				Try
					m_command.CommandText = sSQL
					m_command.ExecuteNonQuery()
				Catch excpt As Exception
					System.Windows.Forms.Application.DoEvents()
					System.Threading.Thread.Sleep(p_shoTimer * 2)
					System.Windows.Forms.Application.DoEvents()
					Try
						m_command.CommandText = sSQL
						m_command.ExecuteNonQuery()
					Catch excpt2 As Exception
						System.Windows.Forms.Application.DoEvents()
						System.Threading.Thread.Sleep(p_shoTimer * 3)
						System.Windows.Forms.Application.DoEvents()
						Try
							m_command.CommandText = sSQL
							m_command.ExecuteNonQuery()
						Catch excpt3 As Exception
							' After a third failure, the message and early return happen only when
							' p_strCompanyID matches one of the two configured IDs. For any other
							' company ID the failure is not reported and the save continues.
							If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt3.Message & "   " & excpt3.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								Exit Sub
							End If
						End Try
					End Try
				End Try
				' With p_shoUseBK = 1, database 1 repeats the LastWorked write on m_Connection1
				' with the same three-try pattern.
				If p_shoUseBK = 1 Then
					If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
						GetConnection1()
					End If
					Try
						m_command1.CommandText = sSQL
						m_command1.ExecuteNonQuery()
					Catch excpt As Exception
						System.Windows.Forms.Application.DoEvents()
						System.Threading.Thread.Sleep(p_shoTimer * 2)
						System.Windows.Forms.Application.DoEvents()
						Try
							m_command1.CommandText = sSQL
							m_command1.ExecuteNonQuery()
						Catch excpt2 As Exception
							System.Windows.Forms.Application.DoEvents()
							System.Threading.Thread.Sleep(p_shoTimer * 3)
							System.Windows.Forms.Application.DoEvents()
							Try
								m_command1.CommandText = sSQL
								m_command1.ExecuteNonQuery()
							Catch excpt3 As Exception
								If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
									MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt3.Message & "   " & excpt3.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
									Exit Sub
								End If
							End Try
						End Try
					End Try
				End If
			Case 2
				If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
					GetConnectionDB2()
				End If
				Try
					m_commandDB2.CommandText = sSQL
					m_commandDB2.ExecuteNonQuery()
				Catch excpt As Exception
					System.Windows.Forms.Application.DoEvents()
					System.Threading.Thread.Sleep(p_shoTimer * 2)
					System.Windows.Forms.Application.DoEvents()
					Try
						m_commandDB2.CommandText = sSQL
						m_commandDB2.ExecuteNonQuery()
					Catch excpt2 As Exception
						System.Windows.Forms.Application.DoEvents()
						System.Threading.Thread.Sleep(p_shoTimer * 3)
						System.Windows.Forms.Application.DoEvents()
						Try
							m_commandDB2.CommandText = sSQL
							m_commandDB2.ExecuteNonQuery()
						Catch excpt3 As Exception
							If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt3.Message & "   " & excpt3.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								Exit Sub
							End If
						End Try
					End Try
				End Try
			Case 3
				If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
					GetConnectionDB3()
				End If
				Try
					m_commandDB3.CommandText = sSQL
					m_commandDB3.ExecuteNonQuery()
				Catch excpt As Exception
					System.Windows.Forms.Application.DoEvents()
					System.Threading.Thread.Sleep(p_shoTimer * 2)
					System.Windows.Forms.Application.DoEvents()
					Try
						m_commandDB3.CommandText = sSQL
						m_commandDB3.ExecuteNonQuery()
					Catch excpt2 As Exception
						System.Windows.Forms.Application.DoEvents()
						System.Threading.Thread.Sleep(p_shoTimer * 3)
						System.Windows.Forms.Application.DoEvents()
						Try
							m_commandDB3.CommandText = sSQL
							m_commandDB3.ExecuteNonQuery()
						Catch excpt3 As Exception
							If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt3.Message & "   " & excpt3.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								Exit Sub
							End If
						End Try
					End Try
				End Try
			Case 4
				If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
					GetConnectionDB4()
				End If
				Try
					m_commandDB4.CommandText = sSQL
					m_commandDB4.ExecuteNonQuery()
				Catch excpt As Exception
					System.Windows.Forms.Application.DoEvents()
					System.Threading.Thread.Sleep(p_shoTimer * 2)
					System.Windows.Forms.Application.DoEvents()
					Try
						m_commandDB4.CommandText = sSQL
						m_commandDB4.ExecuteNonQuery()
					Catch excpt2 As Exception
						System.Windows.Forms.Application.DoEvents()
						System.Threading.Thread.Sleep(p_shoTimer * 3)
						System.Windows.Forms.Application.DoEvents()
						Try
							m_commandDB4.CommandText = sSQL
							m_commandDB4.ExecuteNonQuery()
						Catch excpt3 As Exception
							If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt3.Message & "   " & excpt3.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								Exit Sub
							End If
						End Try
					End Try
				End Try
			Case 5
				If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
					GetConnectionDB5()
				End If
				Try
					m_commandDB5.CommandText = sSQL
					m_commandDB5.ExecuteNonQuery()
				Catch excpt As Exception
					System.Windows.Forms.Application.DoEvents()
					System.Threading.Thread.Sleep(p_shoTimer * 2)
					System.Windows.Forms.Application.DoEvents()
					Try
						m_commandDB5.CommandText = sSQL
						m_commandDB5.ExecuteNonQuery()
					Catch excpt2 As Exception
						System.Windows.Forms.Application.DoEvents()
						System.Threading.Thread.Sleep(p_shoTimer * 3)
						System.Windows.Forms.Application.DoEvents()
						Try
							m_commandDB5.CommandText = sSQL
							m_commandDB5.ExecuteNonQuery()
						Catch excpt3 As Exception
							If p_strCompanyID = p_strBrisanixID Or p_strCompanyID = p_strMibelioID Then
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt3.Message & "   " & excpt3.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								Exit Sub
							End If
						End Try
					End Try
				End Try
		End Select
		
		m_shoStatusBar3 = m_shoStatusBar3 + 1
		If m_shoStatusBar3 > m_shoMaxBar3 Then
			m_shoStatusBar3 = 0
		End If
		ProgressBar3.Value = m_shoStatusBar3
		System.Windows.Forms.Application.DoEvents()
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		' UpdatePayments and RecordPayment run on every save, without a change flag. SavePayment
		' runs only when m_shoPaymentChanged is 1.
		UpdatePayments()
		
		m_shoStatusBar3 = m_shoStatusBar3 + 1
		If m_shoStatusBar3 > m_shoMaxBar3 Then
			m_shoStatusBar3 = 0
		End If
		ProgressBar3.Value = m_shoStatusBar3
		System.Windows.Forms.Application.DoEvents()
		RecordPayment()
		m_shoStatusBar3 = m_shoStatusBar3 + 1
		If m_shoStatusBar3 > m_shoMaxBar3 Then
			m_shoStatusBar3 = 0
		End If
		ProgressBar3.Value = m_shoStatusBar3
		System.Windows.Forms.Application.DoEvents()
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		m_shoStatusBar3 = m_shoStatusBar3 + 1
		If m_shoStatusBar3 > m_shoMaxBar3 Then
			m_shoStatusBar3 = 0
		End If
		ProgressBar3.Value = m_shoStatusBar3
		System.Windows.Forms.Application.DoEvents()
		If m_shoPaymentChanged = 1 Then
			SavePayment()
		End If
		m_shoStatusBar3 = m_shoStatusBar3 + 1
		If m_shoStatusBar3 > m_shoMaxBar3 Then
			m_shoStatusBar3 = 0
		End If
		ProgressBar3.Value = m_shoStatusBar3
		System.Windows.Forms.Application.DoEvents()
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' Expenses follow the same Check-then-Save pairing as the debtors and creditors, and only
		' when m_shoExpensesChanged is 1.
		If m_shoExpensesChanged = 1 Then
			CheckExpenses()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			SaveExpenses()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		End If
		
		' The letter table is checked and saved on every save, without a change flag.
		CheckLetterTable()
		m_shoStatusBar3 = m_shoStatusBar3 + 1
		If m_shoStatusBar3 > m_shoMaxBar3 Then
			m_shoStatusBar3 = 0
		End If
		ProgressBar3.Value = m_shoStatusBar3
		System.Windows.Forms.Application.DoEvents()
		SaveLetterTable()
		m_shoStatusBar3 = m_shoStatusBar3 + 1
		If m_shoStatusBar3 > m_shoMaxBar3 Then
			m_shoStatusBar3 = 0
		End If
		ProgressBar3.Value = m_shoStatusBar3
		System.Windows.Forms.Application.DoEvents()
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' For a marked account, the DebtorIndex rows on m_ConnectionM are rebuilt from the current
		' database, and each debtor's Debtors row there is brought in line. These m_ConnectionM
		' statements have no Try, so an exception from them leaves this sub.
		If m_shoIsMarked = 1 Then
			'Make changes to the debtorindex field
			sSQL = "DELETE FROM DebtorIndex WHERE AccountNumber = '" & m_strAccountNumber & "'"
			sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
			If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
				GetConnectionM()
			End If
			m_commandM.CommandText = sSQL
			m_commandM.ExecuteNonQuery()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			m_shoStatusBar3 = m_shoStatusBar3 + 1
			If m_shoStatusBar3 > m_shoMaxBar3 Then
				m_shoStatusBar3 = 0
			End If
			ProgressBar3.Value = m_shoStatusBar3
			System.Windows.Forms.Application.DoEvents()
			If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
				'Database was previously offline but not anymore
				Panel8.Visible = False
				Exit Sub
			End If
			' For database 1 this read has no OnlineID filter; the databases above 1 add one.
			sSQL = "SELECT DebtorIndex.* FROM DebtorIndex"
			sSQL = sSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
			If p_shoDataBase > 1 Then
				sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
			End If
			Select Case p_shoDataBase
				Case 1
					sSQL = sSQL & ";"
					If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
						GetConnection()
					End If
					m_daDataAdapter = New OleDbDataAdapter(sSQL, m_Connection)
				Case 2
					If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
						GetConnectionDB2()
					End If
					m_daDataAdapter = New OleDbDataAdapter(sSQL, m_ConnectionDB2)
				Case 3
					If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
						GetConnectionDB3()
					End If
					m_daDataAdapter = New OleDbDataAdapter(sSQL, m_ConnectionDB3)
				Case 4
					If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
						GetConnectionDB4()
					End If
					m_daDataAdapter = New OleDbDataAdapter(sSQL, m_ConnectionDB4)
				Case 5
					If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
						GetConnectionDB5()
					End If
					m_daDataAdapter = New OleDbDataAdapter(sSQL, m_ConnectionDB5)
			End Select
			m_recSelect.Clear()
			m_daDataAdapter.Fill(m_recSelect)
			If m_recSelect.Rows.Count > 0 Then
				For lngCounter = 0 To m_recSelect.Rows.Count - 1
					System.Windows.Forms.Application.DoEvents()
					' The debtor ID taken from each DebtorIndex row is used for the index insert,
					' the existence check and the Debtors update that follow.
					sDebtorsID = Trim(m_recSelect.Rows(lngCounter)("IDNumber").ToString)
					
					sSQL = "INSERT INTO DebtorIndex (AccountNumber, IDNumber,"
					sSQL = sSQL & " OnlineID) VALUES ("
					sSQL = sSQL & "'" & m_strAccountNumber & "', '"
					sSQL = sSQL & sDebtorsID & "', '"
					sSQL = sSQL & p_strOnlineID(p_shoDataBase) & "');"
					If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
						GetConnectionM()
					End If
					m_commandM.CommandText = sSQL
					m_commandM.ExecuteNonQuery()
					
					' This checks whether the debtor already exists on m_ConnectionM. The answer
					' is kept in shoAlreadySaved before m_recSelectM is reused for the full
					' Debtors read.
					sSQL = "SELECT IdNumber FROM Debtors"
					sSQL = sSQL & " WHERE IdNumber = '" & sDebtorsID & "'"
					sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
					If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
						GetConnectionM()
					End If
					m_daDataAdapterM = New OleDbDataAdapter(sSQL, m_ConnectionM)
					m_recSelectM.Clear()
					m_daDataAdapterM.Fill(m_recSelectM)
					shoAlreadySaved = 0
					If m_recSelectM.Rows.Count > 0 Then
						shoAlreadySaved = 1
					End If
					If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
						'Database was previously offline but not anymore
						Panel8.Visible = False
						Exit Sub
					End If
					' The full Debtors row is read from the current database. m_daDataAdapterM and
					' m_recSelectM are reused, so their earlier contents are replaced.
					sSQL = "SELECT Debtors.* FROM Debtors"
					sSQL = sSQL & " WHERE IdNumber = '" & sDebtorsID & "'"
					If p_shoDataBase > 1 Then
						sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "';"
					End If
					Select Case p_shoDataBase
						Case 1
							sSQL = sSQL & ";"
							If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
								GetConnection()
							End If
							m_daDataAdapterM = New OleDbDataAdapter(sSQL, m_Connection)
						Case 2
							If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
								GetConnectionDB2()
							End If
							m_daDataAdapterM = New OleDbDataAdapter(sSQL, m_ConnectionDB2)
						Case 3
							If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
								GetConnectionDB3()
							End If
							m_daDataAdapterM = New OleDbDataAdapter(sSQL, m_ConnectionDB3)
						Case 4
							If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
								GetConnectionDB4()
							End If
							m_daDataAdapterM = New OleDbDataAdapter(sSQL, m_ConnectionDB4)
						Case 5
							If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
								GetConnectionDB5()
							End If
							m_daDataAdapterM = New OleDbDataAdapter(sSQL, m_ConnectionDB5)
					End Select
					m_recSelectM.Clear()
					m_daDataAdapterM.Fill(m_recSelectM)
					' A debtor missing from the current database is skipped. When the debtor
					' exists there but not on m_ConnectionM, a row holding only IDNumber and
					' OnlineID is inserted first, so the UPDATE below has a row to change.
					If m_recSelectM.Rows.Count > 0 Then
						If shoAlreadySaved = 0 Then
							sSQL = "INSERT INTO Debtors (IDNumber, OnlineID"
							sSQL = sSQL & ") VALUES ("
							sSQL = sSQL & "'" & sDebtorsID & "', "
							sSQL = sSQL & "'" & p_strOnlineID(p_shoDataBase) & "');"
							If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
								GetConnectionM()
							End If
							m_commandM.CommandText = sSQL
							m_commandM.ExecuteNonQuery()
						End If
						
						sX = Trim(m_recSelectM.Rows(0)("Marked").ToString)
						blnMarked = False
						If UCase(sX) = "TRUE" Then
							blnMarked = True
						End If
						' The source values are loaded into the m_str fields and the two local DOB
						' strings. Each value is trimmed, so null columns become empty strings.
						m_strD_LAST_NAME = Trim(m_recSelectM.Rows(0)("D_LAST_NAME").ToString)
						m_strD_FIRST_NAME = Trim(m_recSelectM.Rows(0)("D_FIRST_NAME").ToString)
						m_strD_MAILNAME = Trim(m_recSelectM.Rows(0)("D_MAILNAME").ToString)
						m_strD_ADDRESS = Trim(m_recSelectM.Rows(0)("D_ADDRESS").ToString)
						m_strD_CITY = Trim(m_recSelectM.Rows(0)("D_CITY").ToString)
						m_strD_State = Trim(m_recSelectM.Rows(0)("D_State").ToString)
						m_strD_Zip = Trim(m_recSelectM.Rows(0)("D_Zip").ToString)
						m_strLandlord = Trim(m_recSelectM.Rows(0)("Landlord").ToString)
						m_strCountyResidence = Trim(m_recSelectM.Rows(0)("CountyResidence").ToString)
						m_strD_PHONE1 = Trim(m_recSelectM.Rows(0)("D_PHONE1").ToString)
						m_strD_PHONE2 = Trim(m_recSelectM.Rows(0)("D_PHONE2").ToString)
						m_strD_SSN = Trim(m_recSelectM.Rows(0)("D_SSN").ToString)
						strD_DOB = Trim(m_recSelectM.Rows(0)("D_DOB").ToString)
						m_strD_EMAIL = Trim(m_recSelectM.Rows(0)("D_EMAIL").ToString)
						m_strD_DL = Trim(m_recSelectM.Rows(0)("D_DL").ToString)
						m_strD_DL_STATE = Trim(m_recSelectM.Rows(0)("D_DL_STATE").ToString)
						m_strD_SPOUSE_NAME = Trim(m_recSelectM.Rows(0)("D_SPOUSE_NAME").ToString)
						m_strAKA = Trim(m_recSelectM.Rows(0)("AKA").ToString)
						m_strD_SPOUSE_SSN = Trim(m_recSelectM.Rows(0)("D_SPOUSE_SSN").ToString)
						strD_SPOUSE_DOB = Trim(m_recSelectM.Rows(0)("D_SPOUSE_DOB").ToString)
						m_strD_SPOUSE_DL = Trim(m_recSelectM.Rows(0)("D_SPOUSE_DL").ToString)
						m_strD_SPOUSE_DL_STATE = Trim(m_recSelectM.Rows(0)("D_SPOUSE_DL_STATE").ToString)
						m_strENAME = Trim(m_recSelectM.Rows(0)("ENAME").ToString)
						m_strEADDRESS = Trim(m_recSelectM.Rows(0)("EADDRESS").ToString)
						m_strEPHONE = Trim(m_recSelectM.Rows(0)("EPHONE").ToString)
						m_strEContact_Name = Trim(m_recSelectM.Rows(0)("EContact_Name").ToString)
						m_strBANKNAME = Trim(m_recSelectM.Rows(0)("BANKNAME").ToString)
						m_strBADDRESS = Trim(m_recSelectM.Rows(0)("BADDRESS").ToString)
						m_strROUTINGNUMBER = Trim(m_recSelectM.Rows(0)("ROUTINGNUMBER").ToString)
						m_strACCOUNT = Trim(m_recSelectM.Rows(0)("ACCOUNT").ToString)
						m_strASSETS = Trim(m_recSelectM.Rows(0)("ASSETS").ToString)
						m_strASSET2 = Trim(m_recSelectM.Rows(0)("ASSET2").ToString)
						m_strOTHER1 = Trim(m_recSelectM.Rows(0)("OTHER1").ToString)
						m_strOTHER2 = Trim(m_recSelectM.Rows(0)("OTHER2").ToString)
						m_strOTHER3 = Trim(m_recSelectM.Rows(0)("OTHER3").ToString)
						m_strOTHER4 = Trim(m_recSelectM.Rows(0)("OTHER4").ToString)
						m_strRemarks = Trim(m_recSelectM.Rows(0)("Remarks").ToString)
						
						m_shoStatusBar3 = m_shoStatusBar3 + 1
						If m_shoStatusBar3 > m_shoMaxBar3 Then
							m_shoStatusBar3 = 0
						End If
						ProgressBar3.Value = m_shoStatusBar3
						System.Windows.Forms.Application.DoEvents()
						
						' CheckDebtorPush runs after the fields are loaded and before the UPDATE
						' is built. Any change it makes to those fields is what gets written.
						CheckDebtorPush()
						m_shoStatusBar3 = m_shoStatusBar3 + 1
						If m_shoStatusBar3 > m_shoMaxBar3 Then
							m_shoStatusBar3 = 0
						End If
						ProgressBar3.Value = m_shoStatusBar3
						System.Windows.Forms.Application.DoEvents()
						
						sSQL = "UPDATE Debtors SET"
						' Marked is placed into the SQL as the Boolean's text, True or False. All
						' other columns are "?" placeholders.
						sSQL = sSQL & " Marked = " & blnMarked
						sSQL = sSQL & ", D_LAST_NAME = ?"
						sSQL = sSQL & ", D_FIRST_NAME = ?"
						sSQL = sSQL & ", D_MAILNAME = ?"
						sSQL = sSQL & ", D_ADDRESS = ?"
						sSQL = sSQL & ", D_CITY = ?"
						sSQL = sSQL & ", D_State = ?"
						sSQL = sSQL & ", D_Zip = ?"
						sSQL = sSQL & ", Landlord = ?"
						sSQL = sSQL & ", CountyResidence = ?"
						sSQL = sSQL & ", D_PHONE1 = ?"
						sSQL = sSQL & ", D_PHONE2 = ?"
						sSQL = sSQL & ", D_SSN = ?"
						sSQL = sSQL & ", D_DOB = ?"
						sSQL = sSQL & ", D_EMAIL = ?"
						sSQL = sSQL & ", D_DL = ?"
						sSQL = sSQL & ", D_DL_STATE = ?"
						sSQL = sSQL & ", AKA = ?"
						sSQL = sSQL & ", D_SPOUSE_NAME = ?"
						sSQL = sSQL & ", D_SPOUSE_SSN = ?"
						sSQL = sSQL & ", D_SPOUSE_DOB = ?"
						sSQL = sSQL & ", D_SPOUSE_DL = ?"
						sSQL = sSQL & ", D_SPOUSE_DL_STATE = ?"
						sSQL = sSQL & ", ENAME = ?"
						sSQL = sSQL & ", EADDRESS = ?"
						sSQL = sSQL & ", EPHONE = ?"
						sSQL = sSQL & ", EContact_Name = ?"
						sSQL = sSQL & ", BANKNAME = ?"
						sSQL = sSQL & ", BADDRESS = ?"
						sSQL = sSQL & ", ROUTINGNUMBER = ?"
						sSQL = sSQL & ", ACCOUNT = ?"
						sSQL = sSQL & ", ASSETS = ?"
						sSQL = sSQL & ", ASSET2 = ?"
						sSQL = sSQL & ", OTHER1 = ?"
						sSQL = sSQL & ", OTHER2 = ?"
						sSQL = sSQL & ", OTHER3 = ?"
						sSQL = sSQL & ", OTHER4 = ?"
						sSQL = sSQL & ", Remarks = ?"
						sSQL = sSQL & " WHERE idnumber = ?"
						sSQL = sSQL & " AND OnlineID = ?;"
						If m_ConnectionM.State = ConnectionState.Closed Or m_ConnectionM.State = ConnectionState.Broken Then
							GetConnectionM()
						End If
						m_commandM.CommandText = sSQL
						' OleDb binds "?" placeholders by position, not by name. The AddWithValue
						' calls must stay in the same order as the SET list, followed by idnumber
						' and then OnlineID. Adding, removing or moving a column means changing
						' both lists together.
						m_commandM.Parameters.Clear()
						m_commandM.Parameters.AddWithValue("?", m_strD_LAST_NAME)
						m_commandM.Parameters.AddWithValue("?", m_strD_FIRST_NAME)
						m_commandM.Parameters.AddWithValue("?", m_strD_MAILNAME)
						m_commandM.Parameters.AddWithValue("?", m_strD_ADDRESS)
						m_commandM.Parameters.AddWithValue("?", m_strD_CITY)
						m_commandM.Parameters.AddWithValue("?", m_strD_State)
						m_commandM.Parameters.AddWithValue("?", m_strD_Zip)
						m_commandM.Parameters.AddWithValue("?", m_strLandlord)
						m_commandM.Parameters.AddWithValue("?", m_strCountyResidence)
						m_commandM.Parameters.AddWithValue("?", m_strD_PHONE1)
						m_commandM.Parameters.AddWithValue("?", m_strD_PHONE2)
						m_commandM.Parameters.AddWithValue("?", m_strD_SSN)
						m_commandM.Parameters.AddWithValue("?", strD_DOB)
						m_commandM.Parameters.AddWithValue("?", m_strD_EMAIL)
						m_commandM.Parameters.AddWithValue("?", m_strD_DL)
						m_commandM.Parameters.AddWithValue("?", m_strD_DL_STATE)
						m_commandM.Parameters.AddWithValue("?", m_strAKA)
						m_commandM.Parameters.AddWithValue("?", m_strD_SPOUSE_NAME)
						m_commandM.Parameters.AddWithValue("?", m_strD_SPOUSE_SSN)
						m_commandM.Parameters.AddWithValue("?", strD_SPOUSE_DOB)
						m_commandM.Parameters.AddWithValue("?", m_strD_SPOUSE_DL)
						m_commandM.Parameters.AddWithValue("?", m_strD_SPOUSE_DL_STATE)
						m_commandM.Parameters.AddWithValue("?", m_strENAME)
						m_commandM.Parameters.AddWithValue("?", m_strEADDRESS)
						m_commandM.Parameters.AddWithValue("?", m_strEPHONE)
						m_commandM.Parameters.AddWithValue("?", m_strEContact_Name)
						m_commandM.Parameters.AddWithValue("?", m_strBANKNAME)
						m_commandM.Parameters.AddWithValue("?", m_strBADDRESS)
						m_commandM.Parameters.AddWithValue("?", m_strROUTINGNUMBER)
						m_commandM.Parameters.AddWithValue("?", m_strACCOUNT)
						m_commandM.Parameters.AddWithValue("?", m_strASSETS)
						m_commandM.Parameters.AddWithValue("?", m_strASSET2)
						m_commandM.Parameters.AddWithValue("?", m_strOTHER1)
						m_commandM.Parameters.AddWithValue("?", m_strOTHER2)
						m_commandM.Parameters.AddWithValue("?", m_strOTHER3)
						m_commandM.Parameters.AddWithValue("?", m_strOTHER4)
						m_commandM.Parameters.AddWithValue("?", m_strRemarks)
						m_commandM.Parameters.AddWithValue("?", sDebtorsID)
						m_commandM.Parameters.AddWithValue("?", p_strOnlineID(p_shoDataBase))
						Try
							m_commandM.ExecuteNonQuery()
						Finally
							m_commandM.Parameters.Clear()
						End Try
					End If
				Next lngCounter
			End If
		End If
		
		If p_shoHasOnline = 1 Or p_shoDataBase > 1 Then 'Sync this change
			' Steps 1 to 3 delete the untagged rows for this account from RPSyncA, RPSyncMA and
			' RPSyncMultA. Steps 4 to 6 then insert one new row into each table, so the deletes
			' always come before the inserts.
			For lngCounter = 1 To 6 'RPSyncA (Account), RPSyncMA (Multiple Accounts), RPSyncMultA (Garnishments, Bankruptcy, Property, Vehicle)
				' The internet flag is checked before each of the six marker statements. Losing it
				' partway stops the sub with only some of the markers rewritten.
				If p_shoDataBase > 1 And p_shoHasInternet = 0 Then
					'Database was previously offline but not anymore
					Panel8.Visible = False
					Exit Sub
				End If
				Select Case lngCounter
					Case 1 'Delete the tag
						sSQL = "DELETE FROM RPSyncA"
						sSQL = sSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
						sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
						sSQL = sSQL & " AND Tagged = '';"
					Case 2 'Delete the tag
						sSQL = "DELETE FROM RPSyncMA"
						sSQL = sSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
						sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
						sSQL = sSQL & " AND Tagged = '';"
					Case 3 'Delete the tag
						sSQL = "DELETE FROM RPSyncMultA"
						sSQL = sSQL & " WHERE AccountNumber = '" & m_strAccountNumber & "'"
						sSQL = sSQL & " AND OnlineID = '" & p_strOnlineID(p_shoDataBase) & "'"
						sSQL = sSQL & " AND Tagged = '';"
					Case 4 'Insert the tag
						sSQL = "INSERT INTO RPSyncA (AccountNumber, OnlineID"
						sSQL = sSQL & ") VALUES ("
						sSQL = sSQL & "'" & m_strAccountNumber & "',"
						sSQL = sSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
						sSQL = sSQL & ");"
					Case 5 'Insert the tag
						sSQL = "INSERT INTO RPSyncMA (AccountNumber, OnlineID"
						sSQL = sSQL & ") VALUES ("
						sSQL = sSQL & "'" & m_strAccountNumber & "',"
						sSQL = sSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
						sSQL = sSQL & ");"
					Case 6 'Insert the tag
						sSQL = "INSERT INTO RPSyncMultA (AccountNumber, OnlineID"
						sSQL = sSQL & ") VALUES ("
						sSQL = sSQL & "'" & m_strAccountNumber & "',"
						sSQL = sSQL & " '" & p_strOnlineID(p_shoDataBase) & "'"
						sSQL = sSQL & ");"
				End Select
				Select Case p_shoDataBase
					Case 1
						If m_Connection.State = ConnectionState.Closed Or m_Connection.State = ConnectionState.Broken Then
							GetConnection()
						End If
						Try
							m_command.CommandText = sSQL
							m_command.ExecuteNonQuery()
						Catch excpt As Exception
							If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
								System.Threading.Thread.Sleep(p_shoTimer * 7)
								Try
									m_command.CommandText = sSQL
									m_command.ExecuteNonQuery()
								Catch Excep As Exception
									MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
									
									Exit Sub
								End Try
							Else
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End If
						End Try
						' Database 1 repeats each marker statement on m_Connection1 when
						' p_shoUseBK = 1, so the second store gets the same delete and insert
						' sequence.
						If p_shoUseBK = 1 Then
							If m_Connection1.State = ConnectionState.Closed Or m_Connection1.State = ConnectionState.Broken Then
								GetConnection1()
							End If
							Try
								m_command1.CommandText = sSQL
								m_command1.ExecuteNonQuery()
							Catch excpt As Exception
								If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
									System.Threading.Thread.Sleep(p_shoTimer * 7)
									Try
										m_command1.CommandText = sSQL
										m_command1.ExecuteNonQuery()
									Catch Excep As Exception
										MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
										
										Exit Sub
									End Try
								Else
									MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
									
									Exit Sub
								End If
							End Try
						End If
					Case 2
						If m_ConnectionDB2.State = ConnectionState.Closed Or m_ConnectionDB2.State = ConnectionState.Broken Then
							GetConnectionDB2()
						End If
						Try
							m_commandDB2.CommandText = sSQL
							m_commandDB2.ExecuteNonQuery()
						Catch excpt As Exception
							If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
								System.Threading.Thread.Sleep(p_shoTimer * 7)
								Try
									m_commandDB2.CommandText = sSQL
									m_commandDB2.ExecuteNonQuery()
								Catch Excep As Exception
									MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
									
									Exit Sub
								End Try
							Else
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End If
						End Try
					Case 3
						If m_ConnectionDB3.State = ConnectionState.Closed Or m_ConnectionDB3.State = ConnectionState.Broken Then
							GetConnectionDB3()
						End If
						Try
							m_commandDB3.CommandText = sSQL
							m_commandDB3.ExecuteNonQuery()
						Catch excpt As Exception
							If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
								System.Threading.Thread.Sleep(p_shoTimer * 7)
								Try
									m_commandDB3.CommandText = sSQL
									m_commandDB3.ExecuteNonQuery()
								Catch Excep As Exception
									MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
									
									Exit Sub
								End Try
							Else
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End If
						End Try
					Case 4
						If m_ConnectionDB4.State = ConnectionState.Closed Or m_ConnectionDB4.State = ConnectionState.Broken Then
							GetConnectionDB4()
						End If
						Try
							m_commandDB4.CommandText = sSQL
							m_commandDB4.ExecuteNonQuery()
						Catch excpt As Exception
							If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
								System.Threading.Thread.Sleep(p_shoTimer * 7)
								Try
									m_commandDB4.CommandText = sSQL
									m_commandDB4.ExecuteNonQuery()
								Catch Excep As Exception
									MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
									
									Exit Sub
								End Try
							Else
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End If
						End Try
					Case 5
						If m_ConnectionDB5.State = ConnectionState.Closed Or m_ConnectionDB5.State = ConnectionState.Broken Then
							GetConnectionDB5()
						End If
						Try
							m_commandDB5.CommandText = sSQL
							m_commandDB5.ExecuteNonQuery()
						Catch excpt As Exception
							If InStr(UCase(excpt.Message), "GENERAL NETWORK ERROR") > 0 Or InStr(UCase(excpt.Message), "COULD NOT UPDATE; CURRENTLY LOCKED") > 0 Or InStr(UCase(excpt.Message), "TIMEOUT EXPIRED") > 0 Then
								System.Threading.Thread.Sleep(p_shoTimer * 7)
								Try
									m_commandDB5.CommandText = sSQL
									m_commandDB5.ExecuteNonQuery()
								Catch Excep As Exception
									MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & Excep.Message & "   " & Excep.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
									
									Exit Sub
								End Try
							Else
								MsgBox("RecoveryPro - Account Screen - Run Time Error Number: " & Trim(Str(Err.Number)) & "     " & excpt.Message & "   " & excpt.StackTrace & "     strSQL = " & sSQL & "     Please contact support at support@vendor.example. Send error message and what you were doing at the time of the error. You should now close and restart RecoveryPro.", MsgBoxStyle.Critical)
								
								Exit Sub
							End If
						End Try
				End Select
			Next lngCounter
		End If
		
		' A save that finishes ends here by hiding the progress panel and restoring the default
		' cursor. DoEvents lets the form repaint before control returns.
		Panel8.Visible = False
		System.Windows.Forms.Application.DoEvents()
		Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
End Class
