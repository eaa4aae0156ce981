Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports GalteVan.clsCommon
Imports GalteVan.clsLoadPrimary
Imports GalteVan.clsLoadAppl
Imports GalteVan.clsLoadForm


Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs before debtor 1 is stored. If a new note was typed, it is stamped with date, time and
    ''' user and placed above the earlier remarks. Then each debtor-1 text box is trimmed, every
    ''' apostrophe is doubled, and the result is kept in its matching m_str member. Every member set
    ''' here is overwritten on each call, so none keeps a value from an earlier save.
    ''' </summary>
    Private Sub CheckDebtor1()
        ' The wait cursor stays on until the last line of this method sets it back to the default.
        Cursor.Current = Cursors.WaitCursor
        ' Must start empty because the loop below only appends to it. Sixty passes give a
        ' separator of exactly 60 dashes.
        Dim Dashline As String = ""
        Dim I As Integer
        Dim lStrUCaseName1 As String
        Dim lStrUCaseName2 As String
        Dim lStrUCaseTemp As String

        '***************ENTER COMMENT FOR ONLY DEBTOR 1 ******************'
        If txtNewNotes1.Text > "" Then
            ' The separator is built on each call, but only when a note is being added.
            For I = 1 To 60
                Dashline = Dashline + "-"
            Next I
            Dim DebtorRemarksSave As String
            ' The old remarks are set aside first, because the next line replaces the whole text
            ' of the box. Leading and trailing spaces of the old remarks are dropped.
            DebtorRemarksSave = Trim(txtDebtorRemarks1.Text)
            ' Date and time are turned into text with the current culture's formats, so the layout
            ' of the stamp follows the machine settings. CR LF starts a new line in a Windows text
            ' box.
            txtDebtorRemarks1.Text = Today & Space(1) & TimeOfDay & Space(2) & m_strUserId & ":" & Chr(13) & Chr(10)
            ' Worked example: with old remarks "Paid 50" and a new note "  Called back ", the box
            ' ends up holding the stamp line, then "Called back", then 60 dashes, then "Paid 50",
            ' each separated by CR LF.
            txtDebtorRemarks1.Text = txtDebtorRemarks1.Text & Trim(txtNewNotes1.Text) & Chr(13) & Chr(10) & Dashline & Chr(13) & Chr(10)
            ' Appending the saved text last puts the newest entry at the top. Each later note
            ' stacks above the earlier ones in the same way.
            txtDebtorRemarks1.Text = txtDebtorRemarks1.Text & DebtorRemarksSave
            ' Clearing the note box means a second call with nothing newly typed adds no further
            ' stamp, because the test above then fails.
            txtNewNotes1.Text = ""
        End If

        ' Each field below follows the same steps. It is trimmed, the trimmed text is stored, and
        ' only when that text holds an apostrophe is it rebuilt with every apostrophe doubled.
        ' Example: "O'Brien" becomes "O''Brien", and "''" becomes "''''". Doubling is how a single
        ' quote is written inside a SQL string literal.
        lStrUCaseName1 = Trim(txtD_LAST_NAME1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_LAST_NAME1 = Trim(txtD_LAST_NAME1.Text)
        ' InStr is 1-based and returns 0 when the apostrophe is absent, and also for an empty
        ' string. In both cases the rebuild is skipped.
        If InStr(lStrUCaseName1, "'") > 0 Then
            ' lStrUCaseTemp is shared by all the blocks. Resetting it here stops the previous
            ' field's result from being prefixed to this one.
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                ' Only the plain apostrophe is matched. Other quote characters, such as a
                ' typographic right quote, pass through unchanged.
                If lStrUCaseName2 = "'" Then
                    ' The extra apostrophe is added before the original one, and the original is
                    ' still copied on the next line.
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                ' Every character, apostrophe or not, is copied once. Only apostrophes gain a
                ' second copy.
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_LAST_NAME1 = lStrUCaseTemp
        End If

        ' Same pattern as the last name. Only the source box and the target member change.
        lStrUCaseName1 = Trim(txtD_FIRST_NAME1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_FIRST_NAME1 = Trim(txtD_FIRST_NAME1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_FIRST_NAME1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_MAILNAME1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_MAILNAME1 = Trim(txtD_MAILNAME1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_MAILNAME1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_ADDRESS1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_ADDRESS1 = Trim(txtD_ADDRESS1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_ADDRESS1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_CITY1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_CITY1 = Trim(txtD_CITY1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_CITY1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_State1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_State1 = Trim(txtD_State1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_State1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_Zip1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_Zip1 = Trim(txtD_Zip1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_Zip1 = lStrUCaseTemp
        End If
        ' The box is txtLandlor1 but the member is m_strTxtLandlord1. A search for one spelling
        ' will not find the other.
        lStrUCaseName1 = Trim(txtLandlor1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtLandlord1 = Trim(txtLandlor1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtLandlord1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtCountyResidence1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtCountyResidence1 = Trim(txtCountyResidence1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtCountyResidence1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_PHONE11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_PHONE11 = Trim(txtD_PHONE11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_PHONE11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_PHONE21.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_PHONE21 = Trim(txtD_PHONE21.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_PHONE21 = lStrUCaseTemp
        End If
        ' Number-like fields such as SSN, phone, zip, routing and account numbers get no format
        ' check here. Only trimming and apostrophe doubling are applied.
        lStrUCaseName1 = Trim(txtD_SSN1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_SSN1 = Trim(txtD_SSN1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_SSN1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_EMAIL1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_EMAIL1 = Trim(txtD_EMAIL1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_EMAIL1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_DL1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_DL1 = Trim(txtD_DL1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_DL1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_DL_STATE1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_DL_STATE1 = Trim(txtD_DL_STATE1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_DL_STATE1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtScore11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtScore11 = Trim(txtScore11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtScore11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtScore21.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtScore21 = Trim(txtScore21.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtScore21 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtAKA1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtAKA1 = Trim(txtAKA1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtAKA1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_SPOUSE_NAME1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_SPOUSE_NAME1 = Trim(txtD_SPOUSE_NAME1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_SPOUSE_NAME1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_SPOUSE_SSN1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_SPOUSE_SSN1 = Trim(txtD_SPOUSE_SSN1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_SPOUSE_SSN1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_SPOUSE_DL1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_SPOUSE_DL1 = Trim(txtD_SPOUSE_DL1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_SPOUSE_DL1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtD_SPOUSE_DL_STATE1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtD_SPOUSE_DL_STATE1 = Trim(txtD_SPOUSE_DL_STATE1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtD_SPOUSE_DL_STATE1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtENAME1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtENAME1 = Trim(txtENAME1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtENAME1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtEADDRESS1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtEADDRESS1 = Trim(txtEADDRESS1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtEADDRESS1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtEPHONE1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtEPHONE1 = Trim(txtEPHONE1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtEPHONE1 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtEContact_Name1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtEContact_Name1 = Trim(txtEContact_Name1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtEContact_Name1 = lStrUCaseTemp
        End If
        ' The bank fields come in two sets, with suffixes 11 and 21, and each set is escaped into
        ' its own members.
        lStrUCaseName1 = Trim(txtBANKNAME11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtBANKNAME11 = Trim(txtBANKNAME11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtBANKNAME11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtBADDRESS11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtBADDRESS11 = Trim(txtBADDRESS11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtBADDRESS11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtBankPhone11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtBankPhone11 = Trim(txtBankPhone11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtBankPhone11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtROUTINGNUMBER11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtROUTINGNUMBER11 = Trim(txtROUTINGNUMBER11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtROUTINGNUMBER11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtACCOUNT11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtACCOUNT11 = Trim(txtACCOUNT11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtACCOUNT11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtBANKNAME21.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtBANKNAME21 = Trim(txtBANKNAME21.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtBANKNAME21 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtBADDRESS21.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtBADDRESS21 = Trim(txtBADDRESS21.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtBADDRESS21 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtBankPhone21.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtBankPhone21 = Trim(txtBankPhone21.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtBankPhone21 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtROUTINGNUMBER21.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtROUTINGNUMBER21 = Trim(txtROUTINGNUMBER21.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtROUTINGNUMBER21 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtACCOUNT21.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtACCOUNT21 = Trim(txtACCOUNT21.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtACCOUNT21 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtASSETS11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtASSETS11 = Trim(txtASSETS11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtASSETS11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtASSETS21.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtASSETS21 = Trim(txtASSETS21.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtASSETS21 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtOTHER11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtOTHER11 = Trim(txtOTHER11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtOTHER11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtOTHER21.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtOTHER21 = Trim(txtOTHER21.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtOTHER21 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtOTHER31.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtOTHER31 = Trim(txtOTHER31.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtOTHER31 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtOTHER41.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtOTHER41 = Trim(txtOTHER41.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtOTHER41 = lStrUCaseTemp
        End If

        ' This block must stay after the note merge at the top of the method, or the stored
        ' remarks would lack the note just added. The value escaped here includes the stamp, the
        ' note and the dash separator.
        lStrUCaseName1 = Trim(txtDebtorRemarks1.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtDebtorRemarks1 = Trim(txtDebtorRemarks1.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtDebtorRemarks1 = lStrUCaseTemp
        End If

        ' The ten user-defined fields run from txtUserDefinedD11 to txtUserDefinedD110 and are
        ' escaped the same way.
        lStrUCaseName1 = Trim(txtUserDefinedD11.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD11 = Trim(txtUserDefinedD11.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD11 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtUserDefinedD12.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD12 = Trim(txtUserDefinedD12.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD12 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtUserDefinedD13.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD13 = Trim(txtUserDefinedD13.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD13 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtUserDefinedD14.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD14 = Trim(txtUserDefinedD14.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD14 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtUserDefinedD15.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD15 = Trim(txtUserDefinedD15.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD15 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtUserDefinedD16.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD16 = Trim(txtUserDefinedD16.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD16 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtUserDefinedD17.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD17 = Trim(txtUserDefinedD17.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD17 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtUserDefinedD18.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD18 = Trim(txtUserDefinedD18.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD18 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtUserDefinedD19.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD19 = Trim(txtUserDefinedD19.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD19 = lStrUCaseTemp
        End If
        lStrUCaseName1 = Trim(txtUserDefinedD110.Text)
        'If there is a ' in the names. Break the string and add another '
        m_strTxtUserDefinedD110 = Trim(txtUserDefinedD110.Text)
        If InStr(lStrUCaseName1, "'") > 0 Then
            lStrUCaseTemp = ""
            For I = 1 To Len(lStrUCaseName1)
                lStrUCaseName2 = Mid(lStrUCaseName1, I, 1)
                If lStrUCaseName2 = "'" Then
                    lStrUCaseTemp = lStrUCaseTemp & "'"
                End If
                lStrUCaseTemp = lStrUCaseTemp & lStrUCaseName2
            Next
            m_strTxtUserDefinedD110 = lStrUCaseTemp
        End If

        ' By this point every m_str member for debtor 1 holds its trimmed, apostrophe-doubled
        ' text.
        Cursor.Current = Cursors.Default

    End Sub

End Class
