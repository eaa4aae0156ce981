' Copies the debtor, garnishee and garnishment text shown on the form into private string fields,
' trimming outer spaces and doubling every single quote. The form's WithEvents TextBox fields
' supply the text, together with the cboDebtorName combo boxes. CheckGarnishments reads each
' control once, in a fixed order, and overwrites the matching m_strTxt field every time it runs.
' The fields therefore hold a snapshot taken at the last call, not live values. While it runs, the
' wait cursor shows, and the default cursor is restored after the last field.
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Four debtor name slots, filled from the Text of cboDebtorName1 to cboDebtorName4. Each holds
    ''' the trimmed text with every single quote doubled.
    ''' </summary>
    Private m_strTxtDebtorName1 As String
    Private m_strTxtDebtorName2 As String
    Private m_strTxtDebtorName3 As String
    Private m_strTxtDebtorName4 As String
    ''' <summary>
    ''' Debtor address lines one to four, taken from txtDebtorAddress1 to txtDebtorAddress4 and
    ''' escaped the same way as the names.
    ''' </summary>
    Private m_strTxtDebtorAddress1 As String
    Private m_strTxtDebtorAddress2 As String
    Private m_strTxtDebtorAddress3 As String
    Private m_strTxtDebtorAddress4 As String
    ''' <summary>
    ''' Values of the four debtor SSN text boxes, trimmed and quote-doubled. Nothing here checks
    ''' their format or length.
    ''' </summary>
    Private m_strTxtDebtorSSN1 As String
    Private m_strTxtDebtorSSN2 As String
    Private m_strTxtDebtorSSN3 As String
    Private m_strTxtDebtorSSN4 As String
    ''' <summary>
    ''' Garnishee name, contact, two address lines and phone, each copied from the text box of the
    ''' same suffix.
    ''' </summary>
    Private m_strTxtGarnisheeName As String
    Private m_strTxtGarnisheeContact As String
    Private m_strTxtGarnisheeAddress1 As String
    Private m_strTxtGarnisheeAddress2 As String
    Private m_strTxtGarnisheePhone As String
    ''' <summary>
    ''' County, description and note for the garnishment. An empty text box leaves the matching
    ''' field as an empty string, not Nothing.
    ''' </summary>
    Private m_strTxtGarnishmentCounty As String
    Private m_strTxtGarnishmentDescription As String
    Private m_strTxtGarnishmentNote As String
    ''' <summary>
    ''' Eight general slots mapped one to one onto txtGarnOther1 to txtGarnOther8. Slot n always
    ''' comes from box n.
    ''' </summary>
    Private m_strTxtGarnOther1 As String
    Private m_strTxtGarnOther2 As String
    Private m_strTxtGarnOther3 As String
    Private m_strTxtGarnOther4 As String
    Private m_strTxtGarnOther5 As String
    Private m_strTxtGarnOther6 As String
    Private m_strTxtGarnOther7 As String
    Private m_strTxtGarnOther8 As String

    ''' <summary>
    ''' Declared WithEvents so that handlers elsewhere in the class can bind to their events with
    ''' Handles clauses. CheckGarnishments only reads their Text.
    ''' </summary>
    Friend WithEvents txtDebtorSSN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDebtorSSN4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDebtorSSN3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDebtorSSN2 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnisheeName As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnishmentDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnisheeContact As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnisheeAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnisheeAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnisheePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnishmentCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnishmentNote As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnOther2 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnOther1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnOther4 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnOther3 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnOther8 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnOther7 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnOther6 As System.Windows.Forms.TextBox
    Friend WithEvents txtGarnOther5 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Fills every m_strTxt field from its control with the same recipe. Trim the text and store
    ''' it. If it contains a quote, rebuild it character by character, doubling each quote, and
    ''' store the rebuilt string over it. It returns nothing; its output is the fields.
    ''' </summary>
    Private Sub CheckGarnishments()

        ' Cursor.Current only lasts while this thread keeps the UI busy. It is set back explicitly
        ' at the end.
        Cursor.Current = Cursors.WaitCursor

        Dim strTemp As String
        Dim strTemp1 As String
        Dim strCharacter As String
        Dim iLoop As Short

        ' The trimmed copy in strTemp drives the scan, while the field gets its own trimmed copy
        ' as the result for text without quotes.
        strTemp = Trim(cboDebtorName1.Text)
        m_strTxtDebtorName1 = Trim(cboDebtorName1.Text)
        ' InStr is 1-based and returns 0 when no quote occurs, so quote-free text, including an
        ' empty box, skips the rebuild and keeps the plain trimmed value.
        If InStr(strTemp, "'") > 0 Then
            ' strTemp1 is shared by every block below, so it must be emptied here. Otherwise, text
            ' from the previous quoted field would prefix this one.
            strTemp1 = ""
            ' Mid counts from 1, so iLoop runs from 1 to Len inclusive and visits each character
            ' exactly once.
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    ' The extra quote goes in before the character itself. For "O'Brien", iLoop 2
                    ' sees the quote, appends one quote, then the quote itself, giving "O''Brien",
                    ' which is one character longer per quote.
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            ' The rebuilt string replaces the plain trimmed value only in this branch.
            m_strTxtDebtorName1 = strTemp1
        End If


        ' The second debtor name follows the same pattern. A name such as "D'Arcy" becomes
        ' "D''Arcy", and names with no quote are stored just trimmed.
        strTemp = Trim(cboDebtorName2.Text)
        m_strTxtDebtorName2 = Trim(cboDebtorName2.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorName2 = strTemp1
        End If


        ' Third debtor name. Trim only strips spaces, so leading tabs or line breaks from the
        ' combo box stay in the value.
        strTemp = Trim(cboDebtorName3.Text)
        m_strTxtDebtorName3 = Trim(cboDebtorName3.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorName3 = strTemp1
        End If


        ' Fourth debtor name. Two adjacent quotes, as in "a''b", become four, because each one is
        ' doubled on its own.
        strTemp = Trim(cboDebtorName4.Text)
        m_strTxtDebtorName4 = Trim(cboDebtorName4.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorName4 = strTemp1
        End If


        ' Debtor address lines start here. The same trim and double steps apply, so "12 King's Rd"
        ' is stored as "12 King''s Rd".
        strTemp = Trim(txtDebtorAddress1.Text)
        m_strTxtDebtorAddress1 = Trim(txtDebtorAddress1.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorAddress1 = strTemp1
        End If


        ' Second address line. A box holding only spaces trims to an empty string, fails the InStr
        ' test and stores "".
        strTemp = Trim(txtDebtorAddress2.Text)
        m_strTxtDebtorAddress2 = Trim(txtDebtorAddress2.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorAddress2 = strTemp1
        End If


        ' Third address line. Only the outer spaces are removed, and inner runs of spaces are kept
        ' as typed.
        strTemp = Trim(txtDebtorAddress3.Text)
        m_strTxtDebtorAddress3 = Trim(txtDebtorAddress3.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorAddress3 = strTemp1
        End If


        ' Fourth address line, the last of the debtor address group.
        strTemp = Trim(txtDebtorAddress4.Text)
        m_strTxtDebtorAddress4 = Trim(txtDebtorAddress4.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorAddress4 = strTemp1
        End If


        ' Debtor SSN values go through the quote pass like any other text, so a stray quote typed
        ' into an SSN box is doubled rather than rejected.
        strTemp = Trim(txtDebtorSSN1.Text)
        m_strTxtDebtorSSN1 = Trim(txtDebtorSSN1.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorSSN1 = strTemp1
        End If


        ' Second SSN box, handled exactly like the first.
        strTemp = Trim(txtDebtorSSN2.Text)
        m_strTxtDebtorSSN2 = Trim(txtDebtorSSN2.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorSSN2 = strTemp1
        End If


        ' Third SSN box.
        strTemp = Trim(txtDebtorSSN3.Text)
        m_strTxtDebtorSSN3 = Trim(txtDebtorSSN3.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorSSN3 = strTemp1
        End If


        ' Fourth SSN box, closing the debtor group before the garnishee fields.
        strTemp = Trim(txtDebtorSSN4.Text)
        m_strTxtDebtorSSN4 = Trim(txtDebtorSSN4.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtDebtorSSN4 = strTemp1
        End If


        ' Garnishee name. A quote at the very end, as in "Smiths'", becomes "Smiths''", because
        ' the last iteration still doubles it.
        strTemp = Trim(txtGarnisheeName.Text)
        m_strTxtGarnisheeName = Trim(txtGarnisheeName.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnisheeName = strTemp1
        End If


        ' Garnishee contact person, same recipe.
        strTemp = Trim(txtGarnisheeContact.Text)
        m_strTxtGarnisheeContact = Trim(txtGarnisheeContact.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnisheeContact = strTemp1
        End If


        ' First garnishee address line.
        strTemp = Trim(txtGarnisheeAddress1.Text)
        m_strTxtGarnisheeAddress1 = Trim(txtGarnisheeAddress1.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnisheeAddress1 = strTemp1
        End If


        ' Second garnishee address line.
        strTemp = Trim(txtGarnisheeAddress2.Text)
        m_strTxtGarnisheeAddress2 = Trim(txtGarnisheeAddress2.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnisheeAddress2 = strTemp1
        End If


        ' The phone is stored as free text. Punctuation other than the quote, such as parentheses
        ' or dashes, passes through unchanged.
        strTemp = Trim(txtGarnisheePhone.Text)
        m_strTxtGarnisheePhone = Trim(txtGarnisheePhone.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnisheePhone = strTemp1
        End If


        ' Garnishment county.
        strTemp = Trim(txtGarnishmentCounty.Text)
        m_strTxtGarnishmentCounty = Trim(txtGarnishmentCounty.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnishmentCounty = strTemp1
        End If


        ' Description text. Multi-line content keeps its internal line breaks, since the loop
        ' copies every character and only adds quotes.
        strTemp = Trim(txtGarnishmentDescription.Text)
        m_strTxtGarnishmentDescription = Trim(txtGarnishmentDescription.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnishmentDescription = strTemp1
        End If


        ' Note text, escaped the same way. Its length grows by one for each quote it contains.
        strTemp = Trim(txtGarnishmentNote.Text)
        m_strTxtGarnishmentNote = Trim(txtGarnishmentNote.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnishmentNote = strTemp1
        End If


        ' First of the eight general garnishment slots.
        strTemp = Trim(txtGarnOther1.Text)
        m_strTxtGarnOther1 = Trim(txtGarnOther1.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnOther1 = strTemp1
        End If


        ' Second general slot.
        strTemp = Trim(txtGarnOther2.Text)
        m_strTxtGarnOther2 = Trim(txtGarnOther2.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnOther2 = strTemp1
        End If


        ' Third general slot.
        strTemp = Trim(txtGarnOther3.Text)
        m_strTxtGarnOther3 = Trim(txtGarnOther3.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnOther3 = strTemp1
        End If


        ' Fourth general slot.
        strTemp = Trim(txtGarnOther4.Text)
        m_strTxtGarnOther4 = Trim(txtGarnOther4.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnOther4 = strTemp1
        End If


        ' Fifth general slot.
        strTemp = Trim(txtGarnOther5.Text)
        m_strTxtGarnOther5 = Trim(txtGarnOther5.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnOther5 = strTemp1
        End If


        ' Sixth general slot.
        strTemp = Trim(txtGarnOther6.Text)
        m_strTxtGarnOther6 = Trim(txtGarnOther6.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnOther6 = strTemp1
        End If


        ' Seventh general slot.
        strTemp = Trim(txtGarnOther7.Text)
        m_strTxtGarnOther7 = Trim(txtGarnOther7.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnOther7 = strTemp1
        End If


        ' Eighth and last general slot. After this block, every field has been rewritten in this
        ' call.
        strTemp = Trim(txtGarnOther8.Text)
        m_strTxtGarnOther8 = Trim(txtGarnOther8.Text)
        If InStr(strTemp, "'") > 0 Then
            strTemp1 = ""
            For iLoop = 1 To Len(strTemp)
                strCharacter = Mid(strTemp, iLoop, 1)
                If strCharacter = "'" Then
                    strTemp1 = strTemp1 & "'"
                End If

                strTemp1 = strTemp1 & strCharacter
            Next iLoop
            m_strTxtGarnOther8 = strTemp1
        End If

        ' Puts the arrow cursor back once all the fields are filled, ending the wait cursor set at
        ' the start.
        Cursor.Current = Cursors.Default
    End Sub
End Class
