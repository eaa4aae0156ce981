Imports System.Data.OleDb

' The debtor and creditor parts of the account screen: what typing, ticking, leaving a box and the
' slot buttons and pickers do.
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Debtor 1"

    ''' <summary>
    ''' An edit of debtor 1 marks it for SaveAll; the date of birth also refreshes the age.
    ''' </summary>
    Private Sub Debtor1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtD_LAST_NAME1.TextChanged, txtD_FIRST_NAME1.TextChanged, txtD_MAILNAME1.TextChanged, _
        txtD_ADDRESS1.TextChanged, txtD_CITY1.TextChanged, txtD_State1.TextChanged, txtD_Zip1.TextChanged, _
        txtAddress_Date1.TextChanged, txtAddress_Verified_Date1.TextChanged, txtLandlor1.TextChanged, _
        txtLandlor_Date1.TextChanged, txtCountyResidence1.TextChanged, txtD_PHONE11.TextChanged, _
        txtPhone1Date1.TextChanged, txtD_PHONE21.TextChanged, txtPhone2Date1.TextChanged, _
        txtD_SSN1.TextChanged, txtD_DOB1.TextChanged, txtSubPrimeDate11.TextChanged, _
        txtSubPrimeDate21.TextChanged, txtSubSearchDate11.TextChanged, txtSubSearchDate21.TextChanged, _
        txtESearchDate11.TextChanged, txtESearchDate21.TextChanged, txtESearchDate31.TextChanged, _
        txtESearchDate41.TextChanged, txtEResultsDate11.TextChanged, txtEResultsDate21.TextChanged, _
        txtEResultsDate31.TextChanged, txtEResultsDate41.TextChanged, txtD_EMAIL1.TextChanged, _
        txtD_GENDER1.TextChanged, txtD_DL1.TextChanged, txtD_DL_STATE1.TextChanged, txtScore11.TextChanged, _
        txtScore21.TextChanged, txtAKA1.TextChanged, txtUserDefinedD11.TextChanged, _
        txtUserDefinedD12.TextChanged, txtUserDefinedD13.TextChanged, txtUserDefinedD14.TextChanged, _
        txtUserDefinedD15.TextChanged, txtUserDefinedD16.TextChanged, txtUserDefinedD17.TextChanged, _
        txtUserDefinedD18.TextChanged, txtUserDefinedD19.TextChanged, txtUserDefinedD110.TextChanged, _
        txtD_SPOUSE_NAME1.TextChanged, txtD_SPOUSE_SSN1.TextChanged, txtD_SPOUSE_DOB1.TextChanged, _
        txtD_SPOUSE_DL1.TextChanged, txtD_SPOUSE_DL_STATE1.TextChanged, txtENAME1.TextChanged, _
        txtEADDRESS1.TextChanged, txtEPHONE1.TextChanged, txtEDATE1.TextChanged, _
        txtEContact_Name1.TextChanged, txtBANKNAME11.TextChanged, txtBADDRESS11.TextChanged, _
        txtBankPhone11.TextChanged, txtROUTINGNUMBER11.TextChanged, txtACCOUNT11.TextChanged, _
        txtBANKDATE11.TextChanged, txtBANKNAME21.TextChanged, txtBADDRESS21.TextChanged, _
        txtBankPhone21.TextChanged, txtROUTINGNUMBER21.TextChanged, txtACCOUNT21.TextChanged, _
        txtBANKDATE21.TextChanged, txtASSETS11.TextChanged, txtASSETSDATE11.TextChanged, _
        txtASSETS21.TextChanged, txtASSETSDATE21.TextChanged, txtOTHER11.TextChanged, _
        txtOTHER21.TextChanged, txtOTHER31.TextChanged, txtOTHER41.TextChanged, txtOtherDate11.TextChanged, _
        txtOtherDate21.TextChanged, txtOtherDate31.TextChanged, txtOtherDate41.TextChanged, _
        txtDebtorRemarks1.TextChanged, txtSkiptrace_Date1.TextChanged, txtSearch02_Date1.TextChanged, _
        txtSearch03_Date1.TextChanged, txtSearch04_Date1.TextChanged, txtSearch05_Date1.TextChanged, _
        txtSearch06_Date1.TextChanged, txtSearch07_Date1.TextChanged, txtSearch08_Date1.TextChanged, _
        txtSearch09_Date1.TextChanged, txtSearch10_Date1.TextChanged, txtSearch11_Date1.TextChanged, _
        txtSearch12_Date1.TextChanged, txtSearch13_Date1.TextChanged, txtSearch14_Date1.TextChanged, _
        txtSearch15_Date1.TextChanged, cboLastResult1.TextChanged, txtNewNotes1.TextChanged
        ' While m_shoOnShow is 1, text set in these boxes neither marks debtor 1 changed nor
        ' updates the age, so only edits made with the flag off count.
        If m_shoOnShow = 1 Then Exit Sub
        ' LeaveDebtorSlot reads this flag to decide whether to offer saving before debtor 1's slot
        ' takes another debtor.
        m_shoDebtor1Changed = 1
        If sender Is txtD_DOB1 Then
            ' Clearing the date blanks the age. Text that is neither empty nor a date matches
            ' neither test, so the last age shown stays until the text parses again.
            If txtD_DOB1.Text = "" Then lblAge1.Text = ""
            ' IsDate is checked first so DateTime.Parse never sees a half-typed date; both read
            ' the text by the current culture.
            If txtD_DOB1.Text > "" And IsDate(txtD_DOB1.Text) Then
                Dim BirthDate As DateTime = DateTime.Parse(txtD_DOB1.Text)
                ' DateDiff by years counts calendar year boundaries, not whole years lived. For
                ' someone born in December and checked in June, 24 calendar years later, it gives
                ' 24.
                Dim Age As Long = DateDiff(DateInterval.Year, BirthDate, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                ' Here the 24th birthday in that example still lies ahead, since
                ' BirthDate.AddYears(24) is later than Today, so the age drops to 23. On or after
                ' the birthday the count stands.
                If Today < BirthDate.AddYears(CInt(Age)) Then Age = Age - 1
                ' Str puts a leading space before a non-negative number, so Trim is needed to keep
                ' the label from starting with a blank.
                lblAge1.Text = Trim(Str(Age))
            End If
        End If
    End Sub

    ''' <summary>
    ''' A ticked box of debtor 1 marks it for SaveAll. A verified address takes the colour of
    ''' txtAddress_Date1 as on loading, and the judgment and collection boxes exclude each other.
    ''' </summary>
    Private Sub Debtor1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMarkDebtor1.CheckedChanged, chkUpLowD1.CheckedChanged, chkVerifiedAddress1.CheckedChanged, _
        chkDead_End1.CheckedChanged, chkDoEmployment11.CheckedChanged, chkDoEmployment21.CheckedChanged, _
        chkDoEmployment31.CheckedChanged, chkDoEmployment41.CheckedChanged, chkDoSubPrime11.CheckedChanged, _
        chkDoSubPrime21.CheckedChanged, chkSSI1.CheckedChanged, chkDoNotCall1.CheckedChanged, _
        chkSkiptrace_Needed1.CheckedChanged, chkSearch02_Needed1.CheckedChanged, _
        chkSearch03_Needed1.CheckedChanged, chkSearch04_Needed1.CheckedChanged, _
        chkSearch05_Needed1.CheckedChanged, chkSearch06_Needed1.CheckedChanged, _
        chkSearch07_Needed1.CheckedChanged, chkSearch08_Needed1.CheckedChanged, _
        chkSearch09_Needed1.CheckedChanged, chkSearch10_Needed1.CheckedChanged, _
        chkSearch11_Needed1.CheckedChanged, chkSearch12_Needed1.CheckedChanged, _
        chkSearch13_Needed1.CheckedChanged, chkSearch14_Needed1.CheckedChanged, _
        chkSearch15_Needed1.CheckedChanged, chkActivePayment1.CheckedChanged, _
        chkActiveExecution1.CheckedChanged, chkPossExecution1.CheckedChanged, _
        chkIsJudgment1.CheckedChanged, chkIsCollection1.CheckedChanged, chkActiveDebtor1.CheckedChanged
        ' As in Debtor1_TextChanged, ticks set while m_shoOnShow is 1 are ignored, including the
        ' colour and exclusion rules below.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoDebtor1Changed = 1
        If sender Is chkVerifiedAddress1 Then
            If chkVerifiedAddress1.Checked = True Then
                ' The four address boxes take txtAddress_Date1's colour whatever it is at that
                ' moment, so the highlight follows any colour given to that box.
                txtD_ADDRESS1.BackColor = txtAddress_Date1.BackColor
                txtD_CITY1.BackColor = txtAddress_Date1.BackColor
                txtD_State1.BackColor = txtAddress_Date1.BackColor
                txtD_Zip1.BackColor = txtAddress_Date1.BackColor
            Else
                ' txtBackColor's colour is the one the address boxes return to when the address is
                ' no longer verified.
                txtD_ADDRESS1.BackColor = txtBackColor.BackColor
                txtD_CITY1.BackColor = txtBackColor.BackColor
                txtD_State1.BackColor = txtBackColor.BackColor
                txtD_Zip1.BackColor = txtBackColor.BackColor
            End If
        End If
        ' Unticking the other box raises this handler again with that box as sender, but it is
        ' then unchecked, so neither line fires again and the pair cannot loop. Both boxes may
        ' still be unticked together.
        If sender Is chkIsJudgment1 And chkIsJudgment1.Checked = True Then chkIsCollection1.Checked = False
        ' The mirror of the line above: ticking collection clears judgment. The re-entry only sets
        ' m_shoDebtor1Changed again.
        If sender Is chkIsCollection1 And chkIsCollection1.Checked = True Then chkIsJudgment1.Checked = False
    End Sub

    ''' <summary>
    ''' A date box of debtor 1 is checked when it is left and shows the date as loading shows it.
    ''' </summary>
    Private Sub Debtor1Date_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtAddress_Date1.Leave, txtAddress_Verified_Date1.Leave, txtLandlor_Date1.Leave, _
        txtPhone1Date1.Leave, txtPhone2Date1.Leave, txtD_DOB1.Leave, txtSubPrimeDate11.Leave, _
        txtSubPrimeDate21.Leave, txtSubSearchDate11.Leave, txtSubSearchDate21.Leave, _
        txtESearchDate11.Leave, txtESearchDate21.Leave, txtESearchDate31.Leave, txtESearchDate41.Leave, _
        txtEResultsDate11.Leave, txtEResultsDate21.Leave, txtEResultsDate31.Leave, txtEResultsDate41.Leave, _
        txtD_SPOUSE_DOB1.Leave, txtEDATE1.Leave, txtBANKDATE11.Leave, txtBANKDATE21.Leave, _
        txtASSETSDATE11.Leave, txtASSETSDATE21.Leave, txtOtherDate11.Leave, txtOtherDate21.Leave, _
        txtOtherDate31.Leave, txtOtherDate41.Leave, txtSkiptrace_Date1.Leave, txtSearch02_Date1.Leave, _
        txtSearch03_Date1.Leave, txtSearch04_Date1.Leave, txtSearch05_Date1.Leave, txtSearch06_Date1.Leave, _
        txtSearch07_Date1.Leave, txtSearch08_Date1.Leave, txtSearch09_Date1.Leave, txtSearch10_Date1.Leave, _
        txtSearch11_Date1.Leave, txtSearch12_Date1.Leave, txtSearch13_Date1.Leave, txtSearch14_Date1.Leave, _
        txtSearch15_Date1.Leave
        If m_shoOnShow = 1 Then Exit Sub
        ' The text is rewritten only when DateTextOK accepts it and it is not blank. CDate parses
        ' it and CStr gives it back in the culture's short date form, with no time part because
        ' the parsed date's time is midnight; for example, a date typed with dashes comes back
        ' with the culture's separators.
        If DateTextOK(sender) And Trim(sender.Text) > "" Then sender.Text = CStr(CDate(Trim(sender.Text)))
    End Sub

    ''' <summary>
    ''' Names and addresses of debtor 1 are re-cased when chkUpLowD1 asks for it; the address
    ''' lines offered to the judgment follow the address.
    ''' </summary>
    Private Sub Debtor1Text_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtAKA1.Leave, txtD_SPOUSE_NAME1.Leave, txtD_ADDRESS1.Leave, txtD_CITY1.Leave, txtLandlor1.Leave, _
        txtD_State1.Leave, txtD_Zip1.Leave
        ' State and zip boxes are never re-cased but still reach the address refresh below. Blank
        ' text is left alone.
        If chkUpLowD1.Checked = True And Trim(sender.Text) > "" And Not (sender Is txtD_State1 Or sender Is txtD_Zip1) Then
            ' m_strSender is the field shared with UpLow. The text goes in trimmed and
            ' lower-cased, so any capitals typed are dropped, and whatever UpLow leaves there
            ' replaces the box's text.
            m_strSender = Trim(LCase(sender.Text))
            UpLow()
            sender.Text = m_strSender
        End If
        ' This runs whether or not re-casing is on, and after the re-cased text is back in the
        ' box, so PopDebtorPullAddress sees the final text.
        If sender Is txtD_ADDRESS1 Or sender Is txtD_CITY1 Or sender Is txtD_State1 Or sender Is txtD_Zip1 Then PopDebtorPullAddress()
    End Sub

#End Region

#Region "Debtor 2"

    ''' <summary>
    ''' An edit of debtor 2 marks it for SaveAll; the date of birth also refreshes the age.
    ''' </summary>
    Private Sub Debtor2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtD_LAST_NAME2.TextChanged, txtD_FIRST_NAME2.TextChanged, txtD_MAILNAME2.TextChanged, _
        txtD_ADDRESS2.TextChanged, txtD_CITY2.TextChanged, txtD_State2.TextChanged, txtD_Zip2.TextChanged, _
        txtAddress_Date2.TextChanged, txtAddress_Verified_Date2.TextChanged, txtLandlor2.TextChanged, _
        txtLandlor_Date2.TextChanged, txtCountyResidence2.TextChanged, txtD_PHONE12.TextChanged, _
        txtPhone1Date2.TextChanged, txtD_PHONE22.TextChanged, txtPhone2Date2.TextChanged, _
        txtD_SSN2.TextChanged, txtD_DOB2.TextChanged, txtSubPrimeDate12.TextChanged, _
        txtSubPrimeDate22.TextChanged, txtSubSearchDate12.TextChanged, txtSubSearchDate22.TextChanged, _
        txtESearchDate12.TextChanged, txtESearchDate22.TextChanged, txtESearchDate32.TextChanged, _
        txtESearchDate42.TextChanged, txtEResultsDate12.TextChanged, txtEResultsDate22.TextChanged, _
        txtEResultsDate32.TextChanged, txtEResultsDate42.TextChanged, txtD_EMAIL2.TextChanged, _
        txtD_GENDER2.TextChanged, txtD_DL2.TextChanged, txtD_DL_STATE2.TextChanged, txtScore12.TextChanged, _
        txtScore22.TextChanged, txtAKA2.TextChanged, txtUserDefinedD21.TextChanged, _
        txtUserDefinedD22.TextChanged, txtUserDefinedD23.TextChanged, txtUserDefinedD24.TextChanged, _
        txtUserDefinedD25.TextChanged, txtUserDefinedD26.TextChanged, txtUserDefinedD27.TextChanged, _
        txtUserDefinedD28.TextChanged, txtUserDefinedD29.TextChanged, txtUserDefinedD210.TextChanged, _
        txtD_SPOUSE_NAME2.TextChanged, txtD_SPOUSE_SSN2.TextChanged, txtD_SPOUSE_DOB2.TextChanged, _
        txtD_SPOUSE_DL2.TextChanged, txtD_SPOUSE_DL_STATE2.TextChanged, txtENAME2.TextChanged, _
        txtEADDRESS2.TextChanged, txtEPHONE2.TextChanged, txtEDATE2.TextChanged, _
        txtEContact_Name2.TextChanged, txtBANKNAME12.TextChanged, txtBADDRESS12.TextChanged, _
        txtBankPhone12.TextChanged, txtROUTINGNUMBER12.TextChanged, txtACCOUNT12.TextChanged, _
        txtBANKDATE12.TextChanged, txtBANKNAME22.TextChanged, txtBADDRESS22.TextChanged, _
        txtBankPhone22.TextChanged, txtROUTINGNUMBER22.TextChanged, txtACCOUNT22.TextChanged, _
        txtBANKDATE22.TextChanged, txtASSETS12.TextChanged, txtASSETSDATE12.TextChanged, _
        txtASSETS22.TextChanged, txtASSETSDATE22.TextChanged, txtOTHER12.TextChanged, _
        txtOTHER22.TextChanged, txtOTHER32.TextChanged, txtOTHER42.TextChanged, txtOtherDate12.TextChanged, _
        txtOtherDate22.TextChanged, txtOtherDate32.TextChanged, txtOtherDate42.TextChanged, _
        txtDebtorRemarks2.TextChanged, txtSkiptrace_Date2.TextChanged, txtSearch02_Date2.TextChanged, _
        txtSearch03_Date2.TextChanged, txtSearch04_Date2.TextChanged, txtSearch05_Date2.TextChanged, _
        txtSearch06_Date2.TextChanged, txtSearch07_Date2.TextChanged, txtSearch08_Date2.TextChanged, _
        txtSearch09_Date2.TextChanged, txtSearch10_Date2.TextChanged, txtSearch11_Date2.TextChanged, _
        txtSearch12_Date2.TextChanged, txtSearch13_Date2.TextChanged, txtSearch14_Date2.TextChanged, _
        txtSearch15_Date2.TextChanged, cboLastResult2.TextChanged, txtNewNotes2.TextChanged
        ' Same steps as Debtor1_TextChanged, on debtor 2's boxes, m_shoDebtor2Changed and lblAge2.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoDebtor2Changed = 1
        If sender Is txtD_DOB2 Then
            If txtD_DOB2.Text = "" Then lblAge2.Text = ""
            If txtD_DOB2.Text > "" And IsDate(txtD_DOB2.Text) Then
                Dim BirthDate As DateTime = DateTime.Parse(txtD_DOB2.Text)
                Dim Age As Long = DateDiff(DateInterval.Year, BirthDate, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                If Today < BirthDate.AddYears(CInt(Age)) Then Age = Age - 1
                lblAge2.Text = Trim(Str(Age))
            End If
        End If
    End Sub

    ''' <summary>
    ''' A ticked box of debtor 2 marks it for SaveAll. A verified address takes the colour of
    ''' txtAddress_Date2 as on loading, and the judgment and collection boxes exclude each other.
    ''' </summary>
    Private Sub Debtor2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkMarkDebtor2.CheckedChanged, chkUpLowD2.CheckedChanged, chkVerifiedAddress2.CheckedChanged, _
        chkDead_End2.CheckedChanged, chkDoEmployment12.CheckedChanged, chkDoEmployment22.CheckedChanged, _
        chkDoEmployment32.CheckedChanged, chkDoEmployment42.CheckedChanged, chkDoSubPrime12.CheckedChanged, _
        chkDoSubPrime22.CheckedChanged, chkSSI2.CheckedChanged, chkDoNotCall2.CheckedChanged, _
        chkSkiptrace_Needed2.CheckedChanged, chkSearch02_Needed2.CheckedChanged, _
        chkSearch03_Needed2.CheckedChanged, chkSearch04_Needed2.CheckedChanged, _
        chkSearch05_Needed2.CheckedChanged, chkSearch06_Needed2.CheckedChanged, _
        chkSearch07_Needed2.CheckedChanged, chkSearch08_Needed2.CheckedChanged, _
        chkSearch09_Needed2.CheckedChanged, chkSearch10_Needed2.CheckedChanged, _
        chkSearch11_Needed2.CheckedChanged, chkSearch12_Needed2.CheckedChanged, _
        chkSearch13_Needed2.CheckedChanged, chkSearch14_Needed2.CheckedChanged, _
        chkSearch15_Needed2.CheckedChanged, chkActivePayment2.CheckedChanged, _
        chkActiveExecution2.CheckedChanged, chkPossExecution2.CheckedChanged, _
        chkIsJudgment2.CheckedChanged, chkIsCollection2.CheckedChanged, chkActiveDebtor2.CheckedChanged
        ' Same rules as Debtor1_CheckedChanged, on debtor 2's boxes and m_shoDebtor2Changed.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoDebtor2Changed = 1
        If sender Is chkVerifiedAddress2 Then
            If chkVerifiedAddress2.Checked = True Then
                txtD_ADDRESS2.BackColor = txtAddress_Date2.BackColor
                txtD_CITY2.BackColor = txtAddress_Date2.BackColor
                txtD_State2.BackColor = txtAddress_Date2.BackColor
                txtD_Zip2.BackColor = txtAddress_Date2.BackColor
            Else
                txtD_ADDRESS2.BackColor = txtBackColor.BackColor
                txtD_CITY2.BackColor = txtBackColor.BackColor
                txtD_State2.BackColor = txtBackColor.BackColor
                txtD_Zip2.BackColor = txtBackColor.BackColor
            End If
        End If
        ' Clearing the other box re-enters this handler unchecked, so it stops there.
        If sender Is chkIsJudgment2 And chkIsJudgment2.Checked = True Then chkIsCollection2.Checked = False
        If sender Is chkIsCollection2 And chkIsCollection2.Checked = True Then chkIsJudgment2.Checked = False
    End Sub

    ''' <summary>
    ''' A date box of debtor 2 is checked when it is left and shows the date as loading shows it.
    ''' </summary>
    Private Sub Debtor2Date_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtAddress_Date2.Leave, txtAddress_Verified_Date2.Leave, txtLandlor_Date2.Leave, _
        txtPhone1Date2.Leave, txtPhone2Date2.Leave, txtD_DOB2.Leave, txtSubPrimeDate12.Leave, _
        txtSubPrimeDate22.Leave, txtSubSearchDate12.Leave, txtSubSearchDate22.Leave, _
        txtESearchDate12.Leave, txtESearchDate22.Leave, txtESearchDate32.Leave, txtESearchDate42.Leave, _
        txtEResultsDate12.Leave, txtEResultsDate22.Leave, txtEResultsDate32.Leave, txtEResultsDate42.Leave, _
        txtD_SPOUSE_DOB2.Leave, txtEDATE2.Leave, txtBANKDATE12.Leave, txtBANKDATE22.Leave, _
        txtASSETSDATE12.Leave, txtASSETSDATE22.Leave, txtOtherDate12.Leave, txtOtherDate22.Leave, _
        txtOtherDate32.Leave, txtOtherDate42.Leave, txtSkiptrace_Date2.Leave, txtSearch02_Date2.Leave, _
        txtSearch03_Date2.Leave, txtSearch04_Date2.Leave, txtSearch05_Date2.Leave, txtSearch06_Date2.Leave, _
        txtSearch07_Date2.Leave, txtSearch08_Date2.Leave, txtSearch09_Date2.Leave, txtSearch10_Date2.Leave, _
        txtSearch11_Date2.Leave, txtSearch12_Date2.Leave, txtSearch13_Date2.Leave, txtSearch14_Date2.Leave, _
        txtSearch15_Date2.Leave
        If m_shoOnShow = 1 Then Exit Sub
        ' Same rewrite as Debtor1Date_Leave: only accepted, non-blank text is put back through
        ' CDate and CStr.
        If DateTextOK(sender) And Trim(sender.Text) > "" Then sender.Text = CStr(CDate(Trim(sender.Text)))
    End Sub

    ''' <summary>
    ''' Names and addresses of debtor 2 are re-cased when chkUpLowD2 asks for it; the address
    ''' lines offered to the judgment follow the address.
    ''' </summary>
    Private Sub Debtor2Text_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtAKA2.Leave, txtD_SPOUSE_NAME2.Leave, txtD_ADDRESS2.Leave, txtD_CITY2.Leave, txtLandlor2.Leave, _
        txtD_State2.Leave, txtD_Zip2.Leave
        ' State and zip are excluded from re-casing here too; the text goes through m_strSender
        ' and UpLow as for debtor 1.
        If chkUpLowD2.Checked = True And Trim(sender.Text) > "" And Not (sender Is txtD_State2 Or sender Is txtD_Zip2) Then
            m_strSender = Trim(LCase(sender.Text))
            UpLow()
            sender.Text = m_strSender
        End If
        ' The address refresh runs on leaving any of the four address boxes, with or without
        ' re-casing.
        If sender Is txtD_ADDRESS2 Or sender Is txtD_CITY2 Or sender Is txtD_State2 Or sender Is txtD_Zip2 Then PopDebtorPullAddress()
    End Sub

#End Region

#Region "Debtor 2 names"

    ''' <summary>
    ''' Debtor 2's twin of Debtor1Name_Leave.
    ''' </summary>
    Private Sub Debtor2Name_Leave(sender As Object, e As EventArgs) Handles txtD_LAST_NAME2.Leave, txtD_FIRST_NAME2.Leave
        ' This handler has no m_shoOnShow check, so it acts on every leave of either name box.
        If chkUpLowD2.Checked = True And Trim(sender.text) > "" Then
            m_strSender = Trim(LCase(sender.text))
            UpLow()
            sender.text = m_strSender
        End If

        ' The mail name is rebuilt when it is empty or holds only one of the two names. For
        ' example, with first name X and last name Y, a mail name of just "Y" becomes "X Y". Trim
        ' drops the space when one name is empty.
        If Trim(txtD_MAILNAME2.Text) = "" Or
            Trim(txtD_MAILNAME2.Text) = Trim(txtD_LAST_NAME2.Text) Or
            Trim(txtD_MAILNAME2.Text) = Trim(txtD_FIRST_NAME2.Text) Then
            txtD_MAILNAME2.Text = Trim(txtD_FIRST_NAME2.Text & " " & txtD_LAST_NAME2.Text)
        End If

        ' m_strDebtor2LastNameChanged and m_strDebtor2FirstNameChanged hold the names as they were
        ' at the last rebuild. Any difference overwrites the mail name, even a hand-typed one. A
        ' custom mail name therefore lasts only while both names stay as recorded.
        If Trim(txtD_LAST_NAME2.Text) <> m_strDebtor2LastNameChanged Or
            Trim(txtD_FIRST_NAME2.Text) <> m_strDebtor2FirstNameChanged Then
            txtD_MAILNAME2.Text = Trim(txtD_FIRST_NAME2.Text & " " & txtD_LAST_NAME2.Text)
            ' The names are recorded trimmed, which matches the trimmed comparison above, so
            ' leaving a box again without an edit does not rebuild the mail name.
            m_strDebtor2LastNameChanged = Trim(txtD_LAST_NAME2.Text)
            m_strDebtor2FirstNameChanged = Trim(txtD_FIRST_NAME2.Text)
        End If

        ' This runs on every leave of either name box, whether or not anything changed, after the
        ' mail name is settled.
        NameDebtorTab2()

        ' PopDebtorPullName runs last, so it sees the re-cased names and the final mail name.
        PopDebtorPullName()
    End Sub

#End Region

#Region "Creditors"

    ''' <summary>
    ''' An edit of creditor 1 marks it for SaveAll.
    ''' </summary>
    Private Sub Creditor1_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtC_CreditorsIDName1.TextChanged, txtC_PrimaryLastName1.TextChanged, _
        txtC_PrimaryFirstName1.TextChanged, txtC_PrimaryMailname11.TextChanged, _
        txtC_PrimaryMailname21.TextChanged, txtC_PrimaryEmail1.TextChanged, _
        txtC_PrimaryPhone11.TextChanged, txtC_PrimaryPhone21.TextChanged, _
        txtC_PrimaryAddress11.TextChanged, txtC_PrimaryAddress21.TextChanged, _
        txtC_PrimaryCity1.TextChanged, txtC_PrimaryState1.TextChanged, txtC_PrimaryZip1.TextChanged, _
        txtC_PrimarySSN1.TextChanged, txtC_PrimaryDOB1.TextChanged, txtCreditorOther1.TextChanged, _
        chkActiveCreditor1.CheckedChanged, chkCreditorMarked1.CheckedChanged, chkUpLowC1.CheckedChanged, _
        rdoNoUpdates1.CheckedChanged, rdoMonthlyUpdates1.CheckedChanged, _
        rdoQuarterlyUpdates1.CheckedChanged, rdoBiAnnualUpdates1.CheckedChanged, _
        rdoAnnualUpdates1.CheckedChanged
        ' Ticks and update-frequency choices count as edits here, the same as typing.
        If m_shoOnShow = 1 Then Exit Sub
        ' Nothing else is done on an edit; the flag only marks creditor 1 for saving.
        m_shoCreditor1Changed = 1
    End Sub

    ''' <summary>
    ''' Names and addresses of creditor 1 are re-cased when chkUpLowC1 asks for it.
    ''' </summary>
    Private Sub Creditor1Text_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtC_PrimaryLastName1.Leave, txtC_PrimaryFirstName1.Leave, txtC_PrimaryMailname11.Leave, _
        txtC_PrimaryMailname21.Leave, txtC_PrimaryAddress11.Leave, txtC_PrimaryAddress21.Leave, _
        txtC_PrimaryCity1.Leave
        ' Every box this handler serves is re-cased, since state and zip are not among them. Blank
        ' text is skipped.
        If chkUpLowC1.Checked = True And Trim(sender.Text) > "" Then
            ' The same m_strSender round trip as for the debtors: the text is trimmed and
            ' lower-cased, then UpLow's result is put back.
            m_strSender = Trim(LCase(sender.Text))
            UpLow()
            sender.Text = m_strSender
        End If
    End Sub

    ''' <summary>
    ''' An edit of creditor 2 marks it for SaveAll.
    ''' </summary>
    Private Sub Creditor2_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtC_CreditorsIDName2.TextChanged, txtC_PrimaryLastName2.TextChanged, _
        txtC_PrimaryFirstName2.TextChanged, txtC_PrimaryMailname12.TextChanged, _
        txtC_PrimaryMailname22.TextChanged, txtC_PrimaryEmail2.TextChanged, _
        txtC_PrimaryPhone12.TextChanged, txtC_PrimaryPhone22.TextChanged, _
        txtC_PrimaryAddress12.TextChanged, txtC_PrimaryAddress22.TextChanged, _
        txtC_PrimaryCity2.TextChanged, txtC_PrimaryState2.TextChanged, txtC_PrimaryZip2.TextChanged, _
        txtC_PrimarySSN2.TextChanged, txtC_PrimaryDOB2.TextChanged, txtCreditorOther2.TextChanged, _
        chkActiveCreditor2.CheckedChanged, chkCreditorMarked2.CheckedChanged, chkUpLowC2.CheckedChanged, _
        rdoNoUpdates2.CheckedChanged, rdoMonthlyUpdates2.CheckedChanged, _
        rdoQuarterlyUpdates2.CheckedChanged, rdoBiAnnualUpdates2.CheckedChanged, _
        rdoAnnualUpdates2.CheckedChanged
        ' Same rule as Creditor1_Changed, for creditor 2.
        If m_shoOnShow = 1 Then Exit Sub
        m_shoCreditor2Changed = 1
    End Sub

    ''' <summary>
    ''' Names and addresses of creditor 2 are re-cased when chkUpLowC2 asks for it.
    ''' </summary>
    Private Sub Creditor2Text_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtC_PrimaryLastName2.Leave, txtC_PrimaryFirstName2.Leave, txtC_PrimaryMailname12.Leave, _
        txtC_PrimaryMailname22.Leave, txtC_PrimaryAddress12.Leave, txtC_PrimaryAddress22.Leave, _
        txtC_PrimaryCity2.Leave
        ' Same round trip through m_strSender and UpLow, driven by chkUpLowC2.
        If chkUpLowC2.Checked = True And Trim(sender.Text) > "" Then
            m_strSender = Trim(LCase(sender.Text))
            UpLow()
            sender.Text = m_strSender
        End If
    End Sub

    ''' <summary>
    ''' Another creditor of the list goes into slot 1: the one leaving is released, the judgment
    ''' takes the new creditor's ID and the payments are worked out again, as on removal.
    ''' </summary>
    Private Sub Creditor1Picker_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboActiveCreditor1.SelectedIndexChanged, cboInActiveCreditor1.SelectedIndexChanged
        Dim strID As String

        ' An index below zero means no item is selected, so there is no ID to read. Both the
        ' active and the inactive picker come here.
        If m_shoOnShow = 1 Or sender.SelectedIndex < 0 Then Exit Sub
        strID = ListItemID(sender.Text)
        ' Picking the creditor already in the slot does nothing, so its unsaved edits are not
        ' wiped by a reload. An item without a "#" gives an empty ID and is ignored.
        If strID = "" Or strID = m_strCreditor1ID Then Exit Sub

        ' NewCreditor1 runs while m_strCreditor1ID still holds the outgoing creditor's ID. The new
        ' ID is stored only afterwards.
        NewCreditor1()
        ' The ID is stored before PopulateCreditor1 is called, so the populate step runs with the
        ' new creditor's ID in place.
        m_strCreditor1ID = strID
        txtJudgmentCreditor1ID.Text = strID
        PopulateCreditor1()
        ' This copy is made after PopulateCreditor1 has filled txtC_CreditorsIDName1, so the
        ' account shows the new creditor's name.
        txtCreditorsIDName1.Text = txtC_CreditorsIDName1.Text
        ' UpdatePayments comes last, once the slot and the judgment both carry the new creditor.
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' Slot 2's twin of Creditor1Picker_SelectedIndexChanged.
    ''' </summary>
    Private Sub Creditor2Picker_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboActiveCreditor2.SelectedIndexChanged, cboInActiveCreditor2.SelectedIndexChanged
        Dim strID As String

        ' The same rules as slot 1: a negative index is ignored, and both pickers for slot 2 come
        ' here.
        If m_shoOnShow = 1 Or sender.SelectedIndex < 0 Then Exit Sub
        strID = ListItemID(sender.Text)
        ' Re-picking the creditor already in slot 2, or an item with no ID, changes nothing.
        If strID = "" Or strID = m_strCreditor2ID Then Exit Sub

        ' Same order as slot 1: the slot is emptied under the old ID, and the new ID is set before
        ' populating.
        NewCreditor2()
        m_strCreditor2ID = strID
        txtJudgmentCreditor2ID.Text = strID
        PopulateCreditor2()
        txtCreditorsIDName2.Text = txtC_CreditorsIDName2.Text
        UpdatePayments()
    End Sub

    ''' <summary>
    ''' Empties a creditor slot for a creditor typed in by hand; SaveCreditor1/2 gives it its ID and
    ''' puts its name on the account.
    ''' </summary>
    Private Sub cmdAddNewCreditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdAddNewCreditor1.Click, cmdAddNewCreditor2.Click
        ' Any sender other than cmdAddNewCreditor1 is taken as cmdAddNewCreditor2.
        If sender Is cmdAddNewCreditor1 Then
            NewCreditor1()
            ' The account's creditor name box shows this placeholder until the creditor is saved.
            txtCreditorsIDName1.Text = "Unassigned Creditor"
            ' Focus goes to the creditor's own ID name box, which is the first thing to type for a
            ' new creditor.
            txtC_CreditorsIDName1.Focus()
        Else
            NewCreditor2()
            txtCreditorsIDName2.Text = "Unassigned Creditor"
            txtC_CreditorsIDName2.Focus()
        End If
    End Sub

#End Region

#Region "Debtor list and slot buttons"

    ''' <summary>
    ''' The text after the last "#" of a list item (the ID the lists carry).
    ''' </summary>
    Private Function ListItemID(ByVal strItem As String) As String
        ' An item with no "#" has no ID. Callers treat the empty result as "nothing to do".
        If InStr(strItem, "#") = 0 Then Return ""
        ' InStrRev finds the last "#", so a name that itself contains "#" still yields only the
        ' trailing ID. For example, "Suite #4 Co" followed by spaces and "#57" gives "57"; Trim
        ' drops the padding.
        Return Trim(Mid(strItem, InStrRev(strItem, "#") + 1))
    End Function

    ''' <summary>
    ''' Before a debtor slot takes another debtor: unsaved edits are offered for saving, as
    ''' cmdRemove does, and the debtor leaving the slot is released (WhoOpened).
    ''' </summary>
    Private Sub LeaveDebtorSlot(ByVal shoSlot As Short)
        Dim strSQL As String
        Dim strID As String
        Dim strName As String
        ' The values are bound to the "?" marks in order, so they must be added in the order the
        ' marks appear in the SQL.
        Dim lstValues As New List(Of Object)

        If shoSlot = 1 Then
            ' The ID is taken from the box on the tab, not from m_strDebtor1ID, so it names the
            ' debtor actually shown.
            strID = txtIdNumber1.Text
            strName = Trim(txtD_FIRST_NAME1.Text & " " & txtD_LAST_NAME1.Text)
            ' Either debtor edits or letter edits trigger the question. Answering No keeps
            ' nothing; the slot is then refilled by the caller.
            If m_shoDebtor1Changed = 1 Or m_shoDebtor1LettersChanged = 1 Then
                If MsgBox("Do you want to save changes to " & strName & " first?", MsgBoxStyle.YesNo, "Save Debtor?") = MsgBoxResult.Yes Then
                    ' m_strDebtor1ID is set from the box before CheckDebtor1 and SaveDebtor1 run,
                    ' so they work on the debtor shown.
                    m_strDebtor1ID = strID
                    CheckDebtor1()
                    SaveDebtor1()
                    ' The letters flag is set to 1 whatever it was, so SaveDebtor1Letters runs
                    ' with it set even when only debtor fields were edited.
                    m_shoDebtor1LettersChanged = 1
                    SaveDebtor1Letters()
                    ' The ID is read back after saving, so a debtor that was new before the save
                    ' is released under the ID it now has.
                    strID = m_strDebtor1ID
                End If
            End If
            ' A blank ID skips the release below, so a slot with m_shoIsLockedD1 set leaves
            ' WhoOpened untouched.
            If m_shoIsLockedD1 = 1 Then strID = ""
        Else
            ' Slot 2 follows the same steps with its own boxes, flags and save routines.
            strID = txtIdNumber2.Text
            strName = Trim(txtD_FIRST_NAME2.Text & " " & txtD_LAST_NAME2.Text)
            If m_shoDebtor2Changed = 1 Or m_shoDebtor2LettersChanged = 1 Then
                If MsgBox("Do you want to save changes to " & strName & " first?", MsgBoxStyle.YesNo, "Save Debtor?") = MsgBoxResult.Yes Then
                    m_strDebtor2ID = strID
                    CheckDebtor2()
                    SaveDebtor2()
                    m_shoDebtor2LettersChanged = 1
                    SaveDebtor2Letters()
                    strID = m_strDebtor2ID
                End If
            End If
            ' As for slot 1, m_shoIsLockedD2 set means WhoOpened is left as it is.
            If m_shoIsLockedD2 = 1 Then strID = ""
        End If

        ' Nothing is released for an empty slot, and nothing when a database above 1 has no
        ' internet connection.
        If strID > "" And Not (p_shoDataBase > 1 And p_shoHasInternet = 0) Then
            ' WhoOpened is emptied for this debtor; the statement and its values pass through
            ' AddOnlineFilter before they run.
            strSQL = "UPDATE Debtors SET WhoOpened = '' WHERE IDNumber = ?"
            lstValues.Add(strID)
            AddOnlineFilter(strSQL, lstValues)
            ExecuteCommandDebt(strSQL, lstValues.ToArray())
        End If
    End Sub

    ''' <summary>
    ''' Opens a debtor of the account into a debtor tab: the tab that already shows it, else the
    ''' slot other than the one filled last (m_shoLastPop), so the two newest stay on screen.
    ''' </summary>
    Private Sub OpenDebtor(ByVal strID As String)
        Dim shoSlot As Short

        ' An empty ID, such as an item with no "#", opens nothing.
        If strID = "" Then Exit Sub
        ' A debtor already on a tab is only brought forward. Nothing is reloaded, so edits on that
        ' tab stay.
        If txtIdNumber1.Text = strID Then
            tbcMain.SelectTab(TabDebtor1)
            Exit Sub
        End If
        If txtIdNumber2.Text = strID Then
            tbcMain.SelectTab(TabDebtor2)
            Exit Sub
        End If

        shoSlot = 1
        ' The slot choice works like this: slot 1 empty gives 1; slot 1 filled and slot 2 empty
        ' gives 2; both filled gives 2 if m_shoLastPop is 1, else 1. The slot filled last is
        ' therefore kept.
        If txtIdNumber1.Text > "" And (txtIdNumber2.Text = "" Or m_shoLastPop = 1) Then shoSlot = 2
        ' The outgoing debtor is offered for saving and released before the boxes are overwritten.
        LeaveDebtorSlot(shoSlot)

        If shoSlot = 1 Then
            ' The ID is set before PopulateDebtor1 and PopulateDebtor1Letters are called.
            m_strDebtor1ID = strID
            ' Recording slot 1 as last filled makes the next open or new debtor go to slot 2 when
            ' both slots are filled.
            m_shoLastPop = 1
            PopulateDebtor1()
            PopulateDebtor1Letters()
            ' The flags are reset after populating, so text set by the populate steps does not
            ' count as an edit.
            m_shoDebtor1Changed = 0
            m_shoDebtor1LettersChanged = 0
            tbcMain.SelectTab(TabDebtor1)
        Else
            ' Slot 2 follows the same order: ID, m_shoLastPop, populate, then the flags reset.
            m_strDebtor2ID = strID
            m_shoLastPop = 2
            PopulateDebtor2()
            PopulateDebtor2Letters()
            m_shoDebtor2Changed = 0
            m_shoDebtor2LettersChanged = 0
            tbcMain.SelectTab(TabDebtor2)
        End If
    End Sub

    ''' <summary>
    ''' A double-click opens the chosen debtor of the account's list through OpenDebtor; with
    ''' nothing selected there is nothing to open.
    ''' </summary>
    Private Sub lstDebtorList_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles lstDebtorList.MouseDoubleClick
        If lstDebtorList.SelectedIndex < 0 Then Exit Sub
        OpenDebtor(ListItemID(lstDebtorList.Text))
    End Sub

    ''' <summary>
    ''' A debtor picked from all debtors joins this account (its DebtorIndex row, the debtor list
    ''' and the payer lists) and opens in a debtor tab.
    ''' </summary>
    Private Sub DebtorPicker_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboActiveDebtor.SelectedIndexChanged, cboInActiveDebtor.SelectedIndexChanged
        Dim strID As String
        Dim objItem As Object

        ' A negative index means no item is selected; this check serves both the active and the
        ' inactive picker.
        If m_shoOnShow = 1 Or sender.SelectedIndex < 0 Then Exit Sub
        strID = ListItemID(sender.Text)
        If strID = "" Then Exit Sub

        ' A debtor already on the account is only opened, so no second DebtorIndex row is inserted
        ' for it.
        For Each objItem In lstDebtorList.Items
            If ListItemID(objItem.ToString) = strID Then
                OpenDebtor(strID)
                Exit Sub
            End If
        Next

        ' For a database above 1, the connection is checked afresh, with TimerInternet off during
        ' the check. Without a connection nothing is inserted.
        If p_shoDataBase > 1 Then
            TimerInternet.Enabled = False
            CheckInternet()
            If p_shoHasInternet = 0 Then Exit Sub
            TimerInternet.Enabled = True
        End If
        ' The values fill the three "?" marks in order. If ExecuteCommandDebt reports failure, the
        ' lists and tabs are left unchanged.
        If Not ExecuteCommandDebt("INSERT INTO DebtorIndex (AccountNumber, IDNumber, OnlineID) VALUES (?, ?, ?)",
                                  m_strAccountNumber, strID, p_strOnlineID(p_shoDataBase)) Then Exit Sub
        ' The picker's item text is added as it stands, so the new list item keeps the "#" and ID
        ' that ListItemID reads back.
        lstDebtorList.Items.Add(sender.Text)
        ' The payer lists are rebuilt after the debtor list gains its item, so they include the
        ' new debtor.
        PopulateDebtorPayCombos()
        OpenDebtor(strID)
    End Sub

    ''' <summary>
    ''' Empties a debtor tab for a new debtor (an empty slot first, else the slot not filled last);
    ''' SaveDebtor1/2 gives it its ID and ties it to the account.
    ''' </summary>
    Private Sub cmdAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddNew.Click
        Dim shoSlot As Short

        ' The same slot rule as OpenDebtor: an empty slot 1 first, else the slot not filled last.
        shoSlot = 1
        If txtIdNumber1.Text > "" And (txtIdNumber2.Text = "" Or m_shoLastPop = 1) Then shoSlot = 2
        ' The debtor leaving the slot is offered for saving and released before the boxes are
        ' cleared.
        LeaveDebtorSlot(shoSlot)

        If shoSlot = 1 Then
            ClearDebtor1()
            ClearDebtor1Letters()
            EnableDebtor1()
            ' A blank ID marks the slot as not yet saved; LeaveDebtorSlot and OpenDebtor then find
            ' no ID for it.
            m_strDebtor1ID = ""
            m_shoLastPop = 1
            ' Ticking this box raises Debtor1_CheckedChanged, which can set m_shoDebtor1Changed.
            ' The flag is reset two lines below, so neither the tick nor the cleared boxes count
            ' as an edit.
            chkActiveDebtor1.Checked = True
            ' m_shoDebtor1New is set for the save routines; m_shoLastPop makes the next debtor go
            ' to the other slot.
            m_shoDebtor1New = 1
            m_shoDebtor1Changed = 0
            ' The tab caption is reset because it may still name the debtor that was cleared out.
            TabDebtor1.Text = "  Debtor 1  "
            tbcMain.SelectTab(TabDebtor1)
            txtD_LAST_NAME1.Focus()
        Else
            ' Slot 2 gets the same steps, with its flag reset after the tick for the same reason
            ' as slot 1.
            ClearDebtor2()
            ClearDebtor2Letters()
            EnableDebtor2()
            m_strDebtor2ID = ""
            m_shoLastPop = 2
            chkActiveDebtor2.Checked = True
            m_shoDebtor2New = 1
            m_shoDebtor2Changed = 0
            TabDebtor2.Text = "  Debtor 2  "
            tbcMain.SelectTab(TabDebtor2)
            txtD_LAST_NAME2.Focus()
        End If
    End Sub

#End Region

#Region "Employers and banks"

    ''' <summary>
    ''' The employer and bank pickers offer the names and addresses list (Garnishees: an employer
    ''' or a bank is whom a wage or bank garnishment goes to), each item the list name, 100 spaces,
    ''' "#" and the record's IdNumber, as frmRPGarnishees lists them.
    ''' </summary>
    Private Sub EmployOrBank_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboEmployer1.DropDown, cboEmployer2.DropDown, cboBank11.DropDown, cboBank21.DropDown, _
        cboBank12.DropDown, cboBank22.DropDown
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim lngCount As Integer
        Dim lstValues As New List(Of Object)

        ' With no connection on a database above 1, the list is not rebuilt and keeps whatever
        ' items it already had.
        If p_shoDataBase > 1 And p_shoHasInternet = 0 Then Exit Sub
        strSQL = "SELECT IdNumber, ListName FROM Garnishees"
        If p_shoDataBase > 1 Then
            ' For a database above 1, only the garnishees of the current online ID are listed.
            strSQL = strSQL & " WHERE OnlineID = ?"
            lstValues.Add(p_strOnlineID(p_shoDataBase))
        End If
        strSQL = strSQL & " ORDER BY ListName"
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())

        ' The list is rebuilt each time it drops down, so additions made elsewhere appear without
        ' reopening the form.
        sender.Items.Clear()
        For lngCount = 0 To recSelect.Rows.Count - 1
            ' Space(100) pushes the "#ID" past the visible width of the list. For example, list
            ' name N with IdNumber 12 becomes N, 100 spaces, then "#12", and ListItemID reads back
            ' "12".
            sender.Items.Add(Trim(recSelect.Rows(lngCount)("ListName").ToString) & Space(100) & "#" & Trim(recSelect.Rows(lngCount)("IdNumber").ToString))
        Next
    End Sub

    ''' <summary>
    ''' A picked employer or bank fills the debtor's employer or bank boxes and its ID box, and marks
    ''' the debtor changed. cboBankXY is bank X of debtor Y, as txtBANKNAMEXY.
    ''' </summary>
    Private Sub EmployOrBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboEmployer1.SelectedIndexChanged, cboEmployer2.SelectedIndexChanged, cboBank11.SelectedIndexChanged, _
        cboBank21.SelectedIndexChanged, cboBank12.SelectedIndexChanged, cboBank22.SelectedIndexChanged
        Dim recSelect As DataTable
        Dim strSQL As String
        Dim strID As String
        Dim strName As String
        Dim strAddress As String
        Dim lstValues As New List(Of Object)

        ' An index below zero means no item is selected, as after the list is cleared, so there is
        ' nothing to look up.
        If m_shoOnShow = 1 Or sender.SelectedIndex < 0 Then Exit Sub
        strID = ListItemID(sender.Text)
        If strID = "" Then Exit Sub

        strSQL = "SELECT ListName, FullName, Contact, Address1, Address2, Phone1 FROM Garnishees WHERE IdNumber = ?"
        lstValues.Add(strID)
        ' The lookup goes through AddOnlineFilter like the release in LeaveDebtorSlot. The ID
        ' value is added first, to match the first "?".
        AddOnlineFilter(strSQL, lstValues)
        recSelect = FillTableDebt(strSQL, lstValues.ToArray())
        ' If no row matches, such as a record removed since the list was filled, the boxes are
        ' left unchanged.
        If recSelect.Rows.Count = 0 Then Exit Sub

        With recSelect.Rows(0)
            strName = Trim(.Item("FullName").ToString)
            ' FullName is preferred; ListName fills in when it is blank.
            If strName = "" Then strName = Trim(.Item("ListName").ToString)
            ' The two address lines are joined with a space and trimmed, so an empty second line
            ' gives just the first.
            strAddress = Trim(Trim(.Item("Address1").ToString) & " " & Trim(.Item("Address2").ToString))
            ' The case is chosen by the control's Name, so these strings must match the designer
            ' names. A sender with no matching name fills nothing.
            Select Case sender.Name
                Case "cboEmployer1"
                    txtENAME1.Text = strName
                    txtEADDRESS1.Text = strAddress
                    txtEPHONE1.Text = Trim(.Item("Phone1").ToString)
                    txtEContact_Name1.Text = Trim(.Item("Contact").ToString)
                    txtEmployID1.Text = strID
                Case "cboEmployer2"
                    txtENAME2.Text = strName
                    txtEADDRESS2.Text = strAddress
                    txtEPHONE2.Text = Trim(.Item("Phone1").ToString)
                    txtEContact_Name2.Text = Trim(.Item("Contact").ToString)
                    txtEmployID2.Text = strID
                ' Banks get no contact box, only name, address, phone and ID.
                Case "cboBank11"
                    txtBANKNAME11.Text = strName
                    txtBADDRESS11.Text = strAddress
                    txtBankPhone11.Text = Trim(.Item("Phone1").ToString)
                    txtBankID11.Text = strID
                Case "cboBank21"
                    txtBANKNAME21.Text = strName
                    txtBADDRESS21.Text = strAddress
                    txtBankPhone21.Text = Trim(.Item("Phone1").ToString)
                    txtBankID21.Text = strID
                Case "cboBank12"
                    txtBANKNAME12.Text = strName
                    txtBADDRESS12.Text = strAddress
                    txtBankPhone12.Text = Trim(.Item("Phone1").ToString)
                    txtBankID12.Text = strID
                Case "cboBank22"
                    txtBANKNAME22.Text = strName
                    txtBADDRESS22.Text = strAddress
                    txtBankPhone22.Text = Trim(.Item("Phone1").ToString)
                    txtBankID22.Text = strID
            End Select
        End With
        ' The ID boxes are not among the TextChanged sources, so the flag is set here. This
        ' ensures a change of ID alone, even with the same name, still marks the debtor for
        ' saving. Any other sender is taken as debtor 2.
        If sender Is cboEmployer1 Or sender Is cboBank11 Or sender Is cboBank21 Then m_shoDebtor1Changed = 1 Else m_shoDebtor2Changed = 1
    End Sub

#End Region

End Class
