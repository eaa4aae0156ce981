Partial Public Class frmRPPreferences
    Inherits System.Windows.Forms.Form

#Region "Private Methods (126) "

    ''' <summary>
    ''' Collects the 48 user-defined captions (30 detail, 10 date, 8 general), trims each one and
    ''' doubles any single quotes. It then builds one UPDATE on DefinedLabels into m_strWrite and
    ''' calls DatabaseWrite. Each field goes through its own copy of the same block, so a change to
    ''' the escaping has to be made in all 48 copies.
    ''' </summary>
    Private Sub SaveUserDefined()
        ' These four variables are reused by every block below, and each block overwrites strValue
        ' before reading it.
        Dim strTemp As String
        ' strChar holds one character per pass, because Mid is called with a length of 1. It is
        ' compared only with the straight apostrophe, so typographic quotes such as ’ or “ are
        ' copied unchanged and never doubled.
        Dim strChar As String
        ' Trim drops leading and trailing spaces before escaping, so a box holding only spaces is
        ' saved as the empty literal ''.
        Dim strValue As String = Trim(txtUserDefined1.Text)
        ' Mid counts positions from 1, so every loop runs from 1 to Len inclusive. A start of 0
        ' would make Mid raise an error. If the counter overflows on a very long caption, the
        ' error is raised before m_strWrite is assigned, so DatabaseWrite is not reached and no
        ' caption is written.
        Dim intCounter As Short

        ' InStr returns 0 when there is no quote. Plain text, and an empty or all-space box, skip
        ' the loop and pass through unchanged.
        If InStr(strValue, "'") > 0 Then
            ' strTemp is shared by all 48 blocks, so it must be cleared here. Otherwise the
            ' previous caption's escaped text would be put in front of this one.
            strTemp = ""
            ' Each character is copied once, and a quote is copied twice: the quote is first added
            ' on its own, then the character itself. For example, "Bob's" (5 characters) becomes
            ' "Bob''s" (6), and the SQL literal 'Bob''s' stores it as Bob's. intCounter is a
            ' Short, so a caption longer than 32,767 characters overflows the counter and raises
            ' an error.
            For intCounter = 1 To Len(strValue)
                ' The scan reads only strValue, and only strTemp grows. The quotes added to
                ' strTemp are never scanned again. Writing the doubled quotes back into strValue
                ' while looping over it would make each added quote match again.
                strChar = Mid(strValue, intCounter, 1)
                ' The apostrophe is the only character the code treats as special. Every other
                ' character, including double quotes, semicolons and letters of any case, goes
                ' through the single append below with no change.
                If strChar = "'" Then
                    ' The extra quote is added before the original one. Because both are the same
                    ' character, their order does not matter, and a run of n quotes always becomes
                    ' 2n. For example, "a''b" with two quotes becomes "a''''b" with four.
                    strTemp = strTemp & "'"
                End If
                ' Every character, quote or not, reaches this append exactly once. A leading quote
                ' works too: "'Tis" becomes "''Tis" on the first pass. A trailing quote works the
                ' same way: "Rock'" becomes "Rock''" on the last pass.
                strTemp = strTemp & strChar
            Next
            ' strValue is replaced only when a quote was found; otherwise it keeps the trimmed
            ' text.
            strValue = strTemp
        End If
        ' This name appears again in the SET list next to the DefinedLabels column of the same
        ' name, so the two must be renamed together.
        Dim UserDefinedDL1 As String = strValue

        ' The second detail caption uses the same trim-and-double steps, and so do the blocks
        ' through txtUserDefined30.
        strValue = Trim(txtUserDefined2.Text)
        ' InStr is called without a start position, so it searches from the first character. For
        ' "O'Neil" it returns 2, which is greater than 0, so the loop runs. For "ONeil" it returns
        ' 0, and the trimmed text is kept as it is.
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            ' Here is a trace for "A'B", where Len is 3. Pass 1 gives "A". Pass 2 finds the quote
            ' and gives "A''". Pass 3 gives "A''B". The result is four characters, one more than
            ' the input, and the database reads the literal 'A''B' back as A'B.
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            ' When a caption has no quote, strTemp is not touched and may still hold text from an
            ' earlier caption. That old text is never read, because strTemp is read only here,
            ' straight after this block has reset it and rebuilt it.
            strValue = strTemp
        End If
        ' The value is copied into its own variable because the next block overwrites strValue
        ' straight away. Strings cannot be changed in place, so later assignments to strValue
        ' leave UserDefinedDL2 as it is.
        Dim UserDefinedDL2 As String = strValue

        ' Trim is the Visual Basic string function used throughout this method, and it removes
        ' spaces. Spaces between words are kept, so "  Job No  " is saved as "Job No".
        strValue = Trim(txtUserDefined3.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' Each of the 30 detail values is matched to its column by name in the SET list, not by
        ' position. Reordering these blocks changes nothing, as long as each variable is declared
        ' before m_strWrite is built.
        Dim UserDefinedDL3 As String = strValue

        strValue = Trim(txtUserDefined4.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' A caption made of a single quote still goes through the loop. "'" becomes "''", the SQL
        ' literal becomes '''', and the column receives one apostrophe.
        Dim UserDefinedDL4 As String = strValue

        strValue = Trim(txtUserDefined5.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL5 As String = strValue

        ' The text is read from the control when SaveUserDefined runs. Anything typed after this
        ' call is not in m_strWrite until the method is called again.
        strValue = Trim(txtUserDefined6.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' No length limit is applied here. Each quote adds one character to the SQL text only. For
        ' example, a 20-character caption with 3 quotes appears as 23 characters between the
        ' quotes, and the database reads it back as the same 20 characters.
        Dim UserDefinedDL6 As String = strValue

        strValue = Trim(txtUserDefined7.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL7 As String = strValue

        strValue = Trim(txtUserDefined8.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' Values are not compared with each other. If two boxes hold the same text, both columns
        ' receive it.
        Dim UserDefinedDL8 As String = strValue

        strValue = Trim(txtUserDefined9.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL9 As String = strValue

        strValue = Trim(txtUserDefined10.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' The loop reads characters in order and never skips ahead, so adjacent quotes are each
        ' doubled on their own. "''" becomes "''''", and the database reads it back as two
        ' apostrophes.
        Dim UserDefinedDL10 As String = strValue

        strValue = Trim(txtUserDefined11.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL11 As String = strValue

        strValue = Trim(txtUserDefined12.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL12 As String = strValue

        strValue = Trim(txtUserDefined13.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL13 As String = strValue

        strValue = Trim(txtUserDefined14.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' strChar still holds the last character of the most recent scanned caption. That stale
        ' value is never read, because the first statement in each loop overwrites it with Mid.
        Dim UserDefinedDL14 As String = strValue

        strValue = Trim(txtUserDefined15.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL15 As String = strValue

        strValue = Trim(txtUserDefined16.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL16 As String = strValue

        strValue = Trim(txtUserDefined17.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL17 As String = strValue

        strValue = Trim(txtUserDefined18.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' After a For loop ends, intCounter is left at Len plus 1. The next block's For statement
        ' sets it back to 1 before any use, so the old value has no effect.
        Dim UserDefinedDL18 As String = strValue

        strValue = Trim(txtUserDefined19.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL19 As String = strValue

        strValue = Trim(txtUserDefined20.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' Each block reads only its own control and writes only its own variable. The blocks
        ' depend on each other only through the shared work variables, and each block resets those
        ' before use.
        Dim UserDefinedDL20 As String = strValue

        strValue = Trim(txtUserDefined21.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL21 As String = strValue

        strValue = Trim(txtUserDefined22.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' Letter case is kept exactly as typed. Nothing here changes case, so "po number" and "PO
        ' Number" are saved as different captions.
        Dim UserDefinedDL22 As String = strValue

        strValue = Trim(txtUserDefined23.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL23 As String = strValue

        strValue = Trim(txtUserDefined24.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' Quotes at the edges survive Trim, because only spaces are removed. " 'x' " is trimmed to
        ' "'x'" and escaped to "''x''", and the database reads it back as 'x'.
        Dim UserDefinedDL24 As String = strValue

        strValue = Trim(txtUserDefined25.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL25 As String = strValue

        strValue = Trim(txtUserDefined26.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' Adding a detail caption takes four matching parts: a new text box, a copy of this block,
        ' a new variable with a unique name, and a SET entry whose column name matches that
        ' variable.
        Dim UserDefinedDL26 As String = strValue

        strValue = Trim(txtUserDefined27.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL27 As String = strValue

        strValue = Trim(txtUserDefined28.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL28 As String = strValue

        strValue = Trim(txtUserDefined29.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' UserDefinedDL29 and UserDefinedDL30 are the last two detail values. In the SET list they
        ' come straight before UserDefinedD1, with the comma that begins each date entry keeping
        ' them apart.
        Dim UserDefinedDL29 As String = strValue

        strValue = Trim(txtUserDefined30.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedDL30 As String = strValue

        ' The ten date captions follow with the same trim-and-double steps and are stored in
        ' UserDefinedD1 to UserDefinedD10.
        strValue = Trim(txtUserDefinedD1.Text)
        ' The date captions are handled as plain caption text. Nothing here parses them or checks
        ' that they are dates, so "Due 'Q1'" is trimmed and escaped exactly like a detail caption.
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' Each date value is stored under a D-prefixed name that matches its column, so
        ' UserDefinedD1 feeds the SET entry "UserDefinedD1 = '...'" and no other.
        Dim UserDefinedD1 As String = strValue

        strValue = Trim(txtUserDefinedD2.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedD2 As String = strValue

        strValue = Trim(txtUserDefinedD3.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedD3 As String = strValue

        strValue = Trim(txtUserDefinedD4.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedD4 As String = strValue

        strValue = Trim(txtUserDefinedD5.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedD5 As String = strValue

        strValue = Trim(txtUserDefinedD6.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' The same loop applies to txtUserDefinedD6. An all-space box gives "", InStr finds no
        ' quote, and the column is set to the empty literal.
        Dim UserDefinedD6 As String = strValue

        strValue = Trim(txtUserDefinedD7.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedD7 As String = strValue

        strValue = Trim(txtUserDefinedD8.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedD8 As String = strValue

        strValue = Trim(txtUserDefinedD9.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedD9 As String = strValue

        strValue = Trim(txtUserDefinedD10.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' UserDefinedD10 is the last date value. Its SET entry comes straight before the first
        ' general caption.
        Dim UserDefinedD10 As String = strValue

        ' The eight general captions follow with the same steps and are stored in UserDefinedG1 to
        ' UserDefinedG8.
        strValue = Trim(txtUserDefinedG1.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' The general captions use the G-prefixed names, and their SET entries come last in the
        ' list, after all 30 detail and 10 date columns.
        Dim UserDefinedG1 As String = strValue

        strValue = Trim(txtUserDefinedG2.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedG2 As String = strValue

        strValue = Trim(txtUserDefinedG3.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedG3 As String = strValue

        strValue = Trim(txtUserDefinedG4.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedG4 As String = strValue

        strValue = Trim(txtUserDefinedG5.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedG5 As String = strValue

        strValue = Trim(txtUserDefinedG6.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' By this point, 47 of the 48 caption variables hold trimmed, escaped text, and the only
        ' remaining block reads txtUserDefinedG8.
        Dim UserDefinedG6 As String = strValue

        strValue = Trim(txtUserDefinedG7.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        Dim UserDefinedG7 As String = strValue

        strValue = Trim(txtUserDefinedG8.Text)
        If InStr(strValue, "'") > 0 Then
            strTemp = ""
            For intCounter = 1 To Len(strValue)
                strChar = Mid(strValue, intCounter, 1)
                If strChar = "'" Then
                    strTemp = strTemp & "'"
                End If
                strTemp = strTemp & strChar
            Next
            strValue = strTemp
        End If
        ' This is the last caption value, and UserDefinedG8 closes the SET list. Every one of the
        ' 48 variables is used exactly once in that list. If reading any control raised an error
        ' before this point, m_strWrite would still hold whatever it held before, and
        ' DatabaseWrite would not be called.
        Dim UserDefinedG8 As String = strValue

        ' Every caption is wrapped in single quotes here, which is why each one had its quotes
        ' doubled first. An undoubled quote would end the literal early, and the rest of the text
        ' would be read as SQL. The SET list ends without a trailing comma because the OnlineID
        ' branch below supplies its own leading comma. Column names must match DefinedLabels
        ' exactly, and the statement has no WHERE clause yet.
        m_strWrite = "UPDATE DefinedLabels SET" _
                    & " UserDefinedDL1 = '" & UserDefinedDL1 & "'" _
                    & ", UserDefinedDL2 = '" & UserDefinedDL2 & "'" _
                    & ", UserDefinedDL3 = '" & UserDefinedDL3 & "'" _
                    & ", UserDefinedDL4 = '" & UserDefinedDL4 & "'" _
                    & ", UserDefinedDL5 = '" & UserDefinedDL5 & "'" _
                    & ", UserDefinedDL6 = '" & UserDefinedDL6 & "'" _
                    & ", UserDefinedDL7 = '" & UserDefinedDL7 & "'" _
                    & ", UserDefinedDL8 = '" & UserDefinedDL8 & "'" _
                    & ", UserDefinedDL9 = '" & UserDefinedDL9 & "'" _
                    & ", UserDefinedDL10 = '" & UserDefinedDL10 & "'" _
                    & ", UserDefinedDL11 = '" & UserDefinedDL11 & "'" _
                    & ", UserDefinedDL12 = '" & UserDefinedDL12 & "'" _
                    & ", UserDefinedDL13 = '" & UserDefinedDL13 & "'" _
                    & ", UserDefinedDL14 = '" & UserDefinedDL14 & "'" _
                    & ", UserDefinedDL15 = '" & UserDefinedDL15 & "'" _
                    & ", UserDefinedDL16 = '" & UserDefinedDL16 & "'" _
                    & ", UserDefinedDL17 = '" & UserDefinedDL17 & "'" _
                    & ", UserDefinedDL18 = '" & UserDefinedDL18 & "'" _
                    & ", UserDefinedDL19 = '" & UserDefinedDL19 & "'" _
                    & ", UserDefinedDL20 = '" & UserDefinedDL20 & "'" _
                    & ", UserDefinedDL21 = '" & UserDefinedDL21 & "'" _
                    & ", UserDefinedDL22 = '" & UserDefinedDL22 & "'" _
                    & ", UserDefinedDL23 = '" & UserDefinedDL23 & "'" _
                    & ", UserDefinedDL24 = '" & UserDefinedDL24 & "'" _
                    & ", UserDefinedDL25 = '" & UserDefinedDL25 & "'" _
                    & ", UserDefinedDL26 = '" & UserDefinedDL26 & "'" _
                    & ", UserDefinedDL27 = '" & UserDefinedDL27 & "'" _
                    & ", UserDefinedDL28 = '" & UserDefinedDL28 & "'" _
                    & ", UserDefinedDL29 = '" & UserDefinedDL29 & "'" _
                    & ", UserDefinedDL30 = '" & UserDefinedDL30 & "'" _
                    & ", UserDefinedD1 = '" & UserDefinedD1 & "'" _
                    & ", UserDefinedD2 = '" & UserDefinedD2 & "'" _
                    & ", UserDefinedD3 = '" & UserDefinedD3 & "'" _
                    & ", UserDefinedD4 = '" & UserDefinedD4 & "'" _
                    & ", UserDefinedD5 = '" & UserDefinedD5 & "'" _
                    & ", UserDefinedD6 = '" & UserDefinedD6 & "'" _
                    & ", UserDefinedD7 = '" & UserDefinedD7 & "'" _
                    & ", UserDefinedD8 = '" & UserDefinedD8 & "'" _
                    & ", UserDefinedD9 = '" & UserDefinedD9 & "'" _
                    & ", UserDefinedD10 = '" & UserDefinedD10 & "'" _
                    & ", UserDefinedG1 = '" & UserDefinedG1 & "'" _
                    & ", UserDefinedG2 = '" & UserDefinedG2 & "'" _
                    & ", UserDefinedG3 = '" & UserDefinedG3 & "'" _
                    & ", UserDefinedG4 = '" & UserDefinedG4 & "'" _
                    & ", UserDefinedG5 = '" & UserDefinedG5 & "'" _
                    & ", UserDefinedG6 = '" & UserDefinedG6 & "'" _
                    & ", UserDefinedG7 = '" & UserDefinedG7 & "'" _
                    & ", UserDefinedG8 = '" & UserDefinedG8 & "'"

        ' When p_shoDataBase is 1, no WHERE clause is added and OnlineID becomes one more column
        ' in the SET list. The statement then writes these captions and the current online ID into
        ' every row of DefinedLabels. For any other value, only rows whose OnlineID matches the
        ' entry for p_shoDataBase change, and if none match, nothing is written.
        If p_shoDataBase = 1 Then
            ' This text must start with a comma because it extends the SET list. The online ID
            ' gets the same quote doubling as the captions, here through Replace, so an ID such as
            ' ab'c is sent as 'ab''c'.
            m_strWrite = m_strWrite _
                        & ", OnlineID = '" _
                        & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
        Else
            ' The leading space keeps WHERE apart from the closing quote of the UserDefinedG8
            ' value. The online ID is compared as a quoted string, with its single quotes doubled.
            m_strWrite = m_strWrite _
                        & " WHERE OnlineID = '" _
                        & Replace(p_strOnlineID(p_shoDataBase), "'", "''") & "'"
        End If
        ' The terminator is added after either branch, so in both cases the statement ends after
        ' the OnlineID part.
        m_strWrite = m_strWrite & ";"

        ' The finished statement is left in m_strWrite, and DatabaseWrite is called with no
        ' arguments.
        Call DatabaseWrite()

    End Sub

#End Region

End Class
