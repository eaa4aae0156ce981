Imports System.Data.OleDb

' The letters, garnishments, debtor exam, user-defined fields, manual forms and the delete button of
' the account screen: what ticking, typing, leaving a box, picking and the buttons do.
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Debtor letter schedules"

    ''' <summary>
    ''' An edit of debtor 1's letter schedule marks it for SaveAll by the rule of the radio buttons.
    ''' Slot 12's due date has its own handler (txtDueDate121_TextChanged).
    ''' </summary>
    Private Sub Debtor1Letters_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkLetter011.CheckedChanged, chkLetter021.CheckedChanged, chkLetter031.CheckedChanged, chkLetter041.CheckedChanged, _
        chkLetter051.CheckedChanged, chkLetter061.CheckedChanged, chkLetter071.CheckedChanged, chkLetter081.CheckedChanged, _
        chkLetter091.CheckedChanged, chkLetter101.CheckedChanged, chkLetter111.CheckedChanged, chkLetter121.CheckedChanged, _
        chkPayroll011.CheckedChanged, chkPayroll021.CheckedChanged, chkPayroll031.CheckedChanged, chkPayroll041.CheckedChanged, _
        chkPayroll051.CheckedChanged, chkPayroll061.CheckedChanged, chkPayroll071.CheckedChanged, chkPayroll081.CheckedChanged, _
        chkPayroll091.CheckedChanged, chkPayroll101.CheckedChanged, chkPayroll111.CheckedChanged, chkPayroll121.CheckedChanged, _
        chkNeither1.CheckedChanged, _
        txtToPrintDate011.TextChanged, txtToPrintDate021.TextChanged, txtToPrintDate031.TextChanged, txtToPrintDate041.TextChanged, _
        txtToPrintDate051.TextChanged, txtToPrintDate061.TextChanged, txtToPrintDate071.TextChanged, txtToPrintDate081.TextChanged, _
        txtToPrintDate091.TextChanged, txtToPrintDate101.TextChanged, txtToPrintDate111.TextChanged, txtToPrintDate121.TextChanged, _
        txtDueDate011.TextChanged, txtDueDate021.TextChanged, txtDueDate031.TextChanged, txtDueDate041.TextChanged, _
        txtDueDate051.TextChanged, txtDueDate061.TextChanged, txtDueDate071.TextChanged, txtDueDate081.TextChanged, _
        txtDueDate091.TextChanged, txtDueDate101.TextChanged, txtDueDate111.TextChanged, txtNumberofDays1.TextChanged, _
        txtPaymentStartDate1.TextChanged, txtPaymentAmount1.TextChanged, txtLetterSettle1.TextChanged, txtLetterSettlePer1.TextChanged, _
        txtLetterReviewDate1.TextChanged, txtNotes1.TextChanged
        ' Passes sender and e through unchanged, so every tick box and text box of debtor 1's
        ' schedule follows the one rule kept in Debtor1Letters_RadioChanged.
        Debtor1Letters_RadioChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Debtor 2's copy of the handler above, for the controls whose names end in 2. As for debtor
    ''' 1, slot 12's due date (txtDueDate122) is not in this list.
    ''' </summary>
    Private Sub Debtor2Letters_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkLetter012.CheckedChanged, chkLetter022.CheckedChanged, chkLetter032.CheckedChanged, chkLetter042.CheckedChanged, _
        chkLetter052.CheckedChanged, chkLetter062.CheckedChanged, chkLetter072.CheckedChanged, chkLetter082.CheckedChanged, _
        chkLetter092.CheckedChanged, chkLetter102.CheckedChanged, chkLetter112.CheckedChanged, chkLetter122.CheckedChanged, _
        chkPayroll012.CheckedChanged, chkPayroll022.CheckedChanged, chkPayroll032.CheckedChanged, chkPayroll042.CheckedChanged, _
        chkPayroll052.CheckedChanged, chkPayroll062.CheckedChanged, chkPayroll072.CheckedChanged, chkPayroll082.CheckedChanged, _
        chkPayroll092.CheckedChanged, chkPayroll102.CheckedChanged, chkPayroll112.CheckedChanged, chkPayroll122.CheckedChanged, _
        chkNeither2.CheckedChanged, _
        txtToPrintDate012.TextChanged, txtToPrintDate022.TextChanged, txtToPrintDate032.TextChanged, txtToPrintDate042.TextChanged, _
        txtToPrintDate052.TextChanged, txtToPrintDate062.TextChanged, txtToPrintDate072.TextChanged, txtToPrintDate082.TextChanged, _
        txtToPrintDate092.TextChanged, txtToPrintDate102.TextChanged, txtToPrintDate112.TextChanged, txtToPrintDate122.TextChanged, _
        txtDueDate012.TextChanged, txtDueDate022.TextChanged, txtDueDate032.TextChanged, txtDueDate042.TextChanged, _
        txtDueDate052.TextChanged, txtDueDate062.TextChanged, txtDueDate072.TextChanged, txtDueDate082.TextChanged, _
        txtDueDate092.TextChanged, txtDueDate102.TextChanged, txtDueDate112.TextChanged, txtNumberofDays2.TextChanged, _
        txtPaymentStartDate2.TextChanged, txtPaymentAmount2.TextChanged, txtLetterSettle2.TextChanged, txtLetterSettlePer2.TextChanged, _
        txtLetterReviewDate2.TextChanged, txtNotes2.TextChanged
        ' Forwards to debtor 2's rule in the same way, so a change to either debtor's rule needs
        ' no edit here.
        Debtor2Letters_RadioChanged(sender, e)
    End Sub

    ''' <summary>
    ''' A letter date is checked when it is left and shows the date as loading shows it.
    ''' </summary>
    Private Sub LetterDates_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        txtToPrintDate011.Leave, txtToPrintDate021.Leave, txtToPrintDate031.Leave, txtToPrintDate041.Leave, _
        txtToPrintDate051.Leave, txtToPrintDate061.Leave, txtToPrintDate071.Leave, txtToPrintDate081.Leave, _
        txtToPrintDate091.Leave, txtToPrintDate101.Leave, txtToPrintDate111.Leave, txtToPrintDate121.Leave, _
        txtDueDate011.Leave, txtDueDate021.Leave, txtDueDate031.Leave, txtDueDate041.Leave, _
        txtDueDate051.Leave, txtDueDate061.Leave, txtDueDate071.Leave, txtDueDate081.Leave, _
        txtDueDate091.Leave, txtDueDate101.Leave, txtDueDate111.Leave, txtDueDate121.Leave, _
        txtPaymentStartDate1.Leave, txtLetterReviewDate1.Leave, _
        txtToPrintDate012.Leave, txtToPrintDate022.Leave, txtToPrintDate032.Leave, txtToPrintDate042.Leave, _
        txtToPrintDate052.Leave, txtToPrintDate062.Leave, txtToPrintDate072.Leave, txtToPrintDate082.Leave, _
        txtToPrintDate092.Leave, txtToPrintDate102.Leave, txtToPrintDate112.Leave, txtToPrintDate122.Leave, _
        txtDueDate012.Leave, txtDueDate022.Leave, txtDueDate032.Leave, txtDueDate042.Leave, _
        txtDueDate052.Leave, txtDueDate062.Leave, txtDueDate072.Leave, txtDueDate082.Leave, _
        txtDueDate092.Leave, txtDueDate102.Leave, txtDueDate112.Leave, txtDueDate122.Leave, _
        txtPaymentStartDate2.Leave, txtLetterReviewDate2.Leave, _
        txtToPrintDate02.Leave, txtToPrintDate03.Leave, txtToPrintDate04.Leave, txtToPrintDate05.Leave, _
        txtToPrintDate06.Leave, txtToPrintDate07.Leave, txtToPrintDate08.Leave, txtToPrintDate09.Leave, _
        txtToPrintDate10.Leave, txtToPrintDate11.Leave, txtPaymentStartDate.Leave, txtReviewDate.Leave, _
        txtStartDate.Leave, txtEndDate.Leave, txtServedDate.Leave, txtExamDate.Leave
        ' While m_shoOnShow is 1 nothing is checked or rewritten. The same guard opens the other
        ' change and leave handlers below.
        If m_shoOnShow = 1 Then Exit Sub
        ' And does not short-circuit, so DateTextOK runs even for an empty box, and an empty box
        ' is left empty. A valid date goes through CDate and back through CStr, so any accepted
        ' spelling is shown again in the current culture's short date form.
        If DateTextOK(sender) And Trim(sender.Text) > "" Then sender.Text = CStr(CDate(Trim(sender.Text)))
    End Sub

    ''' <summary>
    ''' The number of days between letters is a whole number of days.
    ''' </summary>
    Private Sub LetterDays_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtNumberofDays1.Leave, txtNumberofDays2.Leave, txtNumberofDays.Leave
        ' Skipped while m_shoOnShow is 1, like the date boxes.
        If m_shoOnShow = 1 Then Exit Sub
        ' An empty box, or any text IsNumeric accepts, is kept exactly as typed. Rounding and
        ' range are left to the code that reads the value; ResetLetterDates, for one, refuses
        ' anything below 1.
        If Trim(sender.Text) = "" Or IsNumeric(Trim(sender.Text)) Then Exit Sub
        ' Chr(34) puts double quotes around the rejected text in the message.
        MsgBox(Chr(34) & sender.Text & Chr(34) & " is not a number of days.", MsgBoxStyle.Exclamation, "Days")
        ' The box is emptied, not restored. Val of an empty box is 0, which ResetLetterDates
        ' treats as a missing day count in Days mode.
        sender.Text = ""
    End Sub

    ''' <summary>
    ''' Resets debtor 1's schedule.
    ''' </summary>
    Private Sub cmdResetDates1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetDates1.Click
        ' The three arrays list slots 01 to 12 in the same order, because ResetLetterDates indexes
        ' all three with one slot number. rdoMonthly1.Checked is read at click time.
        ResetLetterDates(New CheckBox() {chkLetter011, chkLetter021, chkLetter031, chkLetter041, chkLetter051, chkLetter061,
                                         chkLetter071, chkLetter081, chkLetter091, chkLetter101, chkLetter111, chkLetter121},
                         New TextBox() {txtDueDate011, txtDueDate021, txtDueDate031, txtDueDate041, txtDueDate051, txtDueDate061,
                                        txtDueDate071, txtDueDate081, txtDueDate091, txtDueDate101, txtDueDate111, txtDueDate121},
                         New TextBox() {txtToPrintDate011, txtToPrintDate021, txtToPrintDate031, txtToPrintDate041, txtToPrintDate051, txtToPrintDate061,
                                        txtToPrintDate071, txtToPrintDate081, txtToPrintDate091, txtToPrintDate101, txtToPrintDate111, txtToPrintDate121},
                         txtPaymentStartDate1, rdoMonthly1.Checked, txtNumberofDays1)
    End Sub

    ''' <summary>
    ''' Resets debtor 2's schedule.
    ''' </summary>
    Private Sub cmdResetDates2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetDates2.Click
        ' Same layout as debtor 1's call, using debtor 2's controls, start date, mode and day
        ' count.
        ResetLetterDates(New CheckBox() {chkLetter012, chkLetter022, chkLetter032, chkLetter042, chkLetter052, chkLetter062,
                                         chkLetter072, chkLetter082, chkLetter092, chkLetter102, chkLetter112, chkLetter122},
                         New TextBox() {txtDueDate012, txtDueDate022, txtDueDate032, txtDueDate042, txtDueDate052, txtDueDate062,
                                        txtDueDate072, txtDueDate082, txtDueDate092, txtDueDate102, txtDueDate112, txtDueDate122},
                         New TextBox() {txtToPrintDate012, txtToPrintDate022, txtToPrintDate032, txtToPrintDate042, txtToPrintDate052, txtToPrintDate062,
                                        txtToPrintDate072, txtToPrintDate082, txtToPrintDate092, txtToPrintDate102, txtToPrintDate112, txtToPrintDate122},
                         txtPaymentStartDate2, rdoMonthly2.Checked, txtNumberofDays2)
    End Sub

    ''' <summary>
    ''' Lays the ticked letters of one debtor out again from the payment start date: the first
    ''' ticked letter is due on the start date, each next one a month later (Monthly) or the number
    ''' of days later (Days). A letter prints its days prior (m_lngDaysPrior, set by SetLetterNames
    ''' for the account type, held negated) before it is due. Letters not ticked keep their dates.
    ''' </summary>
    Private Sub ResetLetterDates(ByVal chkLetters() As CheckBox, ByVal txtDue() As TextBox, ByVal txtPrint() As TextBox,
                                 ByVal txtStart As TextBox, ByVal blnMonthly As Boolean, ByVal txtDays As TextBox)
        ' Due date of the ticked letter being placed.
        Dim datDue As Date
        ' Slot index 0 to 11, one for each of the twelve letters.
        Dim shoSlot As Short
        ' Counts the ticked letters already placed, so only ticked letters move the schedule
        ' forward.
        Dim shoCount As Short

        ' A start date that is not a date stops the reset before any box is changed.
        If Not IsDate(Trim(txtStart.Text)) Then
            MsgBox("You need a payment start date to reset the dates!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The day count matters only in Days mode. Val reads the leading number, so "10 days"
        ' gives 10, while an empty box or "abc" gives 0 and stops here.
        If blnMonthly = False And Val(txtDays.Text) < 1 Then
            MsgBox("You need the number of days between letters to reset the dates!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Starting at 0 puts the first ticked letter on the start date itself.
        shoCount = 0
        ' Each of the three arrays and the checkbox array must hold at least twelve elements, or
        ' indexing throws.
        For shoSlot = 0 To 11
            ' Example: ticks on slots 0, 3 and 4 in Monthly mode give the start date, start plus
            ' one month and start plus two months. Unticked slots 1 and 2 use no interval.
            If chkLetters(shoSlot).Checked = True Then
                If blnMonthly = True Then
                    ' DateAdd by months clamps to the end of a shorter month, so a start on the
                    ' 31st gives the 30th in a 30-day month.
                    datDue = DateAdd(DateInterval.Month, shoCount, CDate(Trim(txtStart.Text)))
                Else
                    ' Example: a 14-day gap and shoCount 2 gives 28 days after the start. CInt
                    ' rounds the Val result, so "7.6" becomes 8.
                    datDue = DateAdd(DateInterval.Day, shoCount * CInt(Val(txtDays.Text)), CDate(Trim(txtStart.Text)))
                End If
                ' CStr of a Date uses the current culture's format, the same form
                ' LetterDates_Leave produces.
                txtDue(shoSlot).Text = CStr(datDue)
                ' m_lngDaysPrior is indexed from 1, so letters 01 to 12 use elements 1 to 12 and
                ' the array needs at least thirteen elements. Example: an element of -10 sets the
                ' print date ten days before the due date.
                txtPrint(shoSlot).Text = CStr(DateAdd(DateInterval.Day, m_lngDaysPrior(shoSlot + 1), datDue))
                ' Counted only for ticked slots, as the example above shows.
                shoCount = shoCount + 1
            End If
        Next
    End Sub

#End Region

#Region "Solicitation letters and user-defined fields"

    ''' <summary>
    ''' One flag covers all these controls. rdoDays and rdoMonthly both raise CheckedChanged when
    ''' the choice flips, so one switch runs this twice and still just sets the flag.
    ''' </summary>
    Private Sub SolicitationLetters_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkLetter02.CheckedChanged, chkLetter03.CheckedChanged, chkLetter04.CheckedChanged, chkLetter05.CheckedChanged, _
        chkLetter06.CheckedChanged, chkLetter07.CheckedChanged, chkLetter08.CheckedChanged, chkLetter09.CheckedChanged, _
        chkLetter10.CheckedChanged, chkLetter11.CheckedChanged, rdoDays.CheckedChanged, rdoMonthly.CheckedChanged, _
        txtToPrintDate02.TextChanged, txtToPrintDate03.TextChanged, txtToPrintDate04.TextChanged, txtToPrintDate05.TextChanged, _
        txtToPrintDate06.TextChanged, txtToPrintDate07.TextChanged, txtToPrintDate08.TextChanged, txtToPrintDate09.TextChanged, _
        txtToPrintDate10.TextChanged, txtToPrintDate11.TextChanged, txtNumberofDays.TextChanged, txtPaymentStartDate.TextChanged, _
        txtReviewDate.TextChanged
        ' No marking while m_shoOnShow is 1.
        If m_shoOnShow = 1 Then Exit Sub
        ' Set to 1 on every edit, so it records that something changed, not what or how often.
        m_shoSolicitationLettersChanged = 1
    End Sub

    ''' <summary>
    ''' All thirty user-defined boxes share a single flag, which does not tell which box changed.
    ''' </summary>
    Private Sub UserDefined_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        txtUserDefined1.TextChanged, txtUserDefined2.TextChanged, txtUserDefined3.TextChanged, txtUserDefined4.TextChanged, txtUserDefined5.TextChanged, _
        txtUserDefined6.TextChanged, txtUserDefined7.TextChanged, txtUserDefined8.TextChanged, txtUserDefined9.TextChanged, txtUserDefined10.TextChanged, _
        txtUserDefined11.TextChanged, txtUserDefined12.TextChanged, txtUserDefined13.TextChanged, txtUserDefined14.TextChanged, txtUserDefined15.TextChanged, _
        txtUserDefined16.TextChanged, txtUserDefined17.TextChanged, txtUserDefined18.TextChanged, txtUserDefined19.TextChanged, txtUserDefined20.TextChanged, _
        txtUserDefined21.TextChanged, txtUserDefined22.TextChanged, txtUserDefined23.TextChanged, txtUserDefined24.TextChanged, txtUserDefined25.TextChanged, _
        txtUserDefined26.TextChanged, txtUserDefined27.TextChanged, txtUserDefined28.TextChanged, txtUserDefined29.TextChanged, txtUserDefined30.TextChanged
        ' Same m_shoOnShow guard as the other change handlers.
        If m_shoOnShow = 1 Then Exit Sub
        ' Any edit to any of the thirty boxes marks the whole set.
        m_shoUserDefinedChanged = 1
    End Sub

#End Region

#Region "Garnishments and debtor exam"

    ''' <summary>
    ''' An edit of the garnishment on the panel marks it for SaveAll.
    ''' </summary>
    Private Sub Garnishment_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkActiveGarnishment.CheckedChanged, chkGarnishmentMarked.CheckedChanged, _
        txtGarnishee.TextChanged, txtGarnisheeName.TextChanged, txtGarnisheeContact.TextChanged, txtGarnisheeAddress1.TextChanged, _
        txtGarnisheeAddress2.TextChanged, txtGarnisheePhone.TextChanged, cboDebtorName1.TextChanged, cboDebtorName2.TextChanged, _
        cboDebtorName3.TextChanged, cboDebtorName4.TextChanged, txtDebtorAddress1.TextChanged, txtDebtorAddress2.TextChanged, _
        txtDebtorAddress3.TextChanged, txtDebtorAddress4.TextChanged, txtDebtorSSN1.TextChanged, txtDebtorSSN2.TextChanged, _
        txtDebtorSSN3.TextChanged, txtDebtorSSN4.TextChanged, txtGarnishmentCounty.TextChanged, txtGarnishmentDescription.TextChanged, _
        txtGarnishmentNote.TextChanged, txtGarnOther1.TextChanged, txtGarnOther2.TextChanged, txtGarnOther3.TextChanged, _
        txtGarnOther4.TextChanged, txtGarnOther5.TextChanged, txtGarnOther6.TextChanged, txtGarnOther7.TextChanged, _
        txtGarnOther8.TextChanged, txtStartDate.TextChanged, txtEndDate.TextChanged
        ' The debtor name combos and the start and end dates count as garnishment edits too, so
        ' typing a name marks the garnishment even without a pick.
        If m_shoOnShow = 1 Then Exit Sub
        ' Set to 1 here and by the pickers below.
        m_shoGarnishmentChanged = 1
    End Sub

    ''' <summary>
    ''' A picked garnishee fills the garnishee fields from Garnishees (its IDNumber follows the last "#").
    ''' </summary>
    Private Sub cboGarnishees_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGarnishees.SelectedIndexChanged
        ' Query text with one ? placeholder for the ID.
        Dim strSQL As String
        ' Text after the last "#" of the picked item.
        Dim strID As String

        ' SelectedIndex is below 0 when nothing is picked, for example after the list is cleared,
        ' so no lookup is made.
        If cboGarnishees.SelectedIndex < 0 Then Exit Sub
        ' InStrRev finds the last "#" and Mid takes the rest. Without a "#", InStrRev returns 0
        ' and Mid from 1 gives the whole text. Nothing is trimmed here.
        strID = Mid(cboGarnishees.Text, InStrRev(cboGarnishees.Text, "#") + 1)
        ' OnlineFilter() and OnlineValues() are used as a pair in every query in this file, so the
        ' placeholders and their values line up.
        strSQL = "SELECT Garnishees.* FROM Garnishees WHERE IDNumber = ?" & OnlineFilter() & ";"
        FillAccountTable(strSQL, m_recSelectGarn, OnlineValues(strID))
        ' With no matching row the panel is left untouched and not marked.
        If m_recSelectGarn.Rows.Count = 0 Then Exit Sub
        ' Only the first row is used if more than one matches.
        With m_recSelectGarn.Rows(0)
            txtGarnisheeID.Text = strID
            ' ToString turns a DBNull column into an empty string, so a null field blanks its box.
            txtGarnishee.Text = Trim(.Item("ListName").ToString)
            txtGarnisheeName.Text = Trim(.Item("FullName").ToString)
            ' An empty FullName falls back to the list name.
            If txtGarnisheeName.Text = "" Then txtGarnisheeName.Text = txtGarnishee.Text
            txtGarnisheeContact.Text = Trim(.Item("Contact").ToString)
            txtGarnisheeAddress1.Text = Trim(.Item("Address1").ToString)
            txtGarnisheeAddress2.Text = Trim(.Item("Address2").ToString)
            txtGarnisheePhone.Text = Trim(.Item("Phone1").ToString)
        End With
        ' Set explicitly, so the pick is marked even when the TextChanged events from the lines
        ' above were skipped by the m_shoOnShow guard.
        m_shoGarnishmentChanged = 1
    End Sub

    ''' <summary>
    ''' A debtor name picked in the garnishment (the names of debtor 1 and 2, PopDebtorPullName) brings
    ''' that debtor's address and SSN along.
    ''' </summary>
    Private Sub GarnishmentDebtorName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboDebtorName1.SelectedIndexChanged, cboDebtorName2.SelectedIndexChanged, _
        cboDebtorName3.SelectedIndexChanged, cboDebtorName4.SelectedIndexChanged
        ' The three arrays are in slot order 1 to 4, so the slot found for the combo also picks
        ' its address and SSN boxes.
        Dim cboNames() As ComboBox = {cboDebtorName1, cboDebtorName2, cboDebtorName3, cboDebtorName4}
        Dim txtAddresses() As TextBox = {txtDebtorAddress1, txtDebtorAddress2, txtDebtorAddress3, txtDebtorAddress4}
        Dim txtSSNs() As TextBox = {txtDebtorSSN1, txtDebtorSSN2, txtDebtorSSN3, txtDebtorSSN4}
        ' All four handled combos are in cboNames, so IndexOf does not return -1 here.
        Dim shoSlot As Short = CShort(Array.IndexOf(cboNames, sender))
        Dim strName As String = Trim(CType(sender, ComboBox).Text)

        ' Typed text without a pick fills nothing.
        If CType(sender, ComboBox).SelectedIndex < 0 Then Exit Sub
        ' Matches either debtor 1's mailing name or "first last". Debtor 1 is tested first, so if
        ' both debtors share a name, debtor 1's details are used.
        If strName = Trim(txtD_MAILNAME1.Text) Or strName = Trim(txtD_FIRST_NAME1.Text & " " & txtD_LAST_NAME1.Text) Then
            ' Builds "street, city, state zip". The inner Trims remove stray spaces, but empty
            ' parts still leave their commas.
            txtAddresses(shoSlot).Text = Trim(Trim(txtD_ADDRESS1.Text) & ", " & Trim(txtD_CITY1.Text) & ", " & Trim(txtD_State1.Text) & " " & Trim(txtD_Zip1.Text))
            ' SSN from debtor 1, trimmed.
            txtSSNs(shoSlot).Text = Trim(txtD_SSN1.Text)
        ElseIf strName = Trim(txtD_MAILNAME2.Text) Or strName = Trim(txtD_FIRST_NAME2.Text & " " & txtD_LAST_NAME2.Text) Then
            ' Same layout, built from debtor 2's boxes.
            txtAddresses(shoSlot).Text = Trim(Trim(txtD_ADDRESS2.Text) & ", " & Trim(txtD_CITY2.Text) & ", " & Trim(txtD_State2.Text) & " " & Trim(txtD_Zip2.Text))
            ' SSN from debtor 2, trimmed.
            txtSSNs(shoSlot).Text = Trim(txtD_SSN2.Text)
        End If
        ' Set even when the name matches neither debtor, in which case the address and SSN boxes
        ' keep what they held.
        m_shoGarnishmentChanged = 1
    End Sub

    ''' <summary>
    ''' A double-clicked garnishment of the list opens on the panel; an edited one is saved first.
    ''' </summary>
    Private Sub lstGarnishmentList_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstGarnishmentList.MouseDoubleClick
        ' ID taken from the double-clicked item.
        Dim strID As String

        ' A double-click with nothing selected does nothing.
        If lstGarnishmentList.SelectedIndex < 0 Then Exit Sub
        ' ID after the last "#", as for the garnishee picker; it is trimmed two lines below.
        strID = Mid(lstGarnishmentList.Text, InStrRev(lstGarnishmentList.Text, "#") + 1)
        ' Unsaved edits are written before the panel is filled with another garnishment; otherwise
        ' they would be overwritten and lost.
        If m_shoGarnishmentChanged = 1 Then SaveGarnishments()
        ' The ID box is set before PopulateGarnishment, which is called with no arguments.
        txtGarnishmentID.Text = Trim(strID)
        ' Loads the chosen garnishment onto the panel.
        PopulateGarnishment()
    End Sub

    ''' <summary>
    ''' Starts a new garnishment on a blank panel (an edited one is saved first); SaveAll gives it
    ''' its ID and row once something is typed.
    ''' </summary>
    Private Sub cmdAddGarnishment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddGarnishment.Click
        ' Same save-before-replace step as for a double-click.
        If m_shoGarnishmentChanged = 1 Then SaveGarnishments()
        ' Blanks the panel for the new garnishment.
        ClearGarnishmentFields()
        ' An empty ID marks the panel as a garnishment not yet saved.
        txtGarnishmentID.Text = ""
        ' Makes the blank panel editable.
        EnableGarnishment()
        ' Reset after clearing, so any flag set while the fields were cleared is dropped and an
        ' untouched blank panel is not saved.
        m_shoGarnishmentChanged = 0
        ' Puts the cursor on the garnishee picker, the first thing to fill in.
        cboGarnishees.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the garnishment on the panel after the user agrees.
    ''' </summary>
    Private Sub cmdDeleteGarn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteGarn.Click
        ' ID of the garnishment on the panel, trimmed.
        Dim strID As String = Trim(txtGarnishmentID.Text)

        ' An empty ID means nothing is saved yet, so there is nothing to delete and no prompt is
        ' shown.
        If strID = "" Then Exit Sub
        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        If MsgBox("Are you sure you want to delete the garnishment " & Trim(txtGarnisheeName.Text) & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Delete Garnishment?") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' Removes every Garnishments row with this IdNumber that passes the online filter.
        ExecuteAccountDB("DELETE FROM Garnishments WHERE IdNumber = ?" & OnlineFilter() & ";", OnlineValues(strID))
        ' Blanks the panel after the delete.
        ClearGarnishmentFields()
        ' Empty ID, as for a new garnishment.
        txtGarnishmentID.Text = ""
        ' Locks the panel until another garnishment is opened or added.
        DisableGarnishment()
        ' Reset after clearing, so the emptied fields are not saved as a new garnishment.
        m_shoGarnishmentChanged = 0
        ' Refills the list so the deleted garnishment no longer shows.
        PopGarnishmentList()
    End Sub

    ''' <summary>
    ''' Opens the garnishee screen on this account's database, as the menu does; the picker is filled
    ''' again when it closes (the employer and bank pickers fill themselves from it when dropped down).
    ''' </summary>
    Private Sub cmdNewGarnishees_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdNewGarnishees.Click, cmdNewEmployOrBank1.Click, cmdNewEmployOrBank2.Click
        ' Set before the dialog opens.
        p_shoGarnisheesFrom1 = 1
        ' ShowDialog is modal with this form as owner, so the refill below runs only after the
        ' garnishee screen closes.
        frmRPGarnishees.ShowDialog(Me)
        ' Refills the picker so garnishees added on that screen can be picked.
        PopulateGarnishees()
    End Sub

    ''' <summary>
    ''' Any change to the filing, service or exam dates, or the exam time, marks the debtor exam.
    ''' </summary>
    Private Sub DebtorExam_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtFileDate.TextChanged, txtServedDate.TextChanged, txtExamDate.TextChanged, txtExamTime.TextChanged
        ' No marking while m_shoOnShow is 1.
        If m_shoOnShow = 1 Then Exit Sub
        ' Set to 1 on each edit.
        m_shoDebtorExamChanged = 1
    End Sub

#End Region

#Region "Manual forms and the account"

    ''' <summary>
    ''' The letter picked in the manual forms list: its path follows the last "#" of the item.
    ''' </summary>
    Private Sub lstLetters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLetters.SelectedIndexChanged
        ' With no selection the path label is emptied, so no stale path remains.
        If lstLetters.SelectedIndex < 0 Then
            ' Clears the shown path.
            lblPathName.Text = ""
            Exit Sub
        End If
        ' Path after the last "#", trimmed. An item without "#" gives its whole text.
        lblPathName.Text = Trim(Mid(lstLetters.Text, InStrRev(lstLetters.Text, "#") + 1))
    End Sub

    ''' <summary>
    ''' Deletes the purged account and its rows (as Preferences deletes purged accounts) after the
    ''' user agrees, then closes the screen. The button shows only for a purged account to a user
    ''' with the right to delete.
    ''' </summary>
    Private Sub cmdDeleteAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAccount.Click
        ' Name of the table being cleared.
        Dim strTable As String

        ' No is the default button, so Enter keeps the account.
        If MsgBox("Are you sure you want to delete account " & m_strAccountNumber & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Delete Account?") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' Only these eight tables are cleared here, each for this account and the online filter.
        For Each strTable In New String() {"DebtorExams", "DebtorIndex", "DebtorLetters", "Garnishments", "LetterTable", "Payment1", "Payment2", "Judgment"}
            ' Table names come only from the fixed array, so they are joined into the SQL, while
            ' the account number goes in as a parameter.
            ExecuteAccountDB("DELETE FROM " & strTable & " WHERE AccountNumber = ?" & OnlineFilter() & ";", OnlineValues(m_strAccountNumber))
        Next
        ' Closes the screen after the last delete.
        Me.Close()
    End Sub

#End Region

End Class
