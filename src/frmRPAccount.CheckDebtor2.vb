Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports GalteVan.VB6Collections


Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form
    
    ''' <summary>
    ''' Copies the second debtor's on-screen fields into the m_strTxt members. Each value is
    ''' trimmed, and every single quote in it is doubled so the value can sit inside a single-quoted
    ''' literal in SQL text. If a new note was typed, it is first merged into the remarks box with
    ''' the newest entry on top. The text boxes keep their raw text and only the members hold the
    ''' escaped form. Each call therefore rebuilds every member from the boxes, and quotes are never
    ''' doubled twice.
    ''' </summary>
    Private Sub CheckDebtor2()
        ' The cursor is set back to Default only at the end of the routine, so any early exit
        ' added below must restore it as well.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' strInputData holds the trimmed text of whichever field is being handled. Each field
        ' block assigns it again before reading it, so no value carries over from one field to the
        ' next.
        Dim strInputData As String
        ' strSingleQoute collects the escaped copy of the current field one character at a time.
        ' It is copied into a member only after the loop has covered every character of that
        ' field.
        Dim strSingleQoute As String
        ' strInputChar holds exactly one character per loop pass, taken from strInputData at
        ' position intLoop.
        Dim strInputChar As String
        Dim strOutput As String
        ' strSeperator gets a value only when a new note is present. Outside that branch it is
        ' never read.
        Dim strSeperator As String
        ' intLoop drives the dash loop and every field loop. Each For statement starts it again at
        ' 1, so reusing it across blocks is sound as long as no loop is nested inside another.
        Dim intLoop As Integer
        ' intLen is set from the trimmed field length just before each loop. The For bound is
        ' evaluated once on entry, so the growing output buffer never changes how many characters
        ' are read.
        Dim intLen As Integer
        ' An empty note box leaves the remarks unchanged. Only the exact empty string counts as
        ' empty. A note of only spaces passes this check and adds a stamped header followed by a
        ' blank line.
        If txtNewNotes2.Text <> "" Then
            ' The dash line is built from an empty start, so that exactly 60 passes give exactly
            ' 60 dashes.
            strSeperator = ""
            ' Builds the 60-dash line that divides the new entry from the earlier remarks.
            For intLoop = 1 To 60
                ' Each pass adds one dash, so after pass 1 the line is "-", after pass 2 it is
                ' "--", and after pass 60 it is 60 characters long.
                strSeperator = strSeperator & "-"
            Next
            ' strNewNotesA1 is declared inside the If block, so it exists only while a note is
            ' being merged. It carries the earlier remarks across the overwrite of the remarks
            ' box.
            Dim strNewNotesA1 As String
            ' The earlier remarks must be read before the next line overwrites the box, or they
            ' would be lost. Trimming drops leading and trailing blanks, so the old text starts
            ' right after the dash line.
            strNewNotesA1 = Trim(txtDebtorRemarks2.Text)
            ' The header line is the date, one space, the time, two spaces, the user id, a colon
            ' and a line break. Today carries a midnight time and TimeOfDay a zero date. VB's
            ' date-to-string conversion therefore prints only the date for one and only the time
            ' for the other, each in the current culture's format.
            Me.txtDebtorRemarks2.Text = VB.Today & Space(1) & VB.TimeOfDay & Space(2) & m_strUserId & ":" & vbCrLf
            ' The trimmed note follows the header, then the dash line. When there are no earlier
            ' remarks, the text ends with the dash line and a line break.
            txtDebtorRemarks2.Text = txtDebtorRemarks2.Text & Trim(txtNewNotes2.Text) & vbCrLf & strSeperator & vbCrLf
            ' The earlier remarks go last, so the newest entry is always at the top.
            txtDebtorRemarks2.Text = txtDebtorRemarks2.Text & strNewNotesA1
            ' Clearing the note box stops a second call from stamping and inserting the same note
            ' again.
            txtNewNotes2.Text = ""
        End If
        ' Every field below follows one pattern. The member first gets the trimmed text, and only
        ' when that text holds a single quote is it rebuilt with each quote doubled. Empty or
        ' quote-free text is stored as trimmed. Example: " O'Brien " is stored as O''Brien, so the
        ' 7 trimmed characters become 8.
        strInputData = Trim(txtD_LAST_NAME2.Text)
        ' The member is given the trimmed text before any quote check, so it already holds the
        ' right value for empty and quote-free input. Trim is applied to the same box text as
        ' strInputData, so the two start out equal.
        m_strTxtD_LAST_NAME2 = Trim(txtD_LAST_NAME2.Text)
        ' InStr counts from 1 and returns 0 when there is no quote, so the rebuild runs only for
        ' text that needs it.
        If InStr(strInputData, "'") > 0 Then
            ' The buffer is shared by all fields and must be reset here. Without the reset, the
            ' previous field's escaped text would be kept in front of this one.
            strSingleQoute = ""
            ' intLen is an Integer, so it holds the length of any trimmed value without overflow.
            ' The remarks field grows with each note added above.
            intLen = Len(strInputData)
            ' Trace for "O'Brien". Pass 1 adds O. Pass 2 adds the extra quote and then the quote
            ' itself, giving O''. Passes 3 to 7 add Brien, giving O''Brien, with the 7-character
            ' input walked exactly 7 times.
            For intLoop = 1 To intLen
                ' Mid counts from 1, which matches the loop running from 1 to the length.
                strInputChar = Mid(strInputData, intLoop, 1)
                ' A quote ends up written twice: the extra copy here, then the character itself on
                ' the line below.
                If strInputChar = "'" Then
                    ' Only the single quote character gets an extra copy; double quotes, line
                    ' breaks and every other character pass through once.
                    strSingleQoute = strSingleQoute & "'"
                End If
                ' Every character is appended once, whether or not it was a quote. The output is
                ' therefore the input in order, with each quote written twice.
                strSingleQoute = strSingleQoute & strInputChar
            Next
            ' The escaped text replaces the plain trimmed value stored just before the If, so the
            ' member ends with the doubled form only when a quote was found.
            m_strTxtD_LAST_NAME2 = strSingleQoute
        End If
        ' From here on each field block is independent. Each reads only its own box and writes
        ' only its own member, and the shared locals are reset inside the block, so the blocks can
        ' be reordered without changing any result.
        strInputData = Trim(txtD_FIRST_NAME2.Text)
        ' Example: "D'Arcy" has 6 characters and one quote, so the member becomes D''Arcy with 7
        ' characters.
        m_strTxtD_FIRST_NAME2 = Trim(txtD_FIRST_NAME2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_FIRST_NAME2 = strSingleQoute
        End If
        ' The mail name follows the same trim-then-double rule. A box holding only a single quote
        ' becomes two quotes, so 1 character becomes 2.
        strInputData = Trim(txtD_MAILNAME2.Text)
        m_strTxtD_MAILNAME2 = Trim(txtD_MAILNAME2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_MAILNAME2 = strSingleQoute
        End If
        ' Example: "12 O'Hara St" is 12 characters with one quote, so m_strTxtD_ADDRESS2 ends as
        ' 12 O''Hara St with 13 characters.
        strInputData = Trim(txtD_ADDRESS2.Text)
        m_strTxtD_ADDRESS2 = Trim(txtD_ADDRESS2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_ADDRESS2 = strSingleQoute
        End If
        ' A city with no quote, such as "Springfield", skips the loop entirely and is stored
        ' exactly as trimmed.
        strInputData = Trim(txtD_CITY2.Text)
        m_strTxtD_CITY2 = Trim(txtD_CITY2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_CITY2 = strSingleQoute
        End If
        ' A two-letter state with no quote is stored trimmed; " TX " becomes TX. A quote anywhere
        ' in the box would still be doubled, because the text is not checked for length or
        ' letters.
        strInputData = Trim(txtD_State2.Text)
        m_strTxtD_State2 = Trim(txtD_State2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_State2 = strSingleQoute
        End If
        ' Only trimming and quote doubling are applied to the zip text; " 12345 " is stored as
        ' 12345, and no digit or length check takes place here.
        strInputData = Trim(txtD_Zip2.Text)
        m_strTxtD_Zip2 = Trim(txtD_Zip2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_Zip2 = strSingleQoute
        End If
        ' The box txtLandlor2 feeds the member m_strTxtLandlord2. The two names differ, so a
        ' rename or search has to cover both spellings.
        strInputData = Trim(txtLandlor2.Text)
        ' The landlord box follows the same rule. Three quotes in a row, ''' , become six, because
        ' each of the three passes that meets a quote writes it twice.
        m_strTxtLandlord2 = Trim(txtLandlor2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtLandlord2 = strSingleQoute
        End If
        ' County of residence is handled like the others; an empty box gives InStr a result of 0,
        ' so m_strTxtCountyResidence2 is left as the empty trimmed string.
        strInputData = Trim(txtCountyResidence2.Text)
        m_strTxtCountyResidence2 = Trim(txtCountyResidence2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtCountyResidence2 = strSingleQoute
        End If
        ' Phone text is kept as typed apart from trimming and quote doubling. Dashes, spaces and
        ' brackets inside the number stay as they are.
        strInputData = Trim(txtD_PHONE12.Text)
        m_strTxtD_PHONE12 = Trim(txtD_PHONE12.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_PHONE12 = strSingleQoute
        End If
        ' The second phone box is handled independently of the first. Editing one block has no
        ' effect on the other, since each writes only its own member.
        strInputData = Trim(txtD_PHONE22.Text)
        m_strTxtD_PHONE22 = Trim(txtD_PHONE22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_PHONE22 = strSingleQoute
        End If
        ' SSN text is trimmed and quote-doubled only. Its digits and dashes are stored exactly as
        ' entered, with no format check in this routine.
        strInputData = Trim(txtD_SSN2.Text)
        m_strTxtD_SSN2 = Trim(txtD_SSN2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_SSN2 = strSingleQoute
        End If
        ' E-mail text passes through the same rule. Characters such as @ and dots are copied once,
        ' and only single quotes are doubled.
        strInputData = Trim(txtD_EMAIL2.Text)
        m_strTxtD_EMAIL2 = Trim(txtD_EMAIL2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_EMAIL2 = strSingleQoute
        End If
        ' Driver licence number text is stored trimmed. Internal spaces stay, because Trim affects
        ' only the two ends of the text.
        strInputData = Trim(txtD_DL2.Text)
        m_strTxtD_DL2 = Trim(txtD_DL2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_DL2 = strSingleQoute
        End If
        ' The licence state box is separate from txtD_State2 and feeds its own member,
        ' m_strTxtD_DL_STATE2.
        strInputData = Trim(txtD_DL_STATE2.Text)
        m_strTxtD_DL_STATE2 = Trim(txtD_DL_STATE2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_DL_STATE2 = strSingleQoute
        End If
        ' Score text is kept as a string here and is not converted to a number, so a value such as
        ' " 700 " is stored as 700 with no range check.
        strInputData = Trim(txtScore12.Text)
        m_strTxtScore12 = Trim(txtScore12.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtScore12 = strSingleQoute
        End If
        ' The second score box is handled the same way as txtScore12, and neither block reads the
        ' other's box.
        strInputData = Trim(txtScore22.Text)
        m_strTxtScore22 = Trim(txtScore22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtScore22 = strSingleQoute
        End If
        ' The alias box can hold a name with apostrophes. "O'Neil's" has two quotes, so its 8
        ' characters become 10.
        strInputData = Trim(txtAKA2.Text)
        m_strTxtAKA2 = Trim(txtAKA2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtAKA2 = strSingleQoute
        End If
        ' Spouse fields use the same pattern as the debtor's own fields. Each reads its own box
        ' and writes its own member.
        strInputData = Trim(txtD_SPOUSE_NAME2.Text)
        m_strTxtD_SPOUSE_NAME2 = Trim(txtD_SPOUSE_NAME2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_SPOUSE_NAME2 = strSingleQoute
        End If
        ' Spouse SSN text is trimmed and quote-doubled only, just like txtD_SSN2, with no format
        ' check.
        strInputData = Trim(txtD_SPOUSE_SSN2.Text)
        m_strTxtD_SPOUSE_SSN2 = Trim(txtD_SPOUSE_SSN2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_SPOUSE_SSN2 = strSingleQoute
        End If
        ' The spouse licence number is stored trimmed; an all-space box trims to empty and is
        ' stored as the empty string.
        strInputData = Trim(txtD_SPOUSE_DL2.Text)
        m_strTxtD_SPOUSE_DL2 = Trim(txtD_SPOUSE_DL2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_SPOUSE_DL2 = strSingleQoute
        End If
        ' The spouse licence state block writes only m_strTxtD_SPOUSE_DL_STATE2 and shares nothing
        ' with txtD_DL_STATE2 apart from the reset locals.
        strInputData = Trim(txtD_SPOUSE_DL_STATE2.Text)
        m_strTxtD_SPOUSE_DL_STATE2 = Trim(txtD_SPOUSE_DL_STATE2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtD_SPOUSE_DL_STATE2 = strSingleQoute
        End If
        ' txtENAME2 feeds m_strTxtENAME2 through the same trim-then-double steps used for every
        ' other box.
        strInputData = Trim(txtENAME2.Text)
        m_strTxtENAME2 = Trim(txtENAME2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtENAME2 = strSingleQoute
        End If
        ' A multi-word address in txtEADDRESS2 keeps its inner spacing; only the two ends are
        ' trimmed before quotes are doubled.
        strInputData = Trim(txtEADDRESS2.Text)
        m_strTxtEADDRESS2 = Trim(txtEADDRESS2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtEADDRESS2 = strSingleQoute
        End If
        ' txtEPHONE2 is stored like the other phone boxes, with punctuation kept and only quotes
        ' doubled.
        strInputData = Trim(txtEPHONE2.Text)
        m_strTxtEPHONE2 = Trim(txtEPHONE2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtEPHONE2 = strSingleQoute
        End If
        ' A contact name such as "D'Souza" becomes D''Souza, so its 7 characters become 8.
        strInputData = Trim(txtEContact_Name2.Text)
        m_strTxtEContact_Name2 = Trim(txtEContact_Name2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtEContact_Name2 = strSingleQoute
        End If
        ' The first bank name goes to m_strTxtBANKNAME12. Example: "Rock 'n' Roll Bank" has 18
        ' characters and two quotes, so the stored text has 20.
        strInputData = Trim(txtBANKNAME12.Text)
        m_strTxtBANKNAME12 = Trim(txtBANKNAME12.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtBANKNAME12 = strSingleQoute
        End If
        ' The first bank address is stored trimmed, with each quote doubled, in the same way as
        ' the debtor address.
        strInputData = Trim(txtBADDRESS12.Text)
        m_strTxtBADDRESS12 = Trim(txtBADDRESS12.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtBADDRESS12 = strSingleQoute
        End If
        ' The first bank phone keeps its punctuation as typed; only quotes are changed.
        strInputData = Trim(txtBankPhone12.Text)
        m_strTxtBankPhone12 = Trim(txtBankPhone12.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtBankPhone12 = strSingleQoute
        End If
        ' The routing number is kept as text, so leading zeros survive. " 012 " is stored as 012,
        ' not converted to a number.
        strInputData = Trim(txtROUTINGNUMBER12.Text)
        m_strTxtROUTINGNUMBER12 = Trim(txtROUTINGNUMBER12.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtROUTINGNUMBER12 = strSingleQoute
        End If
        ' The account number is treated as text like the routing number, so its digits and any
        ' separators are stored unchanged after trimming.
        strInputData = Trim(txtACCOUNT12.Text)
        m_strTxtACCOUNT12 = Trim(txtACCOUNT12.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtACCOUNT12 = strSingleQoute
        End If
        ' The second bank set, whose names end in 22, mirrors the first set, whose names end in
        ' 12, box for box. Each box writes its own member.
        strInputData = Trim(txtBANKNAME22.Text)
        m_strTxtBANKNAME22 = Trim(txtBANKNAME22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtBANKNAME22 = strSingleQoute
        End If
        ' The second bank address follows the same rule as txtBADDRESS12 but writes only
        ' m_strTxtBADDRESS22.
        strInputData = Trim(txtBADDRESS22.Text)
        m_strTxtBADDRESS22 = Trim(txtBADDRESS22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtBADDRESS22 = strSingleQoute
        End If
        ' The second bank phone is stored trimmed, with quotes doubled, and is independent of
        ' txtBankPhone12.
        strInputData = Trim(txtBankPhone22.Text)
        m_strTxtBankPhone22 = Trim(txtBankPhone22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtBankPhone22 = strSingleQoute
        End If
        ' The second routing number keeps leading zeros for the same reason as the first: it is
        ' never converted from text.
        strInputData = Trim(txtROUTINGNUMBER22.Text)
        m_strTxtROUTINGNUMBER22 = Trim(txtROUTINGNUMBER22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtROUTINGNUMBER22 = strSingleQoute
        End If
        ' The second account number is stored as trimmed text. A box holding only spaces ends as
        ' the empty string.
        strInputData = Trim(txtACCOUNT22.Text)
        m_strTxtACCOUNT22 = Trim(txtACCOUNT22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtACCOUNT22 = strSingleQoute
        End If
        ' Asset text is free-form. A note such as "owner's car" becomes owner''s car, so 11
        ' characters become 12.
        strInputData = Trim(txtASSETS12.Text)
        m_strTxtASSETS12 = Trim(txtASSETS12.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtASSETS12 = strSingleQoute
        End If
        ' The second assets box uses the same rule and writes m_strTxtASSETS22.
        strInputData = Trim(txtASSETS22.Text)
        m_strTxtASSETS22 = Trim(txtASSETS22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtASSETS22 = strSingleQoute
        End If
        ' The four OTHER boxes, numbered 12, 22, 32 and 42, each run the full pattern on their
        ' own. None of them reads another's box or member.
        strInputData = Trim(txtOTHER12.Text)
        m_strTxtOTHER12 = Trim(txtOTHER12.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtOTHER12 = strSingleQoute
        End If
        ' txtOTHER22 is handled exactly like txtOTHER12, with its own reset of the shared buffer.
        strInputData = Trim(txtOTHER22.Text)
        m_strTxtOTHER22 = Trim(txtOTHER22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtOTHER22 = strSingleQoute
        End If
        ' txtOTHER32 writes only m_strTxtOTHER32. A quote-free value skips the loop.
        strInputData = Trim(txtOTHER32.Text)
        m_strTxtOTHER32 = Trim(txtOTHER32.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtOTHER32 = strSingleQoute
        End If
        ' txtOTHER42 is the last of the OTHER boxes and is handled the same way as the three
        ' before it.
        strInputData = Trim(txtOTHER42.Text)
        m_strTxtOTHER42 = Trim(txtOTHER42.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtOTHER42 = strSingleQoute
        End If
        ' This runs after the note merge at the top, so the escaped remarks include the new
        ' stamped entry. If the merge moved below this block, the stored remarks would lack it.
        ' Line breaks inside the remarks are kept; only quotes are doubled.
        strInputData = Trim(txtDebtorRemarks2.Text)
        ' The remarks text includes the stamped header. A single quote in m_strUserId, or in any
        ' earlier remark, is doubled here along with the new note. For example, "Didn't pay"
        ' becomes Didn''t pay.
        m_strTxtDebtorRemarks2 = Trim(txtDebtorRemarks2.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtDebtorRemarks2 = strSingleQoute
        End If
        ' Ten user-defined boxes follow, numbered D21 to D29 and then D210. The numbers are not
        ' zero-padded, so a text search for D21 also finds D210.
        strInputData = Trim(txtUserDefinedD21.Text)
        m_strTxtUserDefinedD21 = Trim(txtUserDefinedD21.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtUserDefinedD21 = strSingleQoute
        End If
        ' txtUserDefinedD22 runs the same trim-then-double steps as the other boxes and writes
        ' only its own member.
        strInputData = Trim(txtUserDefinedD22.Text)
        m_strTxtUserDefinedD22 = Trim(txtUserDefinedD22.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtUserDefinedD22 = strSingleQoute
        End If
        ' txtUserDefinedD23 is handled the same way. An empty box stores the empty string.
        strInputData = Trim(txtUserDefinedD23.Text)
        m_strTxtUserDefinedD23 = Trim(txtUserDefinedD23.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtUserDefinedD23 = strSingleQoute
        End If
        ' txtUserDefinedD24 follows the pattern; one quote in the box makes the stored text one
        ' character longer.
        strInputData = Trim(txtUserDefinedD24.Text)
        m_strTxtUserDefinedD24 = Trim(txtUserDefinedD24.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtUserDefinedD24 = strSingleQoute
        End If
        ' txtUserDefinedD25 is processed on its own, with the shared buffer reset before its loop.
        strInputData = Trim(txtUserDefinedD25.Text)
        m_strTxtUserDefinedD25 = Trim(txtUserDefinedD25.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtUserDefinedD25 = strSingleQoute
        End If
        ' txtUserDefinedD26 follows the same pattern and touches no other member.
        strInputData = Trim(txtUserDefinedD26.Text)
        m_strTxtUserDefinedD26 = Trim(txtUserDefinedD26.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtUserDefinedD26 = strSingleQoute
        End If
        ' txtUserDefinedD27 uses the same steps; quote-free text skips the loop.
        strInputData = Trim(txtUserDefinedD27.Text)
        m_strTxtUserDefinedD27 = Trim(txtUserDefinedD27.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtUserDefinedD27 = strSingleQoute
        End If
        ' txtUserDefinedD28 is handled identically to the boxes before it.
        strInputData = Trim(txtUserDefinedD28.Text)
        m_strTxtUserDefinedD28 = Trim(txtUserDefinedD28.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtUserDefinedD28 = strSingleQoute
        End If
        ' txtUserDefinedD29 is the last single-digit user-defined box before D210.
        strInputData = Trim(txtUserDefinedD29.Text)
        m_strTxtUserDefinedD29 = Trim(txtUserDefinedD29.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            m_strTxtUserDefinedD29 = strSingleQoute
        End If
        ' txtUserDefinedD210 is the tenth and last field block. Once it finishes, every m_strTxt
        ' member for the second debtor has been rebuilt from its box during this call.
        strInputData = Trim(txtUserDefinedD210.Text)
        m_strTxtUserDefinedD210 = Trim(txtUserDefinedD210.Text)
        If InStr(strInputData, "'") > 0 Then
            strSingleQoute = ""
            intLen = Len(strInputData)
            For intLoop = 1 To intLen
                strInputChar = Mid(strInputData, intLoop, 1)
                If strInputChar = "'" Then
                    strSingleQoute = strSingleQoute & "'"
                End If
                strSingleQoute = strSingleQoute & strInputChar
            Next
            ' After this assignment no member is written again, so the cursor can be restored and
            ' the routine can end.
            m_strTxtUserDefinedD210 = strSingleQoute
        End If
        ' Restores the normal cursor that was replaced at the start of the routine.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
