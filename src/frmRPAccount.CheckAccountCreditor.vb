' Doubles every single-quote character in the string fields of this form, rewriting each field in
' place so that "it's" becomes "it''s". CheckAccount handles the 21 fields declared above
' m_strC_CreditorsIDName plus m_strReasonForClose, and CheckCreditor handles the 13 m_strC_
' fields. Both methods repeat one block per field: copy the field, skip it if it has no quote,
' otherwise rebuild it character by character and store the result back. The fields are the only
' shared state, and nothing resets them, so each method should run once per set of values: a
' second run doubles the already doubled quotes again.
Partial Public Class frmRPAccount
    Inherits Form

    ''' <summary>
    ''' Each of these fields is rewritten in place by CheckAccount, after which every quote it held
    ''' appears twice.
    ''' </summary>
    Private m_strCaseNumber As String
    Private m_strJC_Agreement_Name As String
    Private m_strJD_Agreement_Name As String
    Private m_strPNAMELINE1 As String
    Private m_strPNAMELINE2 As String
    Private m_strPNAMELINE3 As String
    Private m_strPLAIN1ADDRESS As String
    Private m_strPLAIN2ADDRESS As String
    Private m_strPLAIN3ADDRESS As String
    Private m_strDNAMELINE1 As String
    Private m_strDNAMELINE2 As String
    Private m_strDNAMELINE3 As String
    Private m_strDEF1ADDRESS As String
    Private m_strDEF2ADDRESS As String
    Private m_strDEF3ADDRESS As String
    Private m_strCOURT As String
    Private m_strCOUNTY_PREFIX As String
    Private m_strCOUNTY_POSTFIX As String
    Private m_strCOUNTY As String
    Private m_strSTATE As String
    ''' <summary>
    ''' The m_strC_ fields are rewritten by CheckCreditor alone, which leaves the fields above
    ''' untouched.
    ''' </summary>
    Private m_strC_CreditorsIDName As String
    Private m_strC_PrimaryLastName As String
    Private m_strC_PrimaryFirstName As String
    Private m_strC_PrimaryMailname As String
    Private m_strC_PrimaryMailname2 As String
    Private m_strC_PrimaryEmail As String
    Private m_strC_PrimaryPhone1 As String
    Private m_strC_PrimaryPhone2 As String
    Private m_strC_PrimaryAddress1 As String
    Private m_strC_PrimaryAddress2 As String
    Private m_strC_PrimaryCity As String
    Private m_strC_PrimaryState As String
    Private m_strC_PrimaryZip As String
    ''' <summary>
    ''' Although declared last, this field is the first one CheckAccount processes; the order has no
    ''' effect because every field is handled on its own.
    ''' </summary>
    Private m_strReasonForClose As String
    ''' <summary>
    ''' Returns nothing and works only through the fields, one self-contained block per field, so a
    ''' field can be added or removed by copying or deleting a single block.
    ''' </summary>
    Private Sub CheckAccount()

        Dim strTemp As String
        Dim strTemp2 As String
        ' Int16 limits the positions the loop can reach to 32,767, so values at or beyond that
        ' length overflow the counter instead of being scanned.
        Dim intTempLoop As Int16

        ' The loop reads from this copy while the result grows in strTemp2, so the field can be
        ' overwritten only once the whole string has been scanned.
        strTemp = m_strReasonForClose
        ' InStr returns 0 for Nothing, an empty string or a value without a quote, so such fields
        ' are left exactly as they were and a Nothing field stays Nothing.
        If InStr(strTemp, "'") > 0 Then
            ' strTemp2 is shared by every block, so it must be cleared here or the previous
            ' field's result would be prefixed to this one.
            strTemp2 = ""
            ' Mid and the loop are 1-based, running from the first character through the last one
            ' inclusive.
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    ' The extra quote is appended before the original character is copied on the
                    ' next line, so each quote comes out as a pair and all other characters pass
                    ' through unchanged.
                    strTemp2 = strTemp2 & "'"
                End If
                ' For "it's": positions 1 and 2 give "it", position 3 adds "'" and then the
                ' original "'", and position 4 adds "s", giving "it''s", which is one character
                ' longer per quote.
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            ' Only fields that contained a quote are reassigned, and a value that already has
            ' doubled quotes would be doubled again if this ran a second time.
            m_strReasonForClose = strTemp2
        End If

        ' The same block repeats for each remaining field; only the field read at the start and
        ' written at the end changes.
        strTemp = m_strCaseNumber
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strCaseNumber = strTemp2
        End If

        ' The two agreement-name fields are processed separately, so a quote in one never affects
        ' the other.
        strTemp = m_strJC_Agreement_Name
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strJC_Agreement_Name = strTemp2
        End If
        strTemp = m_strJD_Agreement_Name
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strJD_Agreement_Name = strTemp2
        End If
        ' The three PNAMELINE fields each get their own block and are not joined, so every line
        ' keeps its own length plus one character for each quote it held.
        strTemp = m_strPNAMELINE1
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strPNAMELINE1 = strTemp2
        End If
        strTemp = m_strPNAMELINE2
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strPNAMELINE2 = strTemp2
        End If
        strTemp = m_strPNAMELINE3
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strPNAMELINE3 = strTemp2
        End If
        ' The PLAIN address fields follow the same pattern, in numeric order.
        strTemp = m_strPLAIN1ADDRESS
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strPLAIN1ADDRESS = strTemp2
        End If
        strTemp = m_strPLAIN2ADDRESS
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strPLAIN2ADDRESS = strTemp2
        End If
        strTemp = m_strPLAIN3ADDRESS
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strPLAIN3ADDRESS = strTemp2
        End If
        ' The DNAMELINE fields are handled like the PNAMELINE ones above, one line per block.
        strTemp = m_strDNAMELINE1
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strDNAMELINE1 = strTemp2
        End If
        strTemp = m_strDNAMELINE2
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strDNAMELINE2 = strTemp2
        End If
        strTemp = m_strDNAMELINE3
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strDNAMELINE3 = strTemp2
        End If
        ' The DEF address fields are processed in numeric order, each independently of the others.
        strTemp = m_strDEF1ADDRESS
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strDEF1ADDRESS = strTemp2
        End If
        strTemp = m_strDEF2ADDRESS
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strDEF2ADDRESS = strTemp2
        End If
        strTemp = m_strDEF3ADDRESS
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strDEF3ADDRESS = strTemp2
        End If
        ' From here to the end of the method, court, county and state values are handled; the
        ' county prefix and postfix are doubled on their own and not combined with m_strCOUNTY.
        strTemp = m_strCOURT
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strCOURT = strTemp2
        End If
        strTemp = m_strCOUNTY_PREFIX
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strCOUNTY_PREFIX = strTemp2
        End If
        strTemp = m_strCOUNTY_POSTFIX
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strCOUNTY_POSTFIX = strTemp2
        End If
        strTemp = m_strCOUNTY
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strCOUNTY = strTemp2
        End If
        ' This is the last field CheckAccount touches; the m_strC_ fields are left for
        ' CheckCreditor.
        strTemp = m_strSTATE
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strSTATE = strTemp2
        End If

    End Sub
    ''' <summary>
    ''' Applies the same quote doubling to the 13 m_strC_ fields, with its own locals, so it can run
    ''' before or after CheckAccount with the same result.
    ''' </summary>
    Private Sub CheckCreditor()
        Dim strTemp As String
        Dim strTemp2 As String
        Dim intTempLoop As Int16

        ' As in CheckAccount, a field is rebuilt only when InStr finds a quote, so fields that are
        ' Nothing or empty stay as they are.
        strTemp = m_strC_CreditorsIDName
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_CreditorsIDName = strTemp2
        End If
        ' The name fields each get their own block, so a quote in the last name leaves the first
        ' name unchanged.
        strTemp = m_strC_PrimaryLastName
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryLastName = strTemp2
        End If
        strTemp = m_strC_PrimaryFirstName
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryFirstName = strTemp2
        End If
        strTemp = m_strC_PrimaryMailname
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryMailname = strTemp2
        End If
        strTemp = m_strC_PrimaryMailname2
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryMailname2 = strTemp2
        End If
        ' Quotes in email and phone values are doubled in the same way; no other characters are
        ' checked or changed.
        strTemp = m_strC_PrimaryEmail
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryEmail = strTemp2
        End If
        strTemp = m_strC_PrimaryPhone1
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryPhone1 = strTemp2
        End If
        strTemp = m_strC_PrimaryPhone2
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryPhone2 = strTemp2
        End If
        ' The two address lines are handled separately, and each grows by one character for every
        ' quote it contains.
        strTemp = m_strC_PrimaryAddress1
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryAddress1 = strTemp2
        End If
        strTemp = m_strC_PrimaryAddress2
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryAddress2 = strTemp2
        End If
        strTemp = m_strC_PrimaryCity
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryCity = strTemp2
        End If
        strTemp = m_strC_PrimaryState
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryState = strTemp2
        End If
        ' This is the final block; once it finishes, every m_strC_ field that held a quote holds
        ' it doubled, and running the method again would double it once more.
        strTemp = m_strC_PrimaryZip
        If InStr(strTemp, "'") > 0 Then
            strTemp2 = ""
            For intTempLoop = 1 To Len(strTemp)
                If Mid(strTemp, intTempLoop, 1) = "'" Then
                    strTemp2 = strTemp2 & "'"
                End If
                strTemp2 = strTemp2 & Mid(strTemp, intTempLoop, 1)
            Next
            m_strC_PrimaryZip = strTemp2
        End If
    End Sub
End Class
