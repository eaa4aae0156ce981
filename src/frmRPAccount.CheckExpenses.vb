Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

#Region "Methods"
    ''' <summary>
    ''' Builds the saved copy of each of the 18 expense and 14 non-expense memo boxes: the text is
    ''' trimmed and every single quote is doubled. Example: " O'Brien's fee " is stored as
    ''' "O''Brien''s fee". The text boxes themselves are not changed.
    ''' </summary>
    Private Sub CheckExpenses()
        ' i is the 1-based character position used by Mid. All 32 blocks share it, and each For
        ' statement sets it back to 1, so the value left over from the previous memo never
        ' matters.
        Dim i As Short
        ' sString holds the trimmed text of the memo being processed. Every block assigns it
        ' before reading it, so no memo's text leaks into the next block.
        Dim sString As String
        ' TempString collects the escaped copy one character at a time. It is read only inside the
        ' quote branch, after being emptied there.
        Dim TempString As String
        ' TempChar is a one-character String taken from Mid, so it can be compared directly with
        ' the apostrophe literal.
        Dim TempChar As String
        ' iLen fixes the loop bound once per memo. The loop only appends to TempString and never
        ' changes sString, so the bound stays equal to the text's length the whole time.
        Dim iLen As Short

        ' Shows the wait cursor while all 32 memo boxes are processed. It is set back at the end
        ' of the method.
        Cursor.Current = Cursors.WaitCursor

        'ExpenseMemo1
        sString = Trim(txtExpenseMemo1.Text)
        ' The field first gets the trimmed text. When the text has no quote, this stays as the
        ' final value, and an empty box stores "".
        m_strTxtExpenseMemo1 = Trim(txtExpenseMemo1.Text)
        ' The rebuild runs only when at least one quote is present. InStr returns 0 for an empty
        ' string or when no quote is found.
        If InStr(sString, "'") > 0 Then
            ' Cleared for each memo, because TempString still holds the previous memo's result.
            TempString = ""
            ' The length is taken after Trim and is held in a Short, so the loop counts to at most
            ' 32,767 characters.
            iLen = Len(sString)
            ' Mid is 1-based, so the loop runs from 1 to the length inclusive.
            For i = 1 To iLen
                ' Because i runs from 1 to the exact length, Mid never reads past the end and
                ' always returns exactly one character.
                TempChar = Mid(sString, i, 1)
                ' Only the apostrophe itself matches. Double quotes, backslashes and every other
                ' character fall through to the plain copy below.
                If TempChar = "'" Then
                    ' Writes an extra quote before the original one, so each ' becomes ''. Other
                    ' characters are copied once, in order.
                    TempString = TempString & "'"
                End If
                ' This copy runs for every character, including each quote after its extra one.
                ' Tracing "It's" gives I, It, It' then It'' at the quote, then It''s. The result
                ' is always the input length plus the number of quotes, here 4 + 1 = 5.
                TempString = TempString & TempChar
            Next i
            ' Replaces the trimmed copy from above. A memo of "''" (two quotes) becomes "''''".
            m_strTxtExpenseMemo1 = TempString
        End If

        'ExpenseMemo2
        sString = Trim(txtExpenseMemo2.Text)
        ' Same trim and quote doubling as ExpenseMemo1. Each block reads only its own text box and
        ' writes only its own field.
        m_strTxtExpenseMemo2 = Trim(txtExpenseMemo2.Text)
        ' The InStr test only skips work. A quote-free text run through the loop would come out
        ' unchanged, which is the same trimmed value already stored on the line above.
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    ' A quote at the very start or end survives Trim and is doubled like any
                    ' other, so "'abc'" becomes "''abc''".
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' This assignment replaces the field only when a quote was found. Otherwise the field
            ' keeps the trimmed text from the line before the If.
            m_strTxtExpenseMemo2 = TempString
        End If

        'ExpenseMemo3
        sString = Trim(txtExpenseMemo3.Text)
        m_strTxtExpenseMemo3 = Trim(txtExpenseMemo3.Text)
        ' Spaces around the quote are trimmed first, so a box holding "  '  " searches "'" and
        ' stores "''".
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' Each field is rebuilt from its own text box every time, so calling the method twice
            ' yields the same values. Running an already stored value through these steps would
            ' double its quotes again, turning '' into ''''.
            m_strTxtExpenseMemo3 = TempString
        End If

        'ExpenseMemo4
        sString = Trim(txtExpenseMemo4.Text)
        m_strTxtExpenseMemo4 = Trim(txtExpenseMemo4.Text)
        ' InStr returns the position of the first quote, but only whether it is above zero is used
        ' here; the loop then finds every quote by itself.
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo4 = TempString
        End If

        'ExpenseMemo5
        sString = Trim(txtExpenseMemo5.Text)
        m_strTxtExpenseMemo5 = Trim(txtExpenseMemo5.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo5 = TempString
        End If

        'ExpenseMemo6
        sString = Trim(txtExpenseMemo6.Text)
        m_strTxtExpenseMemo6 = Trim(txtExpenseMemo6.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' Separate quotes are each doubled where they stand, so "Joe's 'draft' copy" stores
            ' "Joe''s ''draft'' copy".
            m_strTxtExpenseMemo6 = TempString
        End If

        'ExpenseMemo7
        sString = Trim(txtExpenseMemo7.Text)
        m_strTxtExpenseMemo7 = Trim(txtExpenseMemo7.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' Text that already contains paired quotes is doubled again, so a memo typed as
            ' "O''Neil" stores "O''''Neil".
            m_strTxtExpenseMemo7 = TempString
        End If

        'ExpenseMemo8
        sString = Trim(txtExpenseMemo8.Text)
        m_strTxtExpenseMemo8 = Trim(txtExpenseMemo8.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo8 = TempString
        End If

        'ExpenseMemo9
        sString = Trim(txtExpenseMemo9.Text)
        m_strTxtExpenseMemo9 = Trim(txtExpenseMemo9.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' Only the ends are trimmed; spaces inside the text are kept, so "  a ' b  " stores "a
            ' '' b".
            m_strTxtExpenseMemo9 = TempString
        End If

        'ExpenseMemo10
        sString = Trim(txtExpenseMemo10.Text)
        m_strTxtExpenseMemo10 = Trim(txtExpenseMemo10.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo10 = TempString
        End If

        'ExpenseMemo11
        sString = Trim(txtExpenseMemo11.Text)
        m_strTxtExpenseMemo11 = Trim(txtExpenseMemo11.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo11 = TempString
        End If

        'ExpenseMemo12
        sString = Trim(txtExpenseMemo12.Text)
        m_strTxtExpenseMemo12 = Trim(txtExpenseMemo12.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo12 = TempString
        End If

        'ExpenseMemo13
        sString = Trim(txtExpenseMemo13.Text)
        m_strTxtExpenseMemo13 = Trim(txtExpenseMemo13.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo13 = TempString
        End If

        'ExpenseMemo14
        sString = Trim(txtExpenseMemo14.Text)
        m_strTxtExpenseMemo14 = Trim(txtExpenseMemo14.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo14 = TempString
        End If

        'ExpenseMemo15
        sString = Trim(txtExpenseMemo15.Text)
        m_strTxtExpenseMemo15 = Trim(txtExpenseMemo15.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo15 = TempString
        End If

        'ExpenseMemo16
        sString = Trim(txtExpenseMemo16.Text)
        m_strTxtExpenseMemo16 = Trim(txtExpenseMemo16.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo16 = TempString
        End If

        'ExpenseMemo17
        sString = Trim(txtExpenseMemo17.Text)
        m_strTxtExpenseMemo17 = Trim(txtExpenseMemo17.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtExpenseMemo17 = TempString
        End If

        'ExpenseMemo18
        sString = Trim(txtExpenseMemo18.Text)
        m_strTxtExpenseMemo18 = Trim(txtExpenseMemo18.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' After this block all 18 expense fields hold the value derived from their boxes'
            ' current text. The non-expense blocks below read none of them.
            m_strTxtExpenseMemo18 = TempString
        End If

        'NonExpenseMemo1
        sString = Trim(txtNonExpenseMemo1.Text)
        ' The non-expense memos follow the same rule as the expense memos, into their own
        ' m_strTxtNonExpenseMemo fields.
        m_strTxtNonExpenseMemo1 = Trim(txtNonExpenseMemo1.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' Non-expense field 1 gets only box 1's text. Each box-to-field pairing is written out
            ' by hand, so a new memo box needs its own block with matching numbers on both sides.
            m_strTxtNonExpenseMemo1 = TempString
        End If

        'NonExpenseMemo2
        sString = Trim(txtNonExpenseMemo2.Text)
        m_strTxtNonExpenseMemo2 = Trim(txtNonExpenseMemo2.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo2 = TempString
        End If

        'NonExpenseMemo3
        sString = Trim(txtNonExpenseMemo3.Text)
        m_strTxtNonExpenseMemo3 = Trim(txtNonExpenseMemo3.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo3 = TempString
        End If

        'NonExpenseMemo4
        sString = Trim(txtNonExpenseMemo4.Text)
        m_strTxtNonExpenseMemo4 = Trim(txtNonExpenseMemo4.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo4 = TempString
        End If

        'NonExpenseMemo5
        sString = Trim(txtNonExpenseMemo5.Text)
        m_strTxtNonExpenseMemo5 = Trim(txtNonExpenseMemo5.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' A box holding only spaces trims to "", so InStr finds nothing and the field stores
            ' an empty string, the same as a blank box.
            m_strTxtNonExpenseMemo5 = TempString
        End If

        'NonExpenseMemo6
        sString = Trim(txtNonExpenseMemo6.Text)
        m_strTxtNonExpenseMemo6 = Trim(txtNonExpenseMemo6.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo6 = TempString
        End If

        'NonExpenseMemo7
        sString = Trim(txtNonExpenseMemo7.Text)
        m_strTxtNonExpenseMemo7 = Trim(txtNonExpenseMemo7.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' A memo of three quotes stores six, one pair for each original.
            m_strTxtNonExpenseMemo7 = TempString
        End If

        'NonExpenseMemo8
        sString = Trim(txtNonExpenseMemo8.Text)
        m_strTxtNonExpenseMemo8 = Trim(txtNonExpenseMemo8.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo8 = TempString
        End If

        'NonExpenseMemo9
        sString = Trim(txtNonExpenseMemo9.Text)
        m_strTxtNonExpenseMemo9 = Trim(txtNonExpenseMemo9.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo9 = TempString
        End If

        'NonExpenseMemo10
        sString = Trim(txtNonExpenseMemo10.Text)
        m_strTxtNonExpenseMemo10 = Trim(txtNonExpenseMemo10.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo10 = TempString
        End If

        'NonExpenseMemo11
        sString = Trim(txtNonExpenseMemo11.Text)
        m_strTxtNonExpenseMemo11 = Trim(txtNonExpenseMemo11.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo11 = TempString
        End If

        'NonExpenseMemo12
        sString = Trim(txtNonExpenseMemo12.Text)
        m_strTxtNonExpenseMemo12 = Trim(txtNonExpenseMemo12.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo12 = TempString
        End If

        'NonExpenseMemo13
        sString = Trim(txtNonExpenseMemo13.Text)
        m_strTxtNonExpenseMemo13 = Trim(txtNonExpenseMemo13.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            m_strTxtNonExpenseMemo13 = TempString
        End If

        'NonExpenseMemo14
        sString = Trim(txtNonExpenseMemo14.Text)
        m_strTxtNonExpenseMemo14 = Trim(txtNonExpenseMemo14.Text)
        If InStr(sString, "'") > 0 Then
            TempString = ""
            iLen = Len(sString)
            For i = 1 To iLen
                TempChar = Mid(sString, i, 1)
                If TempChar = "'" Then
                    TempString = TempString & "'"
                End If
                TempString = TempString & TempChar
            Next i
            ' Once this last memo is stored, all 32 fields match the current text of their boxes.
            ' Code that reads the fields without calling this method first sees whatever was
            ' assigned to them earlier.
            m_strTxtNonExpenseMemo14 = TempString
        End If

        ' Restored only when the method finishes normally.
        Cursor.Current = Cursors.Default
    End Sub

    'This method is used to reset all the either lead or client fields
    Private Sub ClearCreditor1()
        ' Only controls and fields tied to creditor slot 1 are written. rdoCollection and the two
        ' fee values are read but not changed, and no other creditor slot is touched.
        txtCreditorID1.Text = ""
        ' Creditor 1 starts inactive, unmarked, with the no-updates option selected and chkUpLowC1
        ' checked.
        chkActiveCreditor1.Checked = False
        ' In Windows Forms, checking one radio button clears the others in the same container, so
        ' any other update option for this slot ends up unchecked.
        rdoNoUpdates1.Checked = True
        ' Each Checked assignment raises CheckedChanged when the value actually changes, so
        ' handlers attached to these controls run during the reset, in this order.
        chkCreditorMarked1.Checked = False
        chkUpLowC1.Checked = True
        ' Also clears the lead flag, so the cleared slot does not stay marked as a lead.
        m_blnIsLead1 = False
        ' The contact boxes are set to empty strings rather than spaces, so a later Trim or length
        ' check on any of them yields an empty value.
        txtC_CreditorsIDName1.Text = ""
        txtC_PrimaryLastName1.Text = ""
        txtC_PrimaryFirstName1.Text = ""
        txtC_PrimaryMailname11.Text = ""
        txtC_PrimaryMailname21.Text = ""
        txtC_PrimaryEmail1.Text = ""
        txtC_PrimaryPhone11.Text = ""
        txtC_PrimaryPhone21.Text = ""
        txtC_PrimaryAddress11.Text = ""
        txtC_PrimaryAddress21.Text = ""
        txtC_PrimaryCity1.Text = ""
        ' State and Zip are emptied like the other boxes, and no default value is put back in
        ' them.
        txtC_PrimaryState1.Text = ""
        txtC_PrimaryZip1.Text = ""
        ' SSN and date of birth are cleared as plain text; nothing here checks or formats them.
        txtC_PrimarySSN1.Text = ""
        txtC_PrimaryDOB1.Text = ""
        ' The free-text box is cleared here and unlocked further down with the other fields.
        txtCreditorOther1.Text = ""

        ' Any state other than Collection checked, including no option selected, uses the judgment
        ' fee. The same fee goes into all three percentage boxes. For example, a collection fee of
        ' 33 puts "33" in principal, fees and costs.
        If rdoCollection.Checked = True Then
            ' CStr gives the fee as digits with no padding, so a collection fee of 25 puts "25" in
            ' each of the three boxes.
            txtPrincipalPerC1.Text = Trim(CStr(m_shoJCCollectionFee))
            txtOJCFeesPerC1.Text = Trim(CStr(m_shoJCCollectionFee))
            txtCostsPerC1.Text = Trim(CStr(m_shoJCCollectionFee))
        Else
            ' The option tested above has no slot number, so the fee chosen for slot 1 depends on
            ' a form-wide choice. With Collection unchecked and a judgment fee of 40, all three
            ' boxes show "40".
            txtPrincipalPerC1.Text = Trim(CStr(m_shoJCJudgmentFee))
            txtOJCFeesPerC1.Text = Trim(CStr(m_shoJCJudgmentFee))
            txtCostsPerC1.Text = Trim(CStr(m_shoJCJudgmentFee))
        End If
        ' The maximum payment is reset to "0", not left blank.
        txtMaxPayC1.Text = "0"
        ' Every creditor field is made editable again. After this, editability no longer depends
        ' on the earlier state of the slot.
        txtC_CreditorsIDName1.ReadOnly = False
        ' The 20 boxes unlocked here are the 15 contact boxes, the three percentage boxes, the
        ' maximum payment box and the other box. Setting ReadOnly to False on a box that is
        ' already writable changes nothing.
        txtC_PrimaryLastName1.ReadOnly = False
        txtC_PrimaryFirstName1.ReadOnly = False
        txtC_PrimaryMailname11.ReadOnly = False
        txtC_PrimaryMailname21.ReadOnly = False
        txtC_PrimaryEmail1.ReadOnly = False
        txtC_PrimaryPhone11.ReadOnly = False
        txtC_PrimaryPhone21.ReadOnly = False
        txtC_PrimaryAddress11.ReadOnly = False
        txtC_PrimaryAddress21.ReadOnly = False
        txtC_PrimaryCity1.ReadOnly = False
        txtC_PrimaryState1.ReadOnly = False
        txtC_PrimaryZip1.ReadOnly = False
        txtC_PrimarySSN1.ReadOnly = False
        txtC_PrimaryDOB1.ReadOnly = False
        ' The percentage boxes were filled with the default fee before being unlocked, so the user
        ' can overwrite that default for this creditor.
        txtPrincipalPerC1.ReadOnly = False
        txtOJCFeesPerC1.ReadOnly = False
        txtCostsPerC1.ReadOnly = False
        txtMaxPayC1.ReadOnly = False
        ' txtCreditorID1 is emptied at the top but is not in this list, so its ReadOnly setting
        ' stays as it was.
        txtCreditorOther1.ReadOnly = False
        ' The name-change, address-history and opened-by values are cleared along with the fields.
        ' Without this, values from the previous creditor in this slot would carry over.
        m_strCreditor1LastNameChanged = ""
        ' These assignments come after every Text change above. Any value a TextChanged handler
        ' stored here while the boxes were being cleared is therefore replaced by an empty string.
        m_strCreditor1FirstNameChanged = ""
        m_strHistoryAddressC1 = ""
        m_strWhoOpenedC1 = ""
    End Sub
#End Region
End Class
