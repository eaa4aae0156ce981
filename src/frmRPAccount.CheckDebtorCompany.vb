Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmRPAccount
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by txtGarnishDays_Leave as the base date. When both it and the days box hold text, its
    ''' contents must convert to a Date under the current culture, or the conversion there throws.
    ''' </summary>
    Friend WithEvents txtStartDate As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Written by txtGarnishDays_Leave each time its condition holds, which replaces anything typed
    ''' here. When the condition fails, this box keeps its old value, which may no longer match the
    ''' current start date and day count.
    ''' </summary>
    Friend WithEvents txtEndDate As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The Leave event of this box triggers the end date calculation. The end date therefore
    ''' updates when focus moves away from this box. It does not update while typing, or when only
    ''' the start date changes.
    ''' </summary>
    Friend WithEvents txtGarnishDays As System.Windows.Forms.TextBox

    ''' <summary>
    ''' CheckCompany rewrites these company details in place with apostrophes doubled.
    ''' </summary>
    Dim m_strCompanyName As String
    ''' <summary>
    ''' CheckCompany rewrites the company members without recording that it has done so. Code that
    ''' reads them has to know whether they hold display text or escaped text at that point.
    ''' </summary>
    Dim m_strCompanyContact As String
    Dim m_strCompanyAddress1 As String
    Dim m_strCompanyAddress2 As String
    Dim m_strCompanyPhone As String
    ''' <summary>
    ''' CheckCompany handles these members by name, with one block each. A new company field gets no
    ''' escaping unless a matching block is added there.
    ''' </summary>
    Dim m_strCompanyEmail As String

    ''' <summary>
    ''' CheckDebtorPush rewrites these debtor, spouse, employer, bank and note details in place with
    ''' apostrophes doubled. After that call they hold SQL-escaped text.
    ''' </summary>
    Dim m_strD_LAST_NAME As String
    ''' <summary>
    ''' CheckDebtorPush visits these members in declaration order, with one block per member. Each
    ''' block reads and writes just its own member, so the order has no effect on the results.
    ''' </summary>
    Dim m_strD_FIRST_NAME As String
    Dim m_strD_MAILNAME As String
    Dim m_strD_ADDRESS As String
    Dim m_strD_CITY As String
    Dim m_strD_State As String
    Dim m_strD_Zip As String
    ''' <summary>
    ''' Landlord and county of residence sit among the debtor fields and go through the same
    ''' doubling pass.
    ''' </summary>
    Dim m_strLandlord As String
    Dim m_strCountyResidence As String
    Dim m_strD_PHONE1 As String
    Dim m_strD_PHONE2 As String
    ''' <summary>
    ''' Identifier and number fields such as this one also go through the pass. A value made only of
    ''' digits and dashes has no apostrophe, so it comes out unchanged.
    ''' </summary>
    Dim m_strD_SSN As String
    Dim m_strD_EMAIL As String
    Dim m_strD_DL As String
    Dim m_strD_DL_STATE As String
    Dim m_strAKA As String
    Dim m_strD_SPOUSE_NAME As String
    Dim m_strD_SPOUSE_SSN As String
    Dim m_strD_SPOUSE_DL As String
    Dim m_strD_SPOUSE_DL_STATE As String
    Dim m_strENAME As String
    Dim m_strEADDRESS As String
    Dim m_strEPHONE As String
    Dim m_strEContact_Name As String
    ''' <summary>
    ''' The bank name, address, routing and account values get the same in-place treatment. After
    ''' CheckDebtorPush they too hold SQL-escaped text rather than the raw values.
    ''' </summary>
    Dim m_strBANKNAME As String
    Dim m_strBADDRESS As String
    Dim m_strROUTINGNUMBER As String
    Dim m_strACCOUNT As String
    Dim m_strASSETS As String
    Dim m_strASSET2 As String
    Dim m_strOTHER1 As String
    Dim m_strOTHER2 As String
    Dim m_strOTHER3 As String
    Dim m_strOTHER4 As String
    ''' <summary>
    ''' Remarks is the last member that CheckDebtorPush handles. A member added to this list gets no
    ''' escaping unless a matching block is added to that method.
    ''' </summary>
    Dim m_strRemarks As String

    ''' <summary>
    ''' Any edit to the letter name enables saving. The restriction box is only ever enabled here,
    ''' and only when the p_shoRestrictedDoc entry for p_shoDataBase is 1. Otherwise its enabled
    ''' state is left as it was.
    ''' </summary>
    Private Sub txtLetterName1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLetterName1.TextChanged
        ' TextChanged also fires when code assigns Text. Loading a letter name from code therefore
        ' enables saving too, not just typing.
        cmdLetterSave1.Enabled = True
        If p_shoRestrictedDoc(p_shoDataBase) = 1 Then
            chkRestrict1.Enabled = True
        End If

        ' This handler only sets the flag to 1 and never resets it.
        m_shoLetterChanged1 = 1

    End Sub

    ''' <summary>
    ''' Fills the end date when focus leaves the days box, and only if both the start date and the
    ''' day count are non-empty. An empty box compares as not greater than "" and leaves the end
    ''' date untouched.
    ''' </summary>
    Private Sub txtGarnishDays_Leave(sender As System.Object, e As System.EventArgs) Handles txtGarnishDays.Leave
        ' Any non-empty string compares greater than "", so a box holding only spaces passes this
        ' test. In the days box, spaces then give Val a result of 0 days. And evaluates both
        ' sides, which has no effect here because neither side changes anything.
        If (txtStartDate.Text > "" And txtGarnishDays.Text > "") Then
            ' DateAdd raises an exception if the result falls outside the range a Date can hold,
            ' for example a start date near the year 9999 plus a large count.
            Dim DueDate As Date
            Dim days As Short
            ' strsdate is a Date, so the text assigned to it below, and the Double from Val
            ' assigned to days, rely on implicit conversions that need Option Strict off.
            Dim strsdate As Date

            ' Val reads only the leading number and ignores the rest. "30 days" gives 30 and
            ' "1,000" gives 1. Text with no leading digits gives 0, which makes the end date equal
            ' the start date. A fraction is rounded to even on the way into Short, so "2.5" gives
            ' 2. More than 32,767 days overflows. A negative count puts the end date before the
            ' start.
            days = Val(txtGarnishDays.Text)
            ' The start text is converted using the current culture's date format. Text that does
            ' not parse raises an InvalidCastException here.
            strsdate = txtStartDate.Text
            ' DateAdd counts plain calendar days and skips no weekends or holidays. For example,
            ' 30 days from the 20th of a 30-day month lands on the 20th of the next month.
            DueDate = DateAdd(DateInterval.Day, days, strsdate)
            ' Written back in the current culture's date format. When the start text carries no
            ' time of day, only the date appears.
            txtEndDate.Text = CStr(DueDate)
        End If

    End Sub

    ''' <summary>
    ''' Doubles every apostrophe in each debtor, spouse, employer, bank and note field, in place, so
    ''' the value can sit inside a single-quoted SQL literal, where two apostrophes stand for one.
    ''' "O'Brien" becomes "O''Brien". The step is not idempotent: a second call turns that into
    ''' "O''''Brien", so run it once per loaded value. After it, the members hold escaped text
    ''' rather than display text.
    ''' </summary>
    Private Sub CheckDebtorPush()
        ' These locals serve every field block in turn. strWorkOne holds the original value,
        ' strWorkTwo the rebuilt value, strWork one character, and shoCount the 1-based position.
        Dim strWork As String
        Dim strWorkOne As String
        Dim strWorkTwo As String
        Dim shoCount As Short


        ' The member is copied first and written back only after the rebuild, so a field with no
        ' apostrophe is never reassigned.
        strWorkOne = m_strD_LAST_NAME

        ' A field with no apostrophe is left exactly as it was. That includes one that is Nothing,
        ' since InStr returns 0 for it.
        If InStr(strWorkOne, "'") > 0 Then

            ' Reset before each field's rebuild. Without it, the previous field's escaped text
            ' would be put in front of this one.
            strWorkTwo = ""

            ' Values of 32,767 characters or more overflow the Short counter.
            For shoCount = 1 To Len(strWorkOne)
                ' Mid is 1-based, which is why the loop runs from 1 to Len. Tracing "D'Arcy":
                ' position 1 gives "D", position 2 gives the apostrophe, which is appended twice,
                ' and positions 3 to 6 give "Arcy". The 6 characters become "D''Arcy", with 7.
                strWork = Mid(strWorkOne, shoCount, 1)
                ' The extra apostrophe goes in before the character itself is appended, so each '
                ' comes out twice and every other character once.
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            ' Overwrites the member, so from here on it holds escaped text.
            m_strD_LAST_NAME = strWorkTwo

        End If

        ' The first name follows the same pattern. Each block works on its own copy, so nothing
        ' done to the last name affects it.
        strWorkOne = m_strD_FIRST_NAME

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_FIRST_NAME = strWorkTwo

        End If

        ' Each apostrophe adds exactly one character, so a mail name with n apostrophes grows by
        ' n.
        strWorkOne = m_strD_MAILNAME

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_MAILNAME = strWorkTwo

        End If

        ' An address like "St. John's Rd" has one apostrophe, so its 13 characters become 14.
        strWorkOne = m_strD_ADDRESS

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_ADDRESS = strWorkTwo

        End If

        ' The test runs on the member as it stands, so a city value that was already escaped by an
        ' earlier call is doubled again here.
        strWorkOne = m_strD_CITY

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_CITY = strWorkTwo

        End If

        strWorkOne = m_strD_State

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_State = strWorkTwo

        End If

        strWorkOne = m_strD_Zip

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_Zip = strWorkTwo

        End If


        strWorkOne = m_strLandlord

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strLandlord = strWorkTwo

        End If


        strWorkOne = m_strCountyResidence

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strCountyResidence = strWorkTwo

        End If

        ' The two phone members are handled in separate blocks, so each is escaped on its own.
        strWorkOne = m_strD_PHONE1

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_PHONE1 = strWorkTwo

        End If


        strWorkOne = m_strD_PHONE2

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_PHONE2 = strWorkTwo

        End If

        strWorkOne = m_strD_SSN

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_SSN = strWorkTwo

        End If

        strWorkOne = m_strD_EMAIL

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_EMAIL = strWorkTwo

        End If

        strWorkOne = m_strD_DL

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_DL = strWorkTwo

        End If

        strWorkOne = m_strD_DL_STATE

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_DL_STATE = strWorkTwo

        End If

        ' Adjacent and separate apostrophes are each doubled. "rock 'n' roll" has two, so its 13
        ' characters become "rock ''n'' roll" with 15.
        strWorkOne = m_strAKA

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strAKA = strWorkTwo

        End If

        ' The spouse name, SSN, licence and licence state blocks follow. Each one copies, scans
        ' and writes back only its own member.
        strWorkOne = m_strD_SPOUSE_NAME

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_SPOUSE_NAME = strWorkTwo

        End If

        strWorkOne = m_strD_SPOUSE_SSN

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_SPOUSE_SSN = strWorkTwo

        End If

        strWorkOne = m_strD_SPOUSE_DL

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_SPOUSE_DL = strWorkTwo

        End If

        strWorkOne = m_strD_SPOUSE_DL_STATE

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strD_SPOUSE_DL_STATE = strWorkTwo

        End If

        ' Employer name, address, phone and contact name are escaped in four independent blocks.
        strWorkOne = m_strENAME

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strENAME = strWorkTwo

        End If

        strWorkOne = m_strEADDRESS

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strEADDRESS = strWorkTwo

        End If

        strWorkOne = m_strEPHONE

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strEPHONE = strWorkTwo

        End If

        strWorkOne = m_strEContact_Name

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strEContact_Name = strWorkTwo

        End If

        ' The bank name block starts the four bank-related blocks, which end with the account
        ' number.
        strWorkOne = m_strBANKNAME

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strBANKNAME = strWorkTwo

        End If

        strWorkOne = m_strBADDRESS

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strBADDRESS = strWorkTwo

        End If

        strWorkOne = m_strROUTINGNUMBER

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strROUTINGNUMBER = strWorkTwo

        End If

        strWorkOne = m_strACCOUNT

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strACCOUNT = strWorkTwo

        End If

        ' ASSETS and ASSET2 are separate members with separate blocks, so editing one block leaves
        ' the other member untouched.
        strWorkOne = m_strASSETS

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strASSETS = strWorkTwo

        End If

        strWorkOne = m_strASSET2

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strASSET2 = strWorkTwo

        End If


        ' The four OTHER members get four identical blocks, each escaping its own value.
        strWorkOne = m_strOTHER1

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strOTHER1 = strWorkTwo

        End If

        strWorkOne = m_strOTHER2

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strOTHER2 = strWorkTwo

        End If

        strWorkOne = m_strOTHER3

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strOTHER3 = strWorkTwo

        End If

        strWorkOne = m_strOTHER4

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strOTHER4 = strWorkTwo

        End If

        ' A remark that is a single apostrophe becomes two apostrophes. Placed between quotes as
        ' '''' in SQL, it again reads back as one apostrophe.
        strWorkOne = m_strRemarks

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            ' With this assignment, the pass has visited all 35 debtor-side members declared
            ' above.
            m_strRemarks = strWorkTwo

        End If

    End Sub


    ''' <summary>
    ''' Applies the same in-place apostrophe doubling as CheckDebtorPush to the six company fields.
    ''' The same once-only rule holds.
    ''' </summary>
    Private Sub CheckCompany()
        ' These locals play the same roles as in CheckDebtorPush, and shoCount is reused across
        ' all six company blocks.
        Dim strWork As String
        Dim strWorkOne As String
        Dim strWorkTwo As String
        Dim shoCount As Short


        ' A company name such as "Builder's Supply" becomes "Builder''s Supply", 16 characters
        ' growing to 17.
        strWorkOne = m_strCompanyName

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strCompanyName = strWorkTwo

        End If

        strWorkOne = m_strCompanyContact

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strCompanyContact = strWorkTwo

        End If

        ' The two address lines are escaped separately, so an apostrophe in either line is doubled
        ' in that line alone.
        strWorkOne = m_strCompanyAddress1

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strCompanyAddress1 = strWorkTwo

        End If

        strWorkOne = m_strCompanyAddress2

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strCompanyAddress2 = strWorkTwo

        End If

        strWorkOne = m_strCompanyPhone

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strCompanyPhone = strWorkTwo

        End If

        ' Email is the last company field. After it, all six company members hold escaped text,
        ' which would show doubled apostrophes if displayed as is.
        strWorkOne = m_strCompanyEmail

        If InStr(strWorkOne, "'") > 0 Then

            strWorkTwo = ""

            For shoCount = 1 To Len(strWorkOne)
                strWork = Mid(strWorkOne, shoCount, 1)
                If strWork = "'" Then
                    strWorkTwo = strWorkTwo & "'"
                End If
                strWorkTwo = strWorkTwo & strWork
            Next

            m_strCompanyEmail = strWorkTwo

        End If


    End Sub

End Class
